Imports System.IO

Public Class StartTests

    Private Const Key As String = "Software\GrandPa"

    <Fact>
    Public Sub StartRunsSetupAndMainWindowAndSavesItsSettings()
        Dim Mail As String = "grandpa" & Now.Ticks & "@example.com"
        Dim Shown As String = Nothing
        Dim Started As Date = Now.AddSeconds(-1)
        SetReg(Key, "LastDateTime", New Date(2000, 1, 1).ToString("G"))
        SetReg(Key, "Y1", "87654321")

        Drive(Sub() Global.GrandPa.GrandPa.main(),
              Sub(Main)
                  CType(Main, frmGrandPa).txtMailAddr.Text = Mail
                  Main.Close()
              End Sub)

        Assert.Equal("Yes", GetReg(Key, "InitialDone"))
        Assert.True(Date.Parse(GetReg(Key, "LastDateTime")) >= Started)
        Assert.True(File.Exists(Path.Combine(SoundPath, "silence.wav")))
        Assert.True(Directory.Exists(Path.Combine(MyPath, "GrandPaWork")))
        Assert.False(RegMode)
        Assert.Equal(Mail, GetReg(Key, "MailAddr"))

        ' The next start shows the stored setting in its box.
        Drive(Sub() Global.GrandPa.GrandPa.main(),
              Sub(Main)
                  Shown = CType(Main, frmGrandPa).txtMailAddr.Text
                  Main.Close()
              End Sub)
        Assert.Equal(Mail, Shown)
    End Sub

    <Fact>
    Public Sub EachMainWindowButtonOpensItsDialog()
        Dim Opened As New List(Of Type)
        Dim CloseIt As Action(Of Form) = Sub(Dialog)
                                             Opened.Add(Dialog.GetType())
                                             Dialog.Close()
                                         End Sub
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
            RegMode = False
        End Try
    End Sub

    <Theory>
    <InlineData("", "1", "登録名を入力してください。")>
    <InlineData("someone", "", "パスワードを入力してください。")>
    <InlineData("someone", "abc", "パスワードが正しくありません。")>
    <InlineData("someone", "12345", "パスワードが正しくありません。")>
    Public Sub RegistrationRefuses(ByVal name As String, ByVal password As String, ByVal message As String)
        Dim Uid As String = GetReg(Key, "UID")
        ClickInMainWindow(Function(m) m.cmdReg,
                          Sub(Dialog)
                              Dim Reg As frmReg = CType(Dialog, frmReg)
                              Reg.txtName.Text = name
                              Reg.txtPwd.Text = password
                              Reg.cmdReg.PerformClick()
                              Reg.cmdCancel.PerformClick()
                          End Sub,
                          Answer(DialogResult.OK))
        Assert.Equal({message}, Messages)
        Assert.False(RegMode)
        Assert.Equal(Uid, GetReg(Key, "UID"))
    End Sub

End Class
