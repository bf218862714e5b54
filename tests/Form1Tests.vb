''' <summary>
''' Drives Form1 as the program shows it, in a copy of the stand-in game folder (stubs/game) with
''' Mono's registry in a temporary folder. Each info box and System Info dialog that a click raises
''' is answered on a timer that runs inside its modal loop.
''' </summary>
Public Class Form1Tests
    Implements IDisposable
    ''' <summary>
    ''' Registry keys that a Multi[7] Save and Exit writes "Locale" to. The tests read the plain key
    ''' and its Wow6432Node twin separately, so both must receive the same value.
    ''' </summary>
    Private Const BulletStorm As String = "HKEY_LOCAL_MACHINE\SOFTWARE\BulletStorm"
    Private Const BulletStorm64 As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BulletStorm"
    ''' <summary>
    ''' Keys that a Save and Launch for Multi[6], Multi[2] or Multi[3] writes "Locale" to. As with
    ''' BulletStorm, the 32-bit and Wow6432Node paths are checked separately.
    ''' </summary>
    Private Const DeadSpace As String = "HKEY_LOCAL_MACHINE\SOFTWARE\EA Games\Dead Space 2"
    Private Const DeadSpace64 As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Games\Dead Space 2"
    ''' <summary>
    ''' Not ReadOnly: a save disposes the form, so the multi-run test puts a fresh Form1 here, and
    ''' Dispose then disposes whichever form is current.
    ''' </summary>
    Private Form As New Form1()
    ''' <summary>
    ''' A random name under the temp folder. The constructor copies the game folder to it, and
    ''' Dispose deletes it recursively.
    ''' </summary>
    Private ReadOnly Game As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    ''' <summary>
    ''' Runs once, before any instance touches Microsoft.Win32.Registry, so every test reads and
    ''' writes a registry kept under a temporary folder rather than a shared one.
    ''' </summary>
    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()))
    End Sub

    Public Sub New()
        ' The registry path is shared by every test in the class, so clearing SOFTWARE here (with
        ' no error if it is absent) gives each test the empty state that its Null and OpenSubKey
        ' checks depend on.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE", False)
        ' cp keeps the links that Shell's literal "Bin32\crysis2.exe" needs, which a managed copy maps away.
        Process.Start("cp", "-r """ & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "game") & """ " & Game).WaitForExit()
        ' Relative paths such as started.log, DS2DAT*.DAT and GameCrysis2/Localized/Default.lng
        ' now resolve inside this test's own copy.
        IO.Directory.SetCurrentDirectory(Game)
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        IO.Directory.Delete(Game, True)
    End Sub

    ''' <summary>Sets both boxes to items they hold, clicks the button and returns the info boxes' texts.</summary>
    Private Function Click(button As String, version As String, language As String, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        ' The version goes first because changing ComboBox2 refills ComboBox1 and resets it to
        ' English. Setting the language first would be undone.
        Combo("ComboBox2").Text = version
        Combo("ComboBox1").Text = language
        ' Fails at once if either box did not take its text, for example a language that the
        ' chosen version does not list.
        Assert.Equal(version & language, Combo("ComboBox2").Text & Combo("ComboBox1").Text)
        Dim shown As New List(Of String)
        ' A WinForms Timer ticks through the UI thread's message loop, so it keeps firing inside
        ' the modal loop that PerformClick opens for a message box or dialog. Using stops it once
        ' the click returns.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' ToList takes a snapshot because closing a box changes
                                       ' Application.OpenForms while it is being walked.
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                                           If box.Text = "Info" Then
                                               shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                               box.Close()
                                           ElseIf TypeOf box Is System_Info Then
                                               ' The answer runs on every tick while System_Info
                                               ' stays visible, so it must close the dialog. Any
                                               ' click that reaches System_Info needs a non-Nothing
                                               ' answer.
                                               answer(box)
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            ' This call returns only after every modal loop it opened has ended, so shown then
            ' holds each info text in the order the boxes appeared.
            CType(Form.Controls(button), Button).PerformClick()
        End Using
        Return shown
    End Function

    Private Function Combo(name As String) As ComboBox
        Return CType(Form.Controls(name), ComboBox)
    End Function

    Private Shared Sub Press(dialog As Form, name As String)
        ' The recursive Find also reaches buttons inside containers. Index 0 throws if no control
        ' has that name.
        CType(dialog.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>Waits for the stand-in executable to write its path to started.log.</summary>
    Private Shared Function Started(executable As String) As Boolean
        ' Polls 100 times at 50 ms, about five seconds, before giving up. A negative check
        ' therefore always costs the full wait.
        For i = 1 To 100
            ' Contains matches a path fragment, so "/Bin64/crysis2.exe" is found inside the full
            ' path that the executable logs.
            If IO.File.Exists("started.log") AndAlso IO.File.ReadAllText("started.log").Contains(executable) Then Return True
            Threading.Thread.Sleep(50)
        Next
        Return False
    End Function

    <Fact>
    Public Sub StartShowsTheDefaults()
        Assert.Equal("Language-Changer", Form.Text)
        Assert.NotNull(CType(Form.Controls("PictureBox1"), PictureBox).Image)
        Assert.Equal("Multi[7]", Combo("ComboBox2").Text)
        Assert.Equal("English", Combo("ComboBox1").Text)
        ' Checks that the button lies wholly inside the client area rather than being clipped.
        Assert.True(Form.ClientRectangle.Contains(Form.Controls("Button2").Bounds))
    End Sub

    <Theory>
    <InlineData("English", "1033")>
    <InlineData("German", "1031")>
    <InlineData("French", "1036")>
    <InlineData("Spanish", "3082")>
    <InlineData("Russian", "1049")>
    <InlineData("Polish", "1045")>
    <InlineData("Italian", "1040")>
    Public Sub SaveAndExitWritesTheMulti7Locale(language As String, locale As String)
        ' Exactly one info box is raised, and the form is disposed afterwards, so Save and Exit
        ' closes the program.
        Assert.Equal({"Language change in " & language}, Click("Button1", "Multi[7]", language))
        Assert.Equal(locale, Microsoft.Win32.Registry.GetValue(BulletStorm, "Locale", Nothing))
        Assert.Equal(locale, Microsoft.Win32.Registry.GetValue(BulletStorm64, "Locale", Nothing))
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveAndExitWritesNothingForAnotherVersion()
        ' For a version other than Multi[7], Button1 raises no box, writes to neither key family
        ' and leaves the form open.
        Assert.Empty(Click("Button1", "Multi[2]", "English"))
        Assert.Null(Microsoft.Win32.Registry.GetValue(BulletStorm, "Locale", Nothing))
        Assert.Null(Microsoft.Win32.Registry.GetValue(DeadSpace, "Locale", Nothing))
        Assert.False(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitClosesAndWritesNothing()
        Assert.Empty(Click("Button3", "Multi[7]", "German"))
        ' Nothing here means the key was never created, not merely left without a value.
        Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\BulletStorm"))
        Assert.True(Form.IsDisposed)
    End Sub

    <Theory>
    <InlineData("Multi[7]", "Multi5[Beta]", "English,German,French,Turkish,Spanish")>
    <InlineData("Multi[7]", "Multi[2]", "English,French")>
    <InlineData("Multi[7]", "Multi[3]", "English,German,Russian")>
    <InlineData("Multi[2]", "Multi[7]", "English,German,Spanish,French,Italian,Polish,Russian")>
    <InlineData("Multi[2]", "Multi[6]", "English,German,French,Russian,Spanish,Italian")>
    Public Sub VersionChangeListsItsLanguages(before As String, version As String, languages As String)
        ' Setting another version and French first makes the change a real one and shows that the
        ' language falls back to English. For example, Multi[2] to Multi[7] lists seven languages
        ' in this exact order.
        Combo("ComboBox2").Text = before
        Combo("ComboBox1").Text = "French"
        Combo("ComboBox2").Text = version
        Assert.Equal(languages, String.Join(",", Combo("ComboBox1").Items.Cast(Of String)()))
        Assert.Equal("English", Combo("ComboBox1").Text)
    End Sub

    <Theory>
    <InlineData("English")>
    <InlineData("German")>
    <InlineData("French")>
    <InlineData("Spanish")>
    <InlineData("Turkish")>
    Public Sub SaveAndLaunchWritesTheMulti5LanguageFile(language As String)
        ' The answer presses Bin64_Button in System_Info, so the 64-bit executable is the one
        ' expected to start.
        Assert.Equal({"Language change in " & language}, Click("Button2", "Multi5[Beta]", language, Sub(dialog) Press(dialog, "Bin64_Button")))
        ' The language's data lands over its longer default data, whose end stays.
        Dim written = IO.File.ReadAllText("GameCrysis2/Localized/Default.lng")
        ' The file must begin with the language name and a line feed.
        Assert.StartsWith(language & vbLf, written)
        Assert.EndsWith("data: " & language & vbLf, written)
        Assert.True(Started("/Bin64/crysis2.exe"))
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub SystemInfoStarts32Or64Bit()
        ' These locals are set inside the answer, which runs on the timer tick, and are checked
        ' after Click returns.
        Dim systemInfo As Form = Nothing, started32 As Boolean, openAfter32 As Boolean
        Click("Button2", "Multi5[Beta]", "English", Sub(dialog)
                                                       systemInfo = dialog
                                                       Press(dialog, "Bin32_Button")
                                                       started32 = Started("/Bin32/crysis2.exe")
                                                       ' Pressing the 32-bit button starts that build but
                                                       ' leaves the dialog open. Only the 64-bit press that
                                                       ' follows closes it.
                                                       openAfter32 = dialog.Visible
                                                       Press(dialog, "Bin64_Button")
                                                   End Sub)
        Assert.True(started32)
        Assert.True(openAfter32)
        Assert.True(Started("/Bin64/crysis2.exe"))
        Assert.False(systemInfo.Visible)
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub SystemInfoEscStartsNothing()
        Dim systemInfo As Form = Nothing
        Click("Button2", "Multi5[Beta]", "English", Sub(dialog)
                                                       ' Esc reaches the focused button as the message loop hands it on.
                                                       systemInfo = dialog
                                                       Dim focused = dialog.ActiveControl
                                                       ' &H100 is WM_KEYDOWN. PreProcessMessage lets the
                                                       ' dialog's key handling see Esc first. If it does
                                                       ' not handle the key, the message goes to the
                                                       ' button's window procedure.
                                                       Dim key = Message.Create(focused.Handle, &H100, New IntPtr(Keys.Escape), IntPtr.Zero)
                                                       If Not focused.PreProcessMessage(key) Then focused.WindowTarget.OnMessage(key)
                                                   End Sub)
        Assert.False(systemInfo.Visible)
        ' No executable may start at all, so this waits the full five seconds.
        Assert.False(Started("crysis2.exe"))
        Assert.True(Form.IsDisposed)
    End Sub

    <Theory>
    <InlineData("Multi[6]", "English", "en", "English(US)", "0,1,201,302,403,504")>
    <InlineData("Multi[6]", "German", "de", "German", "001,102,2,3,403,504")>
    <InlineData("Multi[6]", "French", "FR", "French", "0,1,201,302,403,504")>
    <InlineData("Multi[6]", "Russian", "ru", "Russian", "0,1,2,3,4,5")>
    <InlineData("Multi[6]", "Spanish", "ES", "Spanish", "001,102,203,304,4,5")>
    <InlineData("Multi[6]", "Italian", "IT", "Italian", "001,102,203,304,4,5")>
    <InlineData("Multi[2]", "English", "en", "English", "0,1,2,3,4,5")>
    <InlineData("Multi[2]", "French", "fr", "French", "0,1,2,3,4,5")>
    <InlineData("Multi[3]", "English", "en", "English", "0,1,2,3,4,5")>
    <InlineData("Multi[3]", "German", "de", "German", "0,1,2,3,4,5")>
    <InlineData("Multi[3]", "Russian", "ru", "Russian", "0,1,2,3,4,5")>
    Public Sub SaveAndLaunchWritesTheLocaleAndStartsTheGame(version As String, language As String, locale As String, message As String, files As String)
        ' The message text can differ from the language picked; for example, Multi[6] English
        ' reports "English(US)".
        Assert.Equal({"Language change in " & message}, Click("Button2", version, language))
        Assert.Equal(locale, Microsoft.Win32.Registry.GetValue(DeadSpace, "Locale", Nothing))
        Assert.Equal(locale, Microsoft.Win32.Registry.GetValue(DeadSpace64, "Locale", Nothing))
        ' DataFiles lists each DS2DAT suffix in ordinal order. For Multi[6] German the result is
        ' "001,102,2,3,403,504", meaning DS2DAT001.DAT, DS2DAT102.DAT and so on.
        Assert.Equal(files, DataFiles())
        Assert.True(Form.IsDisposed)
        Assert.True(Started("/deadspace2.exe"))
    End Sub

    <Fact>
    Public Sub SaveAndLaunchMulti6AgainGivesBackWhatTheLastRunSetAside()
        For i = 0 To 5
            ' Each DS2DATi.DAT holds its own digit, so it can be traced wherever it ends up after
            ' renaming.
            IO.File.WriteAllText("DS2DAT" & i & ".DAT", CStr(i))
        Next
        For Each run In {"English:0,1,201,302,403,504", "German:001,102,2,3,403,504", "Russian:0,1,2,3,4,5"}
            ' The previous run's save disposed the form, so a new Form1 is shown for the next
            ' language.
            If Form.IsDisposed Then
                Form = New Form1()
                Form.Show()
            End If
            Assert.Single(Click("Button2", "Multi[6]", run.Split(":"c)(0)))
            Assert.Equal(run.Split(":"c)(1), DataFiles())
            ' The character after "DS2DAT" must equal the file's content. For example,
            ' DS2DAT403.DAT must still hold "4", which proves it is the original DS2DAT4.DAT.
            Assert.All(IO.Directory.GetFiles(".", "DS2DAT*.DAT"), Sub(f) Assert.Equal(IO.Path.GetFileName(f).Substring(6, 1), IO.File.ReadAllText(f)))
        Next
    End Sub

    ''' <summary>The data files' numbers, in order.</summary>
    Private Shared Function DataFiles() As String
        ' Substring(6) drops "DS2DAT". Ordinal sorting places "001" before "1" and "102" before
        ' "2", which gives the fixed order that the expected strings use.
        Return String.Join(",", IO.Directory.GetFiles(".", "DS2DAT*.DAT").Select(Function(f) IO.Path.GetFileNameWithoutExtension(f).Substring(6)).OrderBy(Function(f) f, StringComparer.Ordinal))
    End Function
End Class
