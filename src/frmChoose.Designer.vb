<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChoose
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChoose))
        Me.grChoose = New System.Windows.Forms.GroupBox
        Me.rdRand = New System.Windows.Forms.RadioButton
        Me.rdSelect = New System.Windows.Forms.RadioButton
        Me.rdNo = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdCansel = New System.Windows.Forms.Button
        Me.txtWav = New System.Windows.Forms.TextBox
        Me.lstWav = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grChoose.SuspendLayout()
        Me.SuspendLayout()
        '
        'grChoose
        '
        Me.grChoose.Controls.Add(Me.rdRand)
        Me.grChoose.Controls.Add(Me.rdSelect)
        Me.grChoose.Controls.Add(Me.rdNo)
        Me.grChoose.Location = New System.Drawing.Point(8, 15)
        Me.grChoose.Name = "grChoose"
        Me.grChoose.Size = New System.Drawing.Size(178, 95)
        Me.grChoose.TabIndex = 0
        Me.grChoose.TabStop = False
        Me.grChoose.Text = "音声再生を"
        '
        'rdRand
        '
        Me.rdRand.AutoSize = True
        Me.rdRand.Location = New System.Drawing.Point(13, 65)
        Me.rdRand.Name = "rdRand"
        Me.rdRand.Size = New System.Drawing.Size(119, 16)
        Me.rdRand.TabIndex = 2
        Me.rdRand.TabStop = True
        Me.rdRand.Text = "ランダムに再生する。"
        Me.rdRand.UseVisualStyleBackColor = True
        '
        'rdSelect
        '
        Me.rdSelect.AutoSize = True
        Me.rdSelect.Location = New System.Drawing.Point(13, 43)
        Me.rdSelect.Name = "rdSelect"
        Me.rdSelect.Size = New System.Drawing.Size(135, 16)
        Me.rdSelect.TabIndex = 1
        Me.rdSelect.TabStop = True
        Me.rdSelect.Text = "ファイルを指定して行う。"
        Me.rdSelect.UseVisualStyleBackColor = True
        '
        'rdNo
        '
        Me.rdNo.AutoSize = True
        Me.rdNo.Checked = True
        Me.rdNo.Location = New System.Drawing.Point(13, 21)
        Me.rdNo.Name = "rdNo"
        Me.rdNo.Size = New System.Drawing.Size(73, 16)
        Me.rdNo.TabIndex = 0
        Me.rdNo.TabStop = True
        Me.rdNo.Text = "行わない。"
        Me.rdNo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "音声ファイル一覧"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(8, 231)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(85, 25)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdCansel
        '
        Me.cmdCansel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCansel.Location = New System.Drawing.Point(101, 231)
        Me.cmdCansel.Name = "cmdCansel"
        Me.cmdCansel.Size = New System.Drawing.Size(85, 25)
        Me.cmdCansel.TabIndex = 4
        Me.cmdCansel.Text = "キャンセル"
        Me.cmdCansel.UseVisualStyleBackColor = True
        '
        'txtWav
        '
        Me.txtWav.BackColor = System.Drawing.Color.White
        Me.txtWav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWav.Location = New System.Drawing.Point(9, 204)
        Me.txtWav.Name = "txtWav"
        Me.txtWav.ReadOnly = True
        Me.txtWav.Size = New System.Drawing.Size(176, 19)
        Me.txtWav.TabIndex = 5
        '
        'lstWav
        '
        Me.lstWav.BackColor = System.Drawing.Color.White
        Me.lstWav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstWav.Enabled = False
        Me.lstWav.FormattingEnabled = True
        Me.lstWav.Location = New System.Drawing.Point(8, 136)
        Me.lstWav.Name = "lstWav"
        Me.lstWav.Pattern = "*.wav"
        Me.lstWav.Size = New System.Drawing.Size(177, 62)
        Me.lstWav.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lstWav, "ファイルを指定する場合、ダブルクリックで呼びかける音声ファイルを選択します。")
        '
        'frmChoose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCansel
        Me.ClientSize = New System.Drawing.Size(198, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstWav)
        Me.Controls.Add(Me.txtWav)
        Me.Controls.Add(Me.cmdCansel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grChoose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChoose"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "音声選択"
        Me.grChoose.ResumeLayout(False)
        Me.grChoose.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grChoose As System.Windows.Forms.GroupBox
    Friend WithEvents rdNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdSelect As System.Windows.Forms.RadioButton
    Friend WithEvents rdRand As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCansel As System.Windows.Forms.Button
    Friend WithEvents txtWav As System.Windows.Forms.TextBox
    Friend WithEvents lstWav As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
