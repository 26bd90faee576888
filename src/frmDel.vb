''' <summary>
''' Lists the files in the SoundPath folder and, on a double-click and a Yes to the confirmation
''' box, deletes the selected one, showing any error's message instead of failing.
''' </summary>
Public Class frmDel
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lstWav_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWav.DoubleClick
        Dim Ans As Integer

        ' The file is deleted only after Yes.
        Ans = MsgBox("(M063)ファイルを削除してもよろしいか？", MsgBoxStyle.YesNo, "愛ショット Grand Pa!!")

        If Ans = MsgBoxResult.Yes Then
            Dim Fname As String
            Try
                ' The full path joins SoundPath and the selected list entry, so it matches the
                ' folder the list was loaded from.
                Fname = SoundPath & "\" & lstWav.SelectedItem
                Kill(Fname)
                ' Reloads the list so the deleted file no longer shows.
                lstWav.Refresh()
            Catch Ex As Exception
                ' The error message is shown, and the method ends without reloading the list.
                MsgBox(Ex.Message, MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub frmDel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting Path on load fills the list from SoundPath before any double-click can delete
        ' from it.
        lstWav.Path = SoundPath
    End Sub
End Class
