' Records one sound through MCI command strings and keeps it in a working file, SoundWk.wav under
' SoundPath, until the user gives it a name. Record opens a new waveaudio device under the alias
' file. Stop saves that device to the working file and closes it, so Play and Save only work after
' a Stop, and the button states keep that order. Save moves the working file to the chosen name,
' and loading the form deletes any leftover working file.
Option Explicit On
Imports System.IO

Public Class frmRec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the typed name of the saved recording, without folder or .wav extension, and is
    ''' cleared when a new recording starts.
    ''' </summary>
    Private RecWk As String

    ' Ret is passed as Nothing: as an LPStr it reaches the DLL as a null pointer, where Mono refuses
    ' a Nothing in its default marshalling of a String in a Declare.
    Private Declare Function mciSendString Lib "WINMM" Alias "mciSendStringA" (ByVal CMD As String, <MarshalAs(UnmanagedType.LPStr)> ByVal Ret As String, ByVal RETLEN As Integer, ByVal HwndBack As Integer) As Integer

    '録音開始
    Private Sub cmdRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRec.Click
        ' While recording only Stop is enabled, so the alias cannot be opened twice and the form
        ' cannot be closed mid-recording.
        cmdStop.Enabled = True
        cmdRec.Enabled = False
        cmdPlay.Enabled = False
        cmdSave.Enabled = False
        cmdClose.Enabled = False
        RecWk = ""

        '録音開始
        Dim RetStr, Res As String
        mciSendString("open new type waveaudio alias file", RetStr, 255, 0)
        mciSendString("record file", Res, 255, 0)

    End Sub

    '録音終止
    Private Sub cmdStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        Dim RetStr, Res, CloseRet As String

        mciSendString("stop file", RetStr, 255, 0)
        ' Chr(34) quotes the path so that spaces in SoundPath survive MCI's command parsing.
        mciSendString("save file " & Chr(34) & SoundPath & "\SoundWk.wav" & Chr(34), Res, 255, 0)
        mciSendString("close file", CloseRet, 255, 0)

        cmdRec.Enabled = True
        cmdStop.Enabled = False
        cmdPlay.Enabled = True
        cmdSave.Enabled = True
        cmdClose.Enabled = True
    End Sub

    '録音の保存
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim ErrFlag As Boolean = False

        If txtFile.Text = "" Then Exit Sub
        RecWk = txtFile.Text

        ' An existing target file or any character that Windows forbids in file names sets
        ' ErrFlag, which keeps the moved file directly inside SoundPath.
        If File.Exists(SoundPath & "\" & RecWk & ".wav") Then ErrFlag = True
        If InStr(RecWk, "\") > 0 Then ErrFlag = True
        If InStr(RecWk, "/") > 0 Then ErrFlag = True
        If InStr(RecWk, ":") > 0 Then ErrFlag = True
        If InStr(RecWk, "*") > 0 Then ErrFlag = True
        If InStr(RecWk, "?") > 0 Then ErrFlag = True
        If InStr(RecWk, """") > 0 Then ErrFlag = True
        If InStr(RecWk, "<") > 0 Then ErrFlag = True
        If InStr(RecWk, ">") > 0 Then ErrFlag = True
        If InStr(RecWk, "|") > 0 Then ErrFlag = True

        If ErrFlag Then
            MsgBox("保存するファイル名が重複しているか、許されない文字列が使われています。(M060)", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
            Exit Sub
        End If
        File.Move(SoundPath & "\SoundWk.wav", SoundPath & "\" & RecWk & ".wav")

        ' Play and Save are turned off because the working file no longer exists after the move.
        cmdPlay.Enabled = False
        cmdSave.Enabled = False
        cmdRec.Enabled = True
        cmdStop.Enabled = False
        MsgBox("音声を" & RecWk & "という名前で保存しました。(M061)", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
    End Sub

    '再生
    Private Sub cmdPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        SoundRtn = sndPlaySound(SoundPath & "\SoundWk.wav", SND_NODEFAULT)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmRec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '残っている作業用サウンドファイルを削除
        Try
            Kill(SoundPath & "\SoundWk.wav")
        Catch ex As Exception
            '削除できない場合、エラーを無視
        End Try
    End Sub
End Class
