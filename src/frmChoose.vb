''' <summary>
''' A dialog for choosing the sound mode: "N" for none, "Y" for one chosen WAV file, or "R" for
''' random. Load copies the shared SoundPlay and SoundFile into the working values SoundPlayWk and
''' SoundFileWk. The radio buttons and the list double-click change only those working values. OK
''' copies them back and saves them through SetReg under Software\GrandPa, while Cancel just closes.
''' Shown runs after Load and forces "N" when lstWav is empty.
''' </summary>
Public Class frmChoose
    Private SoundPlayWk As String
    Private Sub cmdCansel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCansel.Click
        Me.Close()
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim Ret As Boolean

        ' OK is refused when single-file mode has no file picked; random mode needs no file.
        If SoundPlayWk = "Y" And SoundFileWk = "" Then
            MsgBox("再生するファイルを選択してください。(M062)", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
            Exit Sub
        End If
        SoundPlay = SoundPlayWk
        Ret = SetReg("Software\GrandPa", "Sound", SoundPlay)
        If SoundPlay = "Y" Then
            ' A name of four characters or fewer, such as "a.wa", is too short to be a name plus
            ' ".wav". Both stored values then fall back to no sound.
            If Len(SoundFileWk) > 4 Then
                SoundFile = SoundFileWk
                Ret = SetReg("Software\GrandPa", "SoundFile", SoundFile)
            Else
                SoundFile = ""
                Ret = SetReg("Software\GrandPa", "SoundFile", SoundFile)
                SoundPlay = "N"
                Ret = SetReg("Software\GrandPa", "Sound", SoundPlay)
            End If
        End If
        Me.Close()
    End Sub

    Private Sub rdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNo.Click
        SoundPlayWk = "N"
        lstWav.Enabled = False
    End Sub

    Private Sub frmChoose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Any value other than "Y" or "R", including an empty one, is normalised to "N" with no
        ' file.
        If SoundPlay = "Y" Then
            txtWav.Text = SoundFile
            rdSelect.Checked = True
            SoundPlayWk = "Y"
        ElseIf SoundPlay = "R" Then
            rdRand.Checked = True
            SoundPlayWk = "R"
        Else
            SoundPlay = "N"
            rdNo.Checked = True
            SoundPlayWk = "N"
            SoundFile = ""
        End If
        lstWav.Path = SoundPath
        ' Seeding the working file lets OK keep the current file if no new one is double-clicked.
        SoundFileWk = SoundFile
    End Sub

    Private Sub lstWav_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWav.DoubleClick
        Dim ExtWk As String
        Dim SoundWork As String

        ' Last three characters, lowercased: "wav" for "bell.wav", "" when no item is selected.
        ExtWk = LCase(Strings.Right(lstWav.SelectedItem, 3))
        ' "bell.wav" passes both checks, while "wav" alone fails the length check.
        If Len(lstWav.SelectedItem) > 4 Then
            If ExtWk = "wav" Then
                txtWav.Text = lstWav.SelectedItem
                SoundFileWk = txtWav.Text

                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                SoundWork = SoundPath & "\" & SoundFileWk
                SoundRtn = sndPlaySound(SoundWork, SND_NODEFAULT)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub rdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSelect.Click
        ' Both Select and Random need at least one listed file; with none they revert to rdNo.
        If lstWav.Items.Count <= 0 Then
            SoundPlayWk = "N"
            lstWav.Enabled = False
            rdNo.Checked = True
        Else
            SoundPlayWk = "Y"
            lstWav.Enabled = True
        End If
    End Sub

    Private Sub rdRand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdRand.Click
        If lstWav.Items.Count <= 0 Then
            SoundPlayWk = "N"
            lstWav.Enabled = False
            rdNo.Checked = True
        Else
            SoundPlayWk = "R"
            ' Random mode picks no single file, so the list stays disabled.
            lstWav.Enabled = False
        End If
    End Sub

    Private Sub frmChoose_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' This changes the shared values directly, overriding a "Y" or "R" that Load read.
        If lstWav.Items.Count <= 0 Then
            SoundPlay = "N"
            rdNo.Checked = True
            SoundPlayWk = "N"
            SoundFile = ""
        End If
    End Sub

End Class
