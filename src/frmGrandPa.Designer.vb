<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrandPa
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrandPa))
        Me.lblMailAddr = New System.Windows.Forms.Label
        Me.txtMailAddr = New System.Windows.Forms.TextBox
        Me.lblSMTP = New System.Windows.Forms.Label
        Me.txtSMTP = New System.Windows.Forms.TextBox
        Me.lblPOP3 = New System.Windows.Forms.Label
        Me.txtPOP3 = New System.Windows.Forms.TextBox
        Me.lblAcct = New System.Windows.Forms.Label
        Me.txtAcct = New System.Windows.Forms.TextBox
        Me.lblPWD = New System.Windows.Forms.Label
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.lblReceiveAddr = New System.Windows.Forms.Label
        Me.txtReceiveAddr = New System.Windows.Forms.TextBox
        Me.lblReceiveSubject = New System.Windows.Forms.Label
        Me.txtReceiveSubject = New System.Windows.Forms.TextBox
        Me.lblReceiveContents = New System.Windows.Forms.Label
        Me.txtReceiveContents = New System.Windows.Forms.TextBox
        Me.lblReg = New System.Windows.Forms.Label
        Me.cmdChoose = New System.Windows.Forms.Button
        Me.cmdRec = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdReg = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblMailAddr
        '
        Me.lblMailAddr.AutoSize = True
        Me.lblMailAddr.Location = New System.Drawing.Point(10, 15)
        Me.lblMailAddr.Name = "lblMailAddr"
        Me.lblMailAddr.TabIndex = 0
        Me.lblMailAddr.Text = "MailAddr"
        '
        'txtMailAddr
        '
        Me.txtMailAddr.Location = New System.Drawing.Point(120, 12)
        Me.txtMailAddr.Name = "txtMailAddr"
        Me.txtMailAddr.Size = New System.Drawing.Size(320, 19)
        Me.txtMailAddr.TabIndex = 1
        '
        'lblSMTP
        '
        Me.lblSMTP.AutoSize = True
        Me.lblSMTP.Location = New System.Drawing.Point(10, 42)
        Me.lblSMTP.Name = "lblSMTP"
        Me.lblSMTP.TabIndex = 2
        Me.lblSMTP.Text = "SMTP"
        '
        'txtSMTP
        '
        Me.txtSMTP.Location = New System.Drawing.Point(120, 39)
        Me.txtSMTP.Name = "txtSMTP"
        Me.txtSMTP.Size = New System.Drawing.Size(320, 19)
        Me.txtSMTP.TabIndex = 3
        '
        'lblPOP3
        '
        Me.lblPOP3.AutoSize = True
        Me.lblPOP3.Location = New System.Drawing.Point(10, 69)
        Me.lblPOP3.Name = "lblPOP3"
        Me.lblPOP3.TabIndex = 4
        Me.lblPOP3.Text = "POP3"
        '
        'txtPOP3
        '
        Me.txtPOP3.Location = New System.Drawing.Point(120, 66)
        Me.txtPOP3.Name = "txtPOP3"
        Me.txtPOP3.Size = New System.Drawing.Size(320, 19)
        Me.txtPOP3.TabIndex = 5
        '
        'lblAcct
        '
        Me.lblAcct.AutoSize = True
        Me.lblAcct.Location = New System.Drawing.Point(10, 96)
        Me.lblAcct.Name = "lblAcct"
        Me.lblAcct.TabIndex = 6
        Me.lblAcct.Text = "Acct"
        '
        'txtAcct
        '
        Me.txtAcct.Location = New System.Drawing.Point(120, 93)
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Size = New System.Drawing.Size(320, 19)
        Me.txtAcct.TabIndex = 7
        '
        'lblPWD
        '
        Me.lblPWD.AutoSize = True
        Me.lblPWD.Location = New System.Drawing.Point(10, 123)
        Me.lblPWD.Name = "lblPWD"
        Me.lblPWD.TabIndex = 8
        Me.lblPWD.Text = "PWD"
        '
        'txtPWD
        '
        Me.txtPWD.Location = New System.Drawing.Point(120, 120)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(320, 19)
        Me.txtPWD.TabIndex = 9
        '
        'lblReceiveAddr
        '
        Me.lblReceiveAddr.AutoSize = True
        Me.lblReceiveAddr.Location = New System.Drawing.Point(10, 150)
        Me.lblReceiveAddr.Name = "lblReceiveAddr"
        Me.lblReceiveAddr.TabIndex = 10
        Me.lblReceiveAddr.Text = "ReceiveAddr"
        '
        'txtReceiveAddr
        '
        Me.txtReceiveAddr.Location = New System.Drawing.Point(120, 147)
        Me.txtReceiveAddr.Name = "txtReceiveAddr"
        Me.txtReceiveAddr.Size = New System.Drawing.Size(320, 19)
        Me.txtReceiveAddr.TabIndex = 11
        '
        'lblReceiveSubject
        '
        Me.lblReceiveSubject.AutoSize = True
        Me.lblReceiveSubject.Location = New System.Drawing.Point(10, 177)
        Me.lblReceiveSubject.Name = "lblReceiveSubject"
        Me.lblReceiveSubject.TabIndex = 12
        Me.lblReceiveSubject.Text = "ReceiveSubject"
        '
        'txtReceiveSubject
        '
        Me.txtReceiveSubject.Location = New System.Drawing.Point(120, 174)
        Me.txtReceiveSubject.Name = "txtReceiveSubject"
        Me.txtReceiveSubject.Size = New System.Drawing.Size(320, 19)
        Me.txtReceiveSubject.TabIndex = 13
        '
        'lblReceiveContents
        '
        Me.lblReceiveContents.AutoSize = True
        Me.lblReceiveContents.Location = New System.Drawing.Point(10, 204)
        Me.lblReceiveContents.Name = "lblReceiveContents"
        Me.lblReceiveContents.TabIndex = 14
        Me.lblReceiveContents.Text = "ReceiveContents"
        '
        'txtReceiveContents
        '
        Me.txtReceiveContents.Location = New System.Drawing.Point(120, 201)
        Me.txtReceiveContents.Name = "txtReceiveContents"
        Me.txtReceiveContents.Size = New System.Drawing.Size(320, 19)
        Me.txtReceiveContents.TabIndex = 15
        '
        'lblReg
        '
        Me.lblReg.AutoSize = True
        Me.lblReg.Location = New System.Drawing.Point(10, 234)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.TabIndex = 16
        '
        'cmdChoose
        '
        Me.cmdChoose.Location = New System.Drawing.Point(10, 258)
        Me.cmdChoose.Name = "cmdChoose"
        Me.cmdChoose.Size = New System.Drawing.Size(106, 27)
        Me.cmdChoose.TabIndex = 17
        Me.cmdChoose.Text = "音声選択"
        Me.cmdChoose.UseVisualStyleBackColor = True
        '
        'cmdRec
        '
        Me.cmdRec.Location = New System.Drawing.Point(118, 258)
        Me.cmdRec.Name = "cmdRec"
        Me.cmdRec.Size = New System.Drawing.Size(106, 27)
        Me.cmdRec.TabIndex = 18
        Me.cmdRec.Text = "音声録音"
        Me.cmdRec.UseVisualStyleBackColor = True
        '
        'cmdDel
        '
        Me.cmdDel.Location = New System.Drawing.Point(226, 258)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(106, 27)
        Me.cmdDel.TabIndex = 19
        Me.cmdDel.Text = "音声ファイル削除"
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdReg
        '
        Me.cmdReg.Location = New System.Drawing.Point(334, 258)
        Me.cmdReg.Name = "cmdReg"
        Me.cmdReg.Size = New System.Drawing.Size(106, 27)
        Me.cmdReg.TabIndex = 20
        Me.cmdReg.Text = "登録"
        Me.cmdReg.UseVisualStyleBackColor = True
        '
        'frmGrandPa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 295)
        Me.Controls.Add(Me.cmdReg)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdRec)
        Me.Controls.Add(Me.cmdChoose)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.txtReceiveContents)
        Me.Controls.Add(Me.lblReceiveContents)
        Me.Controls.Add(Me.txtReceiveSubject)
        Me.Controls.Add(Me.lblReceiveSubject)
        Me.Controls.Add(Me.txtReceiveAddr)
        Me.Controls.Add(Me.lblReceiveAddr)
        Me.Controls.Add(Me.txtPWD)
        Me.Controls.Add(Me.lblPWD)
        Me.Controls.Add(Me.txtAcct)
        Me.Controls.Add(Me.lblAcct)
        Me.Controls.Add(Me.txtPOP3)
        Me.Controls.Add(Me.lblPOP3)
        Me.Controls.Add(Me.txtSMTP)
        Me.Controls.Add(Me.lblSMTP)
        Me.Controls.Add(Me.txtMailAddr)
        Me.Controls.Add(Me.lblMailAddr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGrandPa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMailAddr As System.Windows.Forms.Label
    Friend WithEvents txtMailAddr As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTP As System.Windows.Forms.Label
    Friend WithEvents txtSMTP As System.Windows.Forms.TextBox
    Friend WithEvents lblPOP3 As System.Windows.Forms.Label
    Friend WithEvents txtPOP3 As System.Windows.Forms.TextBox
    Friend WithEvents lblAcct As System.Windows.Forms.Label
    Friend WithEvents txtAcct As System.Windows.Forms.TextBox
    Friend WithEvents lblPWD As System.Windows.Forms.Label
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiveAddr As System.Windows.Forms.Label
    Friend WithEvents txtReceiveAddr As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiveSubject As System.Windows.Forms.Label
    Friend WithEvents txtReceiveSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiveContents As System.Windows.Forms.Label
    Friend WithEvents txtReceiveContents As System.Windows.Forms.TextBox
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents cmdChoose As System.Windows.Forms.Button
    Friend WithEvents cmdRec As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents cmdReg As System.Windows.Forms.Button
End Class
