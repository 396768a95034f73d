''' <summary>
''' A change-password dialog. OK checks the old password through the session, then checks that the
''' new password matches its confirmation and meets the password policy. Only after that does it
''' store the new password and clear the forced-change flag. The first failed check shows its
''' message and keeps the dialog open.
''' </summary>
Public Class frmChangePswd
    Private Sub frmChangePswd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The box is filled only when blank, so a caller may preset another user.
        If txtUser.Text = "" Then txtUser.Text = mSession.UserID
    End Sub

    ''' <summary>
    ''' Counts the regex matches in the new password; for example, "[0-9]" in "Ab12$" gives 2.
    ''' </summary>
    Private Function Count(ByVal pattern As String) As Integer
        Return System.Text.RegularExpressions.Regex.Matches(txtNew.Text, pattern).Count
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If mSession.IsUserValid(txtUser.Text, txtPswd.Text) = "" Then
            MsgBox("Invalid old password.", MsgBoxStyle.Critical, "Change Password")
            Exit Sub
        End If
        If txtNew.Text <> txtConfirm.Text Then
            MsgBox("New password and confirm password do not match.", MsgBoxStyle.Critical, "Change Password")
            Exit Sub
        End If
        ' The new password must meet every rule of the password policy (PS01).
        Dim cSettings As New PasswordSettings(mSession)
        With cSettings
            ' "[^A-Za-z0-9]" counts every other character as special, spaces included.
            If txtNew.Text.Length < .MinLength Or Count("[A-Z]") < .NumUpper Or Count("[a-z]") < .NumLower Or Count("[0-9]") < .NumNumbers Or Count("[^A-Za-z0-9]") < .NumSpecial Then
                MsgBox("Password must have at least " & .MinLength & " characters, " & .NumUpper & " upper case, " & .NumLower & " lower case, " & .NumNumbers & " numeric and " & .NumSpecial & " special characters.", MsgBoxStyle.Critical, "Change Password")
                Exit Sub
            End If
        End With
        mSecurity.UpdateUser(txtUser.Text, mSession.UserName, txtNew.Text)
        PasswordMustChanged = False
        MsgBox("Password has been changed.", MsgBoxStyle.Information, "Change Password")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
