Public Class System_Info
    Private Sub Bin32_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bin32_Button.Click
        ' Shell starts the program without waiting for it to exit, resolves the relative path
        ' against the current working directory, and the returned process ID is ignored.
        Shell("Bin32\crysis2.exe")
    End Sub

    Private Sub Bin64_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bin64_Button.Click
        ' Same launch as the Bin32 button, but from the Bin64 folder.
        Shell("Bin64\crysis2.exe")
    End Sub

    Private Sub System_Info_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Esc dismisses the dialog without starting either executable.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then Me.Close()
    End Sub
End Class
