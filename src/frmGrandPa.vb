''' <summary>
''' Holds the program's settings window: on load it reads every value under
''' HKEY_CURRENT_USER\Software\GrandPa into shared globals and shows the mail ones in text boxes,
''' and on closing it copies the boxes back into those globals. Each of its four buttons opens a new
''' modal dialog and disposes it afterwards. After the registration dialog, the label and button are
''' refreshed from RegMode and RegName.
''' </summary>
Public Class frmGrandPa

    Private Sub frmGrandPa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing key or value reads as "", so a first start shows every box empty.
        MailAddr = GetReg("Software\GrandPa", "MailAddr")
        SMTP = GetReg("Software\GrandPa", "SMTP")
        POP3 = GetReg("Software\GrandPa", "POP3")
        Acct = GetReg("Software\GrandPa", "Acct")
        PWD = GetReg("Software\GrandPa", "PWD")
        Try
            ' Reverses the stored form: the Base64 text becomes bytes, which are unprotected for
            ' the current user and then read as UTF-8.
            PWD = Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(PWD), Nothing, DataProtectionScope.CurrentUser))
        Catch ex As Exception
            ' Nothing stored, or a password stored in plain text before DataSave protected it: kept as read.
        End Try
        ReceiveAddr = GetReg("Software\GrandPa", "ReceiveAddr")
        ReceiveSubject = GetReg("Software\GrandPa", "ReceiveSubject")
        ReceiveContents = GetReg("Software\GrandPa", "ReceiveContents")
        ' frmChoose stores these two under "Sound" and "SoundFile".
        SoundPlay = GetReg("Software\GrandPa", "Sound")
        SoundFile = GetReg("Software\GrandPa", "SoundFile")

        txtMailAddr.Text = MailAddr
        txtSMTP.Text = SMTP
        txtPOP3.Text = POP3
        txtAcct.Text = Acct
        txtPWD.Text = PWD
        txtReceiveAddr.Text = ReceiveAddr
        txtReceiveSubject.Text = ReceiveSubject
        txtReceiveContents.Text = ReceiveContents
        Me.Text = My.Application.Info.Title
        ' Runs last, so the label and button reflect the RegMode and RegName already set when the
        ' window opens.
        ShowRegState()
    End Sub

    ' DataSave in main writes these globals once this window has closed.
    Private Sub frmGrandPa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs however the window is closed, so the globals always take what the boxes hold;
        ' SoundPlay and SoundFile are not touched here.
        MailAddr = txtMailAddr.Text
        SMTP = txtSMTP.Text
        POP3 = txtPOP3.Text
        Acct = txtAcct.Text
        PWD = txtPWD.Text
        ReceiveAddr = txtReceiveAddr.Text
        ReceiveSubject = txtReceiveSubject.Text
        ReceiveContents = txtReceiveContents.Text
    End Sub

    Private Sub ShowRegState()
        If RegMode Then
            lblReg.Text = "登録名：" & RegName
        Else
            lblReg.Text = "未登録"
        End If
        cmdReg.Enabled = Not RegMode
    End Sub

    ' A new instance at each opening, so that the dialog's Load runs every time.
    Private Sub OpenDialog(ByVal Dialog As Form)
        Dialog.ShowDialog(Me)
        ' A form shown with ShowDialog is only hidden when it closes, so it has to be disposed
        ' here.
        Dialog.Dispose()
    End Sub

    Private Sub cmdChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChoose.Click
        OpenDialog(New frmChoose)
    End Sub

    Private Sub cmdRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRec.Click
        OpenDialog(New frmRec)
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        OpenDialog(New frmDel)
    End Sub

    Private Sub cmdReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReg.Click
        OpenDialog(New frmReg)
        ' Called again because frmReg can change RegMode and RegName while it is open.
        ShowRegState()
    End Sub

End Class
