''' <summary>
''' Applies a chosen language to an installed game: ComboBox2 picks the game version, ComboBox1
''' picks the language, and the two buttons act on that pair. ComboBox2's handler refills ComboBox1
''' with the languages that version offers, and each language a refilled list offers has a branch in
''' exactly one of the two buttons. Button1 handles only Multi[7], writing a numeric locale code to
''' the registry. Button2 handles the other versions: it either overwrites a localization file from
''' embedded resources or writes a locale string, and for Multi[6] it also renames data files after
''' RestoreDataFiles undoes the previous set-aside. Each matched branch shows a message and closes
''' the form.
''' </summary>
Public Class Form1
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ComboBox1 is set after ComboBox2, so English is the final text even if this assignment
        ' to ComboBox2 raises ComboBox2_SelectedIndexChanged and refills the language list. The
        ' starting pair, Multi[7] with English, is one that Button1 applies.
        ComboBox2.Text = "Multi[7]"
        ComboBox1.Text = "English"
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each branch tests one exact language and version pair, and only Multi[7] pairs appear
        ' here, so with any other version selected the click does nothing and the form stays open.
        ' Me.Close does not leave the handler, so the later checks still run; no two branches
        ' share a pair, so at most one acts.
        If ComboBox1.Text = "English" Then
            If ComboBox2.Text = "Multi[7]" Then
                ' Both the Wow6432Node path and the plain path get the same value, so it is
                ' present in the 32-bit registry view and the native view alike. SetValue creates
                ' the key if it is missing and stores the text as a string value. Without write
                ' access under HKEY_LOCAL_MACHINE it throws, before the message box and the close.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "1033")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "1033")
                MsgBox("Language change in English", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
        If ComboBox1.Text = "German" Then
            If ComboBox2.Text = "Multi[7]" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "1031")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "1031")
                MsgBox("Language change in German", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
        If ComboBox1.Text = "French" Then
            If ComboBox2.Text = "Multi[7]" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "1036")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "1036")
                MsgBox("Language change in French", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
        If ComboBox1.Text = "Spanish" Then
            If ComboBox2.Text = "Multi[7]" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "3082")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "3082")
                MsgBox("Language change in Spanish", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
        If ComboBox1.Text = "Russian" Then
            If ComboBox2.Text = "Multi[7]" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "1049")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "1049")
                MsgBox("Language change in Russian", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
        ' Here the version is tested first and the language inside it, the reverse of the branches
        ' above; the outcome is the same because both conditions must hold.
        If ComboBox2.Text = "Multi[7]" Then
            If ComboBox1.Text = "Polish" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "1045")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "1045")
                MsgBox("Language change in Polish", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
        If ComboBox2.Text = "Multi[7]" Then
            If ComboBox1.Text = "Italian" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm", "Locale", "1040")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm", "Locale", "1040")
                MsgBox("Language change in Italian", MsgBoxStyle.Information, "Info")
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The five version checks are separate Ifs rather than ElseIf, but a given text matches at
    ''' most one of them; a version with no branch here leaves ComboBox1's items and text as they
    ''' were.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.Text = "Multi[7]" Then
            ' Each version gets its own language list. Text is reset to English, which every list
            ' holds, so ComboBox1 never keeps a language the new version lacks.
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("English")
            ComboBox1.Items.Add("German")
            ComboBox1.Items.Add("Spanish")
            ComboBox1.Items.Add("French")
            ComboBox1.Items.Add("Italian")
            ComboBox1.Items.Add("Polish")
            ComboBox1.Items.Add("Russian")
            ComboBox1.Text = "English"
        End If
        If ComboBox2.Text = "Multi[6]" Then
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("English")
            ComboBox1.Items.Add("German")
            ComboBox1.Items.Add("French")
            ComboBox1.Items.Add("Russian")
            ComboBox1.Items.Add("Spanish")
            ComboBox1.Items.Add("Italian")
            ComboBox1.Text = "English"
        End If
        ' Multi5[Beta] is the only version whose list holds Turkish, and Button2 applies it by
        ' writing a file rather than a registry value.
        If ComboBox2.Text = "Multi5[Beta]" Then
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("English")
            ComboBox1.Items.Add("German")
            ComboBox1.Items.Add("French")
            ComboBox1.Items.Add("Turkish")
            ComboBox1.Items.Add("Spanish")
            ComboBox1.Text = "English"
        End If
        If ComboBox2.Text = "Multi[2]" Then
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("English")
            ComboBox1.Items.Add("French")
            ComboBox1.Text = "English"
        End If
        If ComboBox2.Text = "Multi[3]" Then
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("English")
            ComboBox1.Items.Add("German")
            ComboBox1.Items.Add("Russian")
            ComboBox1.Text = "English"
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' FreeFile gives an unused file number; the same number serves every open in this handler
        ' because each FileOpen is closed before the next one.
        Dim FileNumber As Integer = FreeFile()

        ' As in Button1, each branch needs an exact language and version pair, and Multi[7] has
        ' none here, so clicking with it selected does nothing. Me.Close does not end the handler;
        ' the later checks still run but match nothing else, because every pair appears only once.
        If ComboBox1.Text = "English" Then
            If ComboBox2.Text = "Multi5[Beta]" Then
                ' The relative path resolves against the process's current directory. Reopening
                ' the file puts the write position back at the start, so the second FilePut writes
                ' the language resource over the beginning of what the first one wrote. A Binary
                ' open does not truncate the file, so any bytes past the end of the second write
                ' remain from the first.
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources._Default)
                FileClose(FileNumber)
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources.english)
                FileClose(FileNumber)
                MsgBox("Language change in English", MsgBoxStyle.Information, "Info")
                ' ShowDialog blocks until System_Info is closed, so this form closes only after
                ' that dialog has been dismissed.
                Call System_Info.ShowDialog()
                Me.Close()
            End If
        End If

        If ComboBox1.Text = "German" Then
            If ComboBox2.Text = "Multi5[Beta]" Then
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources._2)
                FileClose(FileNumber)
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources.german)
                FileClose(FileNumber)
                MsgBox("Language change in German", MsgBoxStyle.Information, "Info")
                Call System_Info.ShowDialog()
                Me.Close()
            End If
        End If

        If ComboBox1.Text = "French" Then
            If ComboBox2.Text = "Multi5[Beta]" Then
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources._3)
                FileClose(FileNumber)
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources.french)
                FileClose(FileNumber)
                MsgBox("Language change in French", MsgBoxStyle.Information, "Info")
                Call System_Info.ShowDialog()
                Me.Close()
            End If
        End If

        If ComboBox1.Text = "Spanish" Then
            If ComboBox2.Text = "Multi5[Beta]" Then
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources._4)
                FileClose(FileNumber)
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources.spanish)
                FileClose(FileNumber)
                MsgBox("Language change in Spanish", MsgBoxStyle.Information, "Info")
                Call System_Info.ShowDialog()
                Me.Close()
            End If
        End If

        If ComboBox1.Text = "Turkish" Then
            If ComboBox2.Text = "Multi5[Beta]" Then
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources._5)
                FileClose(FileNumber)
                FileOpen(FileNumber, "GameCrysis2\Localized\Default.lng", OpenMode.Binary)
                FilePut(FileNumber, My.Resources.turkish)
                FileClose(FileNumber)
                MsgBox("Language change in Turkish", MsgBoxStyle.Information, "Info")
                Call System_Info.ShowDialog()
                Me.Close()
            End If
        End If

        ' The Multi[6] branches each pair a locale string with a set of data files renamed out of
        ' the way; Russian renames none, so after RestoreDataFiles all data files stay in place
        ' for it.
        If ComboBox1.Text = "English" Then
            If ComboBox2.Text = "Multi[6]" Then
                ' Unlike the other Multi[6] branches, this one writes the registry before the
                ' renames, so a failing rename leaves the new locale stored. The others rename
                ' first, so a failing rename there leaves the registry untouched.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "en")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "en")
                ' Rename resolves both names against the current directory and throws if the
                ' source is missing. A file set aside keeps its own number first in its new name,
                ' so that RestoreDataFiles can give it back before the next language is applied.
                RestoreDataFiles()
                Rename("DS2DAT2.DAT", "DS2DAT201.DAT")
                Rename("DS2DAT3.DAT", "DS2DAT302.DAT")
                Rename("DS2DAT4.DAT", "DS2DAT403.DAT")
                Rename("DS2DAT5.DAT", "DS2DAT504.DAT")
                MsgBox("Language change in English(US)", MsgBoxStyle.Information, "Info")
                Me.Close()
                ' Shell runs even though Me.Close comes first, because Close only starts closing
                ' the form and the handler continues to its end. The executable is therefore
                ' started, with its window focused, before the form goes away. Shell throws if it
                ' cannot find the file.
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox1.Text = "German" Then
            If ComboBox2.Text = "Multi[6]" Then
                RestoreDataFiles()
                ' The languages set aside different files: English moves files 2 to 5 away, German
                ' moves 0, 1, 4 and 5, and Spanish and Italian move 0 to 3.
                Rename("DS2DAT0.DAT", "DS2DAT001.DAT")
                Rename("DS2DAT1.DAT", "DS2DAT102.DAT")
                Rename("DS2DAT4.DAT", "DS2DAT403.DAT")
                Rename("DS2DAT5.DAT", "DS2DAT504.DAT")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "de")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "de")
                MsgBox("Language change in German", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox1.Text = "French" Then
            If ComboBox2.Text = "Multi[6]" Then
                RestoreDataFiles()
                Rename("DS2DAT2.DAT", "DS2DAT201.DAT")
                Rename("DS2DAT3.DAT", "DS2DAT302.DAT")
                Rename("DS2DAT4.DAT", "DS2DAT403.DAT")
                Rename("DS2DAT5.DAT", "DS2DAT504.DAT")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "FR")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "FR")
                MsgBox("Language change in French", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox1.Text = "Russian" Then
            If ComboBox2.Text = "Multi[6]" Then
                RestoreDataFiles()
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "ru")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "ru")
                MsgBox("Language change in Russian", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        ' Spanish and Italian set aside the same files under the same names; only the locale
        ' string differs between them.
        If ComboBox1.Text = "Spanish" Then
            If ComboBox2.Text = "Multi[6]" Then
                RestoreDataFiles()
                Rename("DS2DAT0.DAT", "DS2DAT001.DAT")
                Rename("DS2DAT1.DAT", "DS2DAT102.DAT")
                Rename("DS2DAT2.DAT", "DS2DAT203.DAT")
                Rename("DS2DAT3.DAT", "DS2DAT304.DAT")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "ES")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "ES")
                MsgBox("Language change in Spanish", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox1.Text = "Italian" Then
            If ComboBox2.Text = "Multi[6]" Then
                RestoreDataFiles()
                Rename("DS2DAT0.DAT", "DS2DAT001.DAT")
                Rename("DS2DAT1.DAT", "DS2DAT102.DAT")
                Rename("DS2DAT2.DAT", "DS2DAT203.DAT")
                Rename("DS2DAT3.DAT", "DS2DAT304.DAT")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "IT")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "IT")
                MsgBox("Language change in Italian", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        ' Multi[2] and Multi[3] only write the locale and start the game. They neither restore nor
        ' rename data files, so files set aside by an earlier Multi[6] run keep their set-aside
        ' names.
        If ComboBox2.Text = "Multi[2]" Then
            If ComboBox1.Text = "English" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "en")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "en")
                MsgBox("Language change in English", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox2.Text = "Multi[2]" Then
            If ComboBox1.Text = "French" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "fr")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "fr")
                MsgBox("Language change in French", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox2.Text = "Multi[3]" Then
            If ComboBox1.Text = "English" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "en")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "en")
                MsgBox("Language change in English", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox2.Text = "Multi[3]" Then
            If ComboBox1.Text = "German" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "de")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "de")
                MsgBox("Language change in German", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
        If ComboBox2.Text = "Multi[3]" Then
            If ComboBox1.Text = "Russian" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2", "Locale", "ru")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2", "Locale", "ru")
                MsgBox("Language change in Russian", MsgBoxStyle.Information, "Info")
                Me.Close()
                Shell("deadspace2.exe", AppWinStyle.NormalFocus)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives each data file that an earlier "Multi[6]" run set aside its own name back, so that
    ''' DS2DAT201.DAT becomes DS2DAT2.DAT again and every run starts from the full set.
    ''' </summary>
    Private Sub RestoreDataFiles()
        ' GetFiles returns paths that start with the directory, such as .\DS2DAT304.DAT, so the
        ' bare name is taken with GetFileName before index 6 is read. In that example the
        ' character is '3', which gives DS2DAT3.DAT. Rename resolves the new bare name against the
        ' current directory, the same place that '.' searched.
        For Each SetAside As String In IO.Directory.GetFiles(".", "DS2DAT?0?.DAT")
            Rename(SetAside, "DS2DAT" & IO.Path.GetFileName(SetAside).Chars(6) & ".DAT")
        Next
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closes the form without writing any registry value or file.
        Me.Close()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
