''' <summary>
''' Tests the program's start and its main window. Start runs StartHarness in a separate Mono
''' process whose HOME is a new folder. Each such home begins with empty user settings, and a second
''' start in the same home sees what the first one stored. Its output is the harness's
''' pipe-separated fields. The other tests open frmGrandPa in this process and set the shared
''' RegMode and RegName directly.
''' </summary>
Public Class StartTests

    Private Const Key As String = "Software\GrandPa"

    ''' <summary>
    ''' Starts the program as its own process, through StartHarness, with its own registry: each start
    ''' prints what the main window showed, types the given texts into MailAddr and PWD and closes it.
    ''' </summary>
    Private Shared Function Start(ByVal home As String, ByVal ParamArray typed() As String) As String
        ' Arguments are joined with spaces and no quoting, so a typed text containing a space
        ' would split into two arguments.
        Dim Info As New ProcessStartInfo("mono", String.Join(" ", {"GrandPa.Tests.exe"}.Concat(typed))) With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False, .RedirectStandardOutput = True}
        Info.EnvironmentVariables("HOME") = home
        Using Program As Process = Process.Start(Info)
            ' Reading all output before waiting keeps a full output pipe from blocking the child
            ' process.
            Dim Output As String = Program.StandardOutput.ReadToEnd()
            Assert.True(Program.WaitForExit(60000))
            Assert.Equal(0, Program.ExitCode)
            Return Output
        End Using
    End Function

    <Fact>
    Public Sub StartRunsSetupAndMainWindowAndSavesItsSettings()
        Dim Home As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim Data As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "GrandPa")

        ' The fields in order are cmdReg.Enabled, the MailAddr and PWD boxes, InitialDone and the
        ' stored PWD, so a first start gives True, two empty fields, Yes and then the stored form.
        Dim First As String() = Start(Home, "grandpa@example.com", "secret").Split("|"c)
        Assert.Equal({"True", "", "", "Yes"}, First.Take(4))
        ' The password is not stored as typed.
        Assert.DoesNotContain("secret", First(4))
        ' The start must also create the shared data folder with the shipped sound and a work
        ' folder.
        Assert.True(File.Exists(Path.Combine(Data, "GrandPaSound", "silence.wav")))
        Assert.True(Directory.Exists(Path.Combine(Data, "GrandPaWork")))
        ' The next start shows the settings that DataSave stored.
        Assert.Equal({"True", "grandpa@example.com", "secret", "Yes"}, Start(Home).Split("|"c).Take(4))
    End Sub

    <Fact>
    Public Sub EachMainWindowButtonOpensItsDialog()
        Dim Opened As New List(Of Type)
        Dim CloseIt As Action(Of Form) = Sub(Dialog)
                                             Opened.Add(Dialog.GetType())
                                             Dialog.Close()
                                         End Sub
        ' Gives the dialogs that list the sound folder an empty one to read.
        NewSoundFolder()
        ClickInMainWindow(Function(m) m.cmdChoose, CloseIt)
        ClickInMainWindow(Function(m) m.cmdRec, CloseIt)
        ClickInMainWindow(Function(m) m.cmdDel, CloseIt)
        ClickInMainWindow(Function(m) m.cmdReg, CloseIt)
        Assert.Equal({GetType(frmChoose), GetType(frmRec), GetType(frmDel), GetType(frmReg)}, Opened)
    End Sub

    <Fact>
    Public Sub RegisteredStateHidesRegistration()
        RegMode = True
        RegName = "someone"
        Try
            Using Main As New frmGrandPa
                Main.Show()
                Assert.False(Main.cmdReg.Enabled)
                Assert.Contains("someone", Main.lblReg.Text)
            End Using
        Finally
            ' Reset so that later tests in this process, such as RegistrationRefuses, start
            ' unregistered.
            RegMode = False
        End Try
    End Sub

    <Theory>
    <InlineData("", "1", "登録名を入力してください。")>
    <InlineData("someone", "", "パスワードを入力してください。")>
    <InlineData("someone", "abc", "パスワードが正しくありません。")>
    <InlineData("someone", "12345", "パスワードが正しくありません。")>
    Public Sub RegistrationRefuses(ByVal name As String, ByVal password As String, ByVal message As String)
        ' Read first so the test can show that a refused registration leaves UID unchanged.
        Dim Uid As String = GetReg(Key, "UID")
        ClickInMainWindow(Function(m) m.cmdReg,
                          Sub(Dialog)
                              Dim Reg As frmReg = CType(Dialog, frmReg)
                              Reg.txtName.Text = name
                              Reg.txtPwd.Text = password
                              Reg.cmdReg.PerformClick()
                              ' Each refusal shows exactly one message box, answered by the Answer
                              ' step; Cancel then closes the dialog.
                              Reg.cmdCancel.PerformClick()
                          End Sub,
                          Answer(DialogResult.OK))
        Assert.Equal({message}, Messages)
        Assert.False(RegMode)
        Assert.Equal(Uid, GetReg(Key, "UID"))
    End Sub

End Class
