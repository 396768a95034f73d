Imports DorroLor.Toolkit
Public Class frmLogin
    ''' <summary>
    ''' Sets up the user's security context, logs the login, forces a password change if the
    ''' password has expired, saves the login settings and opens the main form. Each stage is shown
    ''' in the status label first.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Try
            Dim found As Boolean
            OK.Enabled = False
            lblStatus.Visible = True
            lblStatus.Text = "Validating password ..."
            ' DoEvents lets the label repaint before each blocking call; without it the status
            ' text would not appear until the handler returns.
            Application.DoEvents()
            found = mSession.Login(UsernameTextBox.Text, PasswordTextBox.Text)
            ' When Login returns False, nothing more runs here, and the controls are simply
            ' re-enabled at the end without a message.
            If found Then
                mSecurity = New Security(mSession)
                lblStatus.Text = "Adding user log ..."
                Application.DoEvents()
                mSecurity.AddUserLog(mSession.UserID, "Log In")
                lblStatus.Text = "Checking password expiry ..."
                Application.DoEvents()
                If mSession.IsPasswordExpired(UsernameTextBox.Text) Then
                    ' The flag is set before the dialog opens and checked after it closes. If it
                    ' is still True at that point, End terminates the whole application.
                    PasswordMustChanged = True
                    lblStatus.Text = "Requesting password change ..."
                    Application.DoEvents()
                    MsgBox("Your password has been expired and must be changed.", MsgBoxStyle.Information, "Login")
                    With New frmChangePswd
                        .txtUser.Text = UsernameTextBox.Text
                        .txtPswd.Text = PasswordTextBox.Text
                        .ShowDialog()
                        .Dispose()
                        lblStatus.Text = "Validating password change ..."
                        If PasswordMustChanged Then End
                    End With
                End If
                lblStatus.Text = "Updating user info ..."
                Application.DoEvents()
                mSession.UpdateLastLogon(UsernameTextBox.Text)
                ' The username is saved after every successful login, and the Load handler reads
                ' it back.
                SaveSetting("ARIAPP", "Login", "User", UsernameTextBox.Text)
                If chkRem.Checked Then
                    ' Kept protected for this Windows user only (DPAPI).
                    SaveSetting("ARIAPP", "Login", "Pswd", Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.Unicode.GetBytes(PasswordTextBox.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)))
                Else
                    SaveSetting("ARIAPP", "Login", "Pswd", String.Empty)
                End If
                ' CStr writes "True" or "False", which CBool in the Load handler turns back into a
                ' Boolean.
                SaveSetting("ARIAPP", "Login", "Rem", CStr(chkRem.Checked))
                Me.Close()
                lblStatus.Text = "Opening main menu ..."
                Application.DoEvents()
                frmMain.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        ' These lines run after success, failure or a caught exception, so the form is usable
        ' again.
        OK.Enabled = True
        lblStatus.Visible = False
    End Sub

    Private Sub frmLogin_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Any error from Focus is ignored.
        On Error Resume Next
        PasswordTextBox.Focus()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        UsernameTextBox.Text = GetSetting("ARIAPP", "Login", "User", "admin")
        chkRem.Checked = CBool(GetSetting("ARIAPP", "Login", "Rem", "0"))
        If chkRem.Checked Then
            ' This reverses the encoding from the OK handler. Unprotect succeeds only for the same
            ' Windows user. On Error Resume Next swallows any failure, so the password box simply
            ' stays unfilled.
            PasswordTextBox.Text = System.Text.Encoding.Unicode.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(GetSetting("ARIAPP", "Login", "Pswd", "admin")), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        End If
    End Sub

    ''' <summary>
    ''' End stops the application at once rather than just closing this form.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        End
    End Sub
End Class
