Public Class System_Info
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Relative path resolves against the working directory, not this executable's folder.
        Shell("Bin32\crysis2.exe")
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Pressing Esc also runs this, as the form's CancelButton.
        Shell("Bin64\crysis2.exe")
    End Sub
End Class
