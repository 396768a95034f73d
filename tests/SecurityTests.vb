' Log in, change password, the log out entry, users/roles/rights and the password policy.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SecurityTests
    <Test>
    Public Sub FirstLoginCreatesSecurityTablesAndAdmin()
        TestDb.Open()
        ' The first login leaves admin as an admin user whose password is admin.
        Assert.IsTrue(NorvaRix.mSecurity.IsAdminUser("admin"))
        Assert.AreEqual("admin", NorvaRix.mSecurity.GetPassword("admin"))
    End Sub

    <Test>
    Public Sub UnknownUserWrongPasswordAndLockedUserAreRefused()
        TestDb.Open()
        NorvaRix.mSecurity.AddUser("clerk", "Clerk", "pw")
        ' After LockUser, clerk is refused even with its right password.
        NorvaRix.mSecurity.LockUser("clerk", 1)
        Using boxes As New MsgBoxes(DialogResult.OK)
            Assert.IsFalse(New NorvaRix.User().Login("nobody", "x"))
            Assert.IsFalse(New NorvaRix.User().Login("admin", "x"))
            Assert.IsFalse(New NorvaRix.User().Login("clerk", "pw"))
            ' Each refused login shows exactly one message, in the order of the three attempts.
            CollectionAssert.AreEqual({"User does not exit.", "Invalid password entered.", "User has been locked out."}, boxes.Texts)
        End Using
    End Sub

    <Test>
    Public Sub WrongPasswordsPastTheLockoutThresholdLockTheUser()
        TestDb.Open()
        NorvaRix.mSecurity.AddUser("clerk", "Clerk", "pw")
        Dim options As New NorvaRix.frmPswdOptions
        options.Show()
        ' Lockout threshold of 2 wrong passwords.
        options.txtLock.Text = "2"
        Using boxes As New MsgBoxes(DialogResult.OK)
            options.btnSave.PerformClick()
            options.Close()
            ' A good login stores its user name in this setting, so the old value is kept here and
            ' put back after the loop.
            Dim remembered = GetSetting("ARIAPP", "Login", "User", "admin") ' the good login stores "clerk" there
            ' Two wrong passwords stay at the threshold; pw then succeeds and resets the count;
            ' the three wrong ones after it pass 2 and lock clerk, so the final pw is refused as
            ' locked.
            For Each pw In {"x", "x", "pw", "x", "x", "x", "pw"}
                Dim login As New NorvaRix.frmLogin
                login.Show()
                login.UsernameTextBox.Text = "clerk"
                login.PasswordTextBox.Text = pw
                login.OK.PerformClick()
                login.Close()
            Next
            ' The good login shows the main form; it is hidden, since closing it asks to exit.
            NorvaRix.My.Forms.frmMain.Hide()
            SaveSetting("ARIAPP", "Login", "User", remembered)
            ' The good login between resets the count: only the third wrong one after it locks.
            Dim invalid = "Invalid password entered."
            CollectionAssert.AreEqual({invalid, invalid, invalid, invalid, invalid, "User has been locked out."}, boxes.Texts)
        End Using
    End Sub

    <Test>
    Public Sub PolicyRefusesShortPasswordThenChangeIsStored()
        TestDb.Open()
        Dim options As New NorvaRix.frmPswdOptions
        options.Show()
        ' Policy: at least 6 characters with 1 upper-case letter and 1 number; the expiry value is
        ' too large for its setting.
        options.txtLength.Text = "6" : options.txtUpper.Text = "1" : options.txtLower.Text = "0" : options.txtNumbers.Text = "1"
        options.txtSpecial.Text = "0" : options.txtExpiry.Text = "99999999999" : options.txtLock.Text = "3"
        Using boxes As New MsgBoxes(DialogResult.OK)
            ' A number too large for the setting is an error shown; the dialog stays open.
            options.btnSave.PerformClick()
            Assert.AreEqual(1, boxes.Texts.Count)
            Assert.IsTrue(options.Visible)
            options.txtExpiry.Text = "30"
            options.btnSave.PerformClick()
            options.Close()
            Dim f As New NorvaRix.frmChangePswd
            f.Show()
            ' Set after Show so the test sees a refused change keep it True and the accepted one
            ' clear it.
            NorvaRix.PasswordMustChanged = True
            ' Ab1 has an upper-case letter and a number but only 3 characters.
            f.txtPswd.Text = "admin" : f.txtNew.Text = "Ab1" : f.txtConfirm.Text = "Ab1"
            f.btnOK.PerformClick()
            StringAssert.StartsWith("Password must have at least 6", boxes.Texts.Last)
            Assert.IsTrue(NorvaRix.PasswordMustChanged)
            ' Abcdef1 has 7 characters, one upper-case letter and one number.
            f.txtNew.Text = "Abcdef1" : f.txtConfirm.Text = "Abcdef1"
            f.btnOK.PerformClick()
        End Using
        Assert.IsFalse(NorvaRix.PasswordMustChanged)
        Assert.AreEqual("Abcdef1", NorvaRix.mSecurity.GetPassword("admin"))
    End Sub

    <Test>
    Public Sub RememberedPasswordIsStoredProtectedAndFilledInAgain()
        TestDb.Open()
        ' The login below changes the remembered user, password and Rem settings, which are
        ' restored after it.
        Dim remembered = GetSetting("ARIAPP", "Login", "User", "admin")
        Dim login As New NorvaRix.frmLogin
        login.Show()
        login.UsernameTextBox.Text = "admin"
        login.PasswordTextBox.Text = "admin"
        login.chkRem.Checked = True
        login.OK.PerformClick()
        login.Close()
        NorvaRix.My.Forms.frmMain.Hide()
        Dim stored = GetSetting("ARIAPP", "Login", "Pswd", "")
        Dim again As New NorvaRix.frmLogin
        again.Show()
        Dim filled = again.PasswordTextBox.Text
        again.Close()
        SaveSetting("ARIAPP", "Login", "Rem", "False")
        SaveSetting("ARIAPP", "Login", "Pswd", "")
        SaveSetting("ARIAPP", "Login", "User", remembered)
        ' The stored value must not hold the password as typed; it is passed as the message so a
        ' failure shows it.
        Assert.IsFalse(stored.Contains("admin"), stored)
        ' A new login form fills the password back from the setting as admin.
        Assert.AreEqual("admin", filled)
    End Sub

    ' The user's password is not shown; Save keeps it unless a new one is typed, and an
    ' unknown user ID is an error shown.
    <Test>
    Public Sub UserFormKeepsThePasswordHiddenAndShowsSaveErrors()
        TestDb.Open()
        NorvaRix.mSecurity.AddUser("clerk", "Clerk", "pw")
        Dim f As New NorvaRix.frmSecurity(NorvaRix.mSession)
        f.Show()
        f.txtUserID.SelectedValue = "clerk"
        f.btnRef.PerformClick()
        ' The user's password pw is not shown in the box.
        Assert.AreEqual({"Clerk", ""}, {f.txtUserName.Text, f.txtPassword.Text})
        f.txtUserName.Text = "Clerk Two"
        ' Saving with the box left empty keeps pw.
        f.btnSave.PerformClick()
        Assert.AreEqual("pw", NorvaRix.mSecurity.GetPassword("clerk"))
        f.txtPassword.Text = "new"
        f.btnSave.PerformClick()
        Assert.AreEqual("new", NorvaRix.mSecurity.GetPassword("clerk"))
        Assert.AreEqual("Clerk Two", NorvaRix.mSession.GetUser("clerk").Rows(0)("UserName"))
        Using boxes As New MsgBoxes(DialogResult.OK)
            f.txtUserID.Text = "ghost"
            f.btnRef.PerformClick()
            f.txtUserName.Text = "Ghost"
            f.btnSave.PerformClick()
            ' Unknown user: one message, and Save stays enabled for another try.
            Assert.AreEqual(1, boxes.Texts.Count)
            Assert.IsTrue(f.btnSave.Enabled)
        End Using
        f.Close()
    End Sub

    <Test>
    Public Sub ExitAsksThenWritesTheLogOutEntry()
        TestDb.Open()
        Dim f = NorvaRix.My.Forms.frmMain
        f.Show()
        ' Answers Yes to the exit prompt, so the form really closes.
        Using boxes As New MsgBoxes(DialogResult.Yes)
            f.Close()
            CollectionAssert.AreEqual({"Are you sure to exit application?"}, boxes.Texts)
        End Using
        Assert.AreEqual(1, NorvaRix.mSession.GetData("select * from SUserLog where Action='Log Out' and UserID='admin'").Rows.Count)
    End Sub

    <Test>
    Public Sub RoleHoldsObjectAndAdminPassesAll()
        TestDb.Open()
        NorvaRix.mSecurity.AddUser("clerk", "Clerk", "pw")
        NorvaRix.mSession.ExecuteNonQuery("insert into sroles (rolename) values ('Cashier')")
        ' Cashier is the only role, so the first RoleID is its.
        Dim role As Integer = NorvaRix.mSession.GetData("select RoleID from SRoles").Rows(0)(0)
        NorvaRix.mSecurity.RoleTranAdd(role, " s01")
        NorvaRix.mSecurity.RoleTranAdd(role, "S01")
        NorvaRix.mSecurity.RoleUserAdd(role, "clerk")
        ' The two adds differ only in a leading space and case, yet clerk gets one row.
        Assert.AreEqual(1, NorvaRix.mSecurity.GetAuthDataN("clerk").Rows.Count)
        Dim clerk As New NorvaRix.User
        Assert.IsTrue(clerk.Login("clerk", "pw"))
        Dim rights As New NorvaRix.Security(clerk)
        Assert.IsTrue(rights.CheckRights("S01"))
        Assert.IsFalse(rights.CheckRights("S02"))
        NorvaRix.mSecurity.UserAdminAdd("clerk")
        ' The same Security object now passes S02, which the role lacks, once clerk is an admin.
        Assert.IsTrue(rights.CheckRights("S02"))
        NorvaRix.mSecurity.DeleteUser("clerk")
        ' Deleting the user leaves no row for it.
        Assert.AreEqual(0, NorvaRix.mSession.GetUser("clerk").Rows.Count)
    End Sub
End Class
