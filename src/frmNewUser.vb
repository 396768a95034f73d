''' <summary>
''' A dialog that returns OK only once a non-blank user ID is entered.
''' </summary>
Public Class frmNewUser
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtUserID.Text.Trim = "" Then
            MsgBox("Enter the user ID.", MsgBoxStyle.Critical, "New User")
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
