''' <summary>
''' Drives the program's windows as a user would. A timer hands each window that opens on top, a
''' dialog or a message box, to the next step; steps nest as the windows do.
''' </summary>
Friend Module Driver

    ''' <summary>The texts of the message boxes that Answer closed, in order.</summary>
    Friend Messages As New List(Of String)

    Friend Sub Drive(ByVal start As Action, ByVal ParamArray steps() As Action(Of Form))
        Dim Before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim Handled As New List(Of Form)
        Dim NextStep As Integer = 0
        Dim Failure As Exception = Nothing
        Dim Deadline As Date = Now.AddSeconds(20)
        Messages.Clear()
        Using Ticker As New Timer With {.Interval = 100}
            AddHandler Ticker.Tick,
                Sub()
                    Dim Opened As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(f) Not Before.Contains(f)).ToArray()
                    If Now > Deadline Then
                        ' A failed step or a window that no step closes would hang the test.
                        For Each Stuck As Form In Opened
                            Stuck.Close()
                        Next
                        Return
                    End If
                    Dim Top As Form = Opened.LastOrDefault(Function(f) Not Handled.Contains(f) AndAlso Not TypeOf f Is frmSplash)
                    If Top Is Nothing OrElse NextStep >= steps.Length Then Return
                    Handled.Add(Top)
                    Dim Current As Action(Of Form) = steps(NextStep)
                    NextStep += 1
                    ' Run outside the timer's own call, since Mono fires no timer again while its tick runs.
                    Top.BeginInvoke(Sub()
                                        Try
                                            Current(Top)
                                        Catch ex As Exception
                                            Failure = ex
                                            Deadline = Now
                                        End Try
                                    End Sub)
                End Sub
            Ticker.Start()
            start()
        End Using
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
        Assert.True(Now <= Deadline, "a window stayed open")
    End Sub

    ''' <summary>Opens the main window, clicks the button and runs the steps on what opens.</summary>
    Friend Sub ClickInMainWindow(ByVal button As Func(Of frmGrandPa, Button), ByVal ParamArray steps() As Action(Of Form))
        Using Main As New frmGrandPa
            Main.Show()
            Drive(Sub() button(Main).PerformClick(), steps)
        End Using
    End Sub

    ''' <summary>A step that records a message box's text and answers it.</summary>
    Friend Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(Box)
                   Dim Text As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                   Messages.Add(CStr(Text.GetValue(Box)))
                   Box.DialogResult = result
               End Sub
    End Function

    Friend Sub DoubleClickItem(ByVal list As ListBox, ByVal item As String)
        list.SelectedItem = item
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>A new sound folder, set as SoundPath, holding a copy of the shipped .wav under each name.</summary>
    Friend Function NewSoundFolder(ByVal ParamArray names() As String) As String
        SoundPath = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(SoundPath)
        For Each Name As String In names
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GrandPaSound", "silence.wav"), IO.Path.Combine(SoundPath, Name))
        Next
        Return SoundPath
    End Function

End Module
