''' <summary>
''' Drives the sound dialogs of the main window through Driver and checks what they store, show and
''' leave on disk. Each test first calls NewSoundFolder, which points SoundPath at a new folder of
''' silent .wav copies. Any registry value a test needs is seeded with SetReg under the key the main
''' window reads. Steps run in order, one per window that opens, so a dialog's step comes before the
''' Answer step for any message box that dialog raises.
''' </summary>
Public Class SoundTests

    Private Const Key As String = "Software\GrandPa"

    <Fact>
    Public Sub ChoosingAFileStoresIt()
        NewSoundFolder("a.wav", "b.wav")
        ClickInMainWindow(Function(m) m.cmdChoose,
                          Sub(Dialog)
                              Dim Choose As frmChoose = CType(Dialog, frmChoose)
                              Choose.rdSelect.PerformClick()
                              ' A double-click where no item is selected picks nothing.
                              DoubleClickItem(Choose.lstWav, Nothing)
                              Assert.Equal("", Choose.txtWav.Text)
                              ' Picking b.wav and pressing OK must store Y under Sound and the
                              ' bare file name under SoundFile.
                              DoubleClickItem(Choose.lstWav, "b.wav")
                              Choose.cmdOk.PerformClick()
                          End Sub)
        Assert.Equal("Y", GetReg(Key, "Sound"))
        Assert.Equal("b.wav", GetReg(Key, "SoundFile"))
    End Sub

    <Fact>
    Public Sub ChoosingFileWithoutPickingOneShowsM062()
        ' Seeded so the test can show that a refused OK leaves the stored choice alone.
        SetReg(Key, "Sound", "N")
        NewSoundFolder("a.wav")
        ClickInMainWindow(Function(m) m.cmdChoose,
                          Sub(Dialog)
                              Dim Choose As frmChoose = CType(Dialog, frmChoose)
                              Choose.rdSelect.PerformClick()
                              ' The message box is modal, so this call returns only after the
                              ' Answer step below has closed it; the dialog must then still be
                              ' open.
                              Choose.cmdOk.PerformClick()
                              Assert.True(Choose.Visible)
                              Choose.cmdCansel.PerformClick()
                          End Sub,
                          Answer(DialogResult.OK))
        Assert.Contains("(M062)", Messages.Single())
        Assert.Equal("N", GetReg(Key, "Sound"))
    End Sub

    <Fact>
    Public Sub EmptyFolderForcesNone()
        SetReg(Key, "Sound", "Y")
        SetReg(Key, "SoundFile", "a.wav")
        ' An empty folder: the dialog must show no sound chosen even though the registry names
        ' a.wav.
        NewSoundFolder()
        ClickInMainWindow(Function(m) m.cmdChoose,
                          Sub(Dialog)
                              Assert.True(CType(Dialog, frmChoose).rdNo.Checked)
                              Dialog.Close()
                          End Sub)
        Assert.Equal("N", SoundPlay)
        Assert.Equal("", SoundFile)
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes)>
    <InlineData(DialogResult.No)>
    Public Sub DeletingAsksM063(ByVal reply As DialogResult)
        Dim Listed As String() = Nothing
        NewSoundFolder("a.wav", "b.wav")
        ClickInMainWindow(Function(m) m.cmdDel,
                          Sub(Dialog)
                              Dim Del As frmDel = CType(Dialog, frmDel)
                              ' The double-click asks M063; Yes must delete the file and drop it
                              ' from the list, and No must keep both.
                              DoubleClickItem(Del.lstWav, "a.wav")
                              ' Copied while the dialog is still open, before closing it disposes
                              ' the list.
                              Listed = Del.lstWav.Items.Cast(Of String)().ToArray()
                              Del.cmdClose.PerformClick()
                          End Sub,
                          Answer(reply))
        Assert.Contains("(M063)", Messages.Single())
        Dim Kept As Boolean = reply = DialogResult.No
        Assert.Equal(Kept, File.Exists(Path.Combine(SoundPath, "a.wav")))
        Assert.Equal(Kept, Listed.Contains("a.wav"))
    End Sub

    ' The leftover working file goes when the dialog opens; a recording is saved under the name.
    <Theory>
    <InlineData("t1", "(M061)")>
    <InlineData("a", "(M060)")>
    <InlineData("x:y", "(M060)")>
    <InlineData("", Nothing)>
    Public Sub RecordingIsSavedUnderAFreeName(ByVal name As String, ByVal message As String)
        ' Starts True so the check below fails if the step never runs.
        Dim LeftOver As Boolean = True
        Dim WorkFile As String = Path.Combine(NewSoundFolder("a.wav", "SoundWk.wav"), "SoundWk.wav")
        ClickInMainWindow(Function(m) m.cmdRec,
                          Sub(Dialog)
                              Dim Rec As frmRec = CType(Dialog, frmRec)
                              ' Read before any click: the working file copied in above must
                              ' already be gone once the dialog has loaded.
                              LeftOver = File.Exists(WorkFile)
                              Rec.cmdRec.PerformClick()
                              Threading.Thread.Sleep(200)
                              Rec.cmdStop.PerformClick()
                              ' t1 is free and is saved with M061; a clashes with a.wav and x:y is
                              ' refused too, both with M060; an empty name shows no message at
                              ' all.
                              Rec.txtFile.Text = name
                              Rec.cmdSave.PerformClick()
                              Rec.cmdClose.PerformClick()
                          End Sub,
                          Answer(DialogResult.OK))
        Assert.False(LeftOver)
        If message Is Nothing Then
            Assert.Empty(Messages)
        Else
            Assert.Contains(message, Messages.Single())
        End If
        Dim Saved As Boolean = message = "(M061)"
        ' Only a save removes the working file; every other case leaves it in place.
        Assert.Equal(Not Saved, File.Exists(WorkFile))
        If Saved Then
            ' Bytes 0 to 3 and 8 to 11 of a WAV file hold RIFF and WAVE; the size field between
            ' them is skipped.
            Dim Head As Byte() = File.ReadAllBytes(Path.Combine(SoundPath, name & ".wav")).Take(12).ToArray()
            Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(Head, 0, 4))
            Assert.Equal("WAVE", Text.Encoding.ASCII.GetString(Head, 8, 4))
        End If
    End Sub

End Class
