' Registers the program when the user enters a name and a numeric password that matches one of the
' ten RegCode values.
Option Explicit On
Public Class frmReg
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReg.Click

        If txtName.Text = "" Then
            MsgBox("登録名を入力してください。", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
            Exit Sub
        End If
        If txtPwd.Text = "" Then
            MsgBox("パスワードを入力してください。", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
            Exit Sub
        End If
        ' Val is used below, so non-numeric text is rejected here rather than read as zero or as a
        ' numeric prefix.
        If IsNumeric(txtPwd.Text) = False Then
            MsgBox("パスワードが正しくありません。", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
            txtPwd.Text = ""
            Exit Sub
        End If

        Dim i As Integer, WarekanCode As String
        For i = 0 To 9
            If Val(txtPwd.Text) = RegCode(i) Then
                RegMode = True
                OverDue = False
                RegName = txtName.Text
                SetReg("Software\GrandPa", "UID", RegName)
                ' The stored code is the difference from 100000000, padded to eight digits, so a
                ' RegCode of 12345678 gives 87654322.
                WarekanCode = Format(100000000 - RegCode(i), "00000000")
                SetReg("Software\GrandPa", "Y1", WarekanCode)
                MsgBox("登録有難うございました。", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
                Me.Close()
                Exit Sub
            End If
        Next

        ' Reached only when no RegCode entry matched, and the password box is cleared for another
        ' try.
        MsgBox("パスワードが正しくありません。", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
        txtPwd.Text = ""
    End Sub

End Class
