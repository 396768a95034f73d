''' <summary>
''' Form that fills its boxes from a PasswordSettings built on mSession and, on save, writes them
''' back through Update.
''' </summary>
Public Class frmPswdOptions
    Private Sub frmPswdOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing assignment is skipped, so the form still opens with that box unchanged.
        On Error Resume Next

        Dim cSettings As New PasswordSettings(mSession)

        txtExpiry.Text = cSettings.ExpiryDays
        txtLength.Text = cSettings.MinLength
        txtLower.Text = cSettings.NumLower
        txtSpecial.Text = cSettings.NumSpecial
        txtUpper.Text = cSettings.NumUpper
        txtNumbers.Text = cSettings.NumNumbers
        txtLock.Text = cSettings.LockoutThreshold


    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim cSettings As New PasswordSettings(mSession)
            ' Update takes length, upper, lower, numbers, special, expiry, lockout in that order;
            ' zero closes the form, anything else shows GetLastError and keeps it open.
            If cSettings.Update(txtLength.Value, txtUpper.Value, txtLower.Value, txtNumbers.Value, txtSpecial.Value, txtExpiry.Value, txtLock.Value) = 0 Then
                Me.Close()
            Else
                MsgBox(cSettings.GetLastError(), vbCritical, "Error Save")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error Save")
        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
