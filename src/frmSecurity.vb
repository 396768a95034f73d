Imports Microsoft.Reporting.WinForms
Imports STR = NorvaRix.DorroLorFunctions
Imports DB = NorvaRix.CollDb
''' <summary>
''' Manages security administration: it loads one user's account fields and role assignments,
''' maintains the role list with each role's transaction codes and members, and writes changes back
''' through the shared session and the Security object.
''' </summary>
Public Class frmSecurity
    ''' <summary>
    ''' Built from the same session passed to the constructor, so its calls and the direct SQL below
    ''' go through one connection context.
    ''' </summary>
    Private mySecurity As Security
    Private _session As New User
    ''' <summary>
    ''' Holds the ID last loaded by btnRef_Click. Save, Delete and the authorization grid act on
    ''' this value, not on whatever is currently typed in txtUserID. Empty means no user has been
    ''' loaded yet.
    ''' </summary>
    Private mUserID As String = ""

    Public Sub New(ByVal oSession As User)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mySecurity = New Security(oSession)
        _session = oSession

    End Sub

    Private Sub frmSecurity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call RefreshBindings()
    End Sub

    Private Sub btnRef_Click(sender As Object, e As EventArgs) Handles btnRef.Click
        ' With On Error Resume Next, a failing statement is skipped and the next one runs, so a
        ' failed query leaves the controls showing their earlier values.
        On Error Resume Next

        mUserID = txtUserID.Text
        If mUserID <> "" Then
            Dim dt As DataTable
            dt = New DataTable()
            ' Single quotes are doubled before the ID is placed in the literal, so O'Brien becomes
            ' O''Brien.
            dt = _session.GetData("select * from susers where userid='" & mUserID.Replace("'", "''") & "'")
            ' When no row matches, the fields keep the previous user's values, but the role lists
            ' below are still refreshed for the typed ID.
            If dt.Rows.Count > 0 Then
                With dt.Rows(0)

                    txtUserName.Text = .Item("UserName").ToString
                    txtLastLogon.Text = .Item("LastLogOn").ToString
                    txtInvalidLogins.Text = .Item("InvalidLogins").ToString
                    ' A flag counts as set only when its text is exactly "1". Any other value,
                    ' including an empty value, unchecks the box. Setting Checked raises the
                    ' CheckedChanged handlers, which enable Save; txtUserID_SelectedIndexChanged
                    ' turns Save off again after loading.
                    chkAdmin.Checked = IIf(.Item("IsAdmin").ToString = "1", True, False)
                    chkPasswordExpired.Checked = IIf(.Item("PasswordExpired").ToString = "1", True, False)
                    chkDisabled.Checked = IIf(.Item("Disabled").ToString = "1", True, False)
                    chkLocked.Checked = IIf(.Item("Locked").ToString = "1", True, False)
                    chkOnline.Checked = IIf(.Item("UserOnline").ToString = "1", True, False)
                    ' The stored password is not shown; one typed here replaces it on Save.
                    txtPassword.Text = ""
                End With
            End If

            ' Runs whenever an ID was entered, whether or not a user row was found.
            RefreshUserRoles()

        End If

    End Sub

    Private Sub btnNewRole_Click(sender As Object, e As EventArgs) Handles btnNewRole.Click

        ' InputBox returns an empty string on Cancel, so cancelling adds no role.
        Dim rolename As String = InputBox("Enter Role Name.", "New Role", "")
        If rolename <> String.Empty Then
            _session.ExecuteNonQuery("insert into sroles (rolename) values ('" & rolename.Replace("'", "''") & "')")
            Call RefreshBindings()
        End If

    End Sub

    Private Sub RefreshBindings()
        On Error Resume Next

        With txtUserID
            ' Rebinding the user selector changes its selection, which can run
            ' txtUserID_SelectedIndexChanged and load that user.
            .DataSource = mySecurity.GetUsers()
            .DisplayMember = "UserID"
            .ValueMember = "UserID"

        End With

        With lstRolesALL
            ' Until ValueMember is assigned, SelectedValue returns the DataRowView itself.
            ' lstRolesALL_SelectedIndexChanged guards against that.
            .DataSource = _session.GetData("select * from sroles order by RoleName")
            .DisplayMember = "RoleName"
            .ValueMember = "RoleID"
        End With

        ' The handler is called directly so the role's transaction grid and member list match the
        ' role that is selected after rebinding.
        Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)
        Call RefreshUserRoles()

    End Sub

    Private Sub btnNewRoleTCode_Click(sender As Object, e As EventArgs) Handles btnNewRoleTCode.Click
        Dim code As String = InputBox("Enter Ttransaction Code to add.", "New T-Code", "")
        If code <> String.Empty Then
            ' A comma-separated entry adds several codes at once. For example, "A,B" adds A and B,
            ' while "A, B" adds "A" and " B", because the parts are not trimmed.
            If code.Contains(",") Then
                Dim values() As String = Split(code, ",")
                For Each c As String In values
                    ' SelectedValue is the RoleID of the highlighted role, because ValueMember is
                    ' RoleID.
                    mySecurity.RoleTranAdd(lstRolesALL.SelectedValue, c)
                Next
            Else
                mySecurity.RoleTranAdd(lstRolesALL.SelectedValue, code)
            End If

            Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)

        End If


    End Sub

    Private Sub lstRolesALL_DoubleClick(sender As Object, e As EventArgs) Handles lstRolesALL.DoubleClick
        Try
            ' The current role name is offered as the default, so pressing OK without editing
            ' leaves the role unchanged.
            Dim str As String = lstRolesALL.Text
            Dim role As String
            role = InputBox("Update Role...", "Update", str)
            If role <> "" Then
                If role <> str Then
                    ' RoleID is numeric and is inserted without quotes. Only the new name is
                    ' quoted and escaped.
                    _session.ExecuteNonQuery("Update SRoles Set RoleName='" & role.Replace("'", "''") & "' Where RoleID=" & lstRolesALL.SelectedValue.ToString)
                    RefreshBindings()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub lstRolesALL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRolesALL.SelectedIndexChanged
        On Error Resume Next
        ' This skips the mid-binding state, in which SelectedValue is still the DataRowView. The
        ' handler is also called with Nothing arguments from other methods to reload the role's
        ' details.
        If lstRolesALL.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub

        ' The inner join lists only transaction rows whose ObjectName also exists in SUserObjects,
        ' along with that object's description.
        Dim sql As String = "select a.*, b.ObjectDesc from SRoleTrans a inner join SUserObjects b on a.ObjectName=b.ObjectName "
        sql &= " WHERE RoleID=" & lstRolesALL.SelectedValue.ToString
        ' The grid uses its designer-defined columns. btnDelTCode_Click reads the first of these
        ' as the object name.
        grdTCodes.AutoGenerateColumns = False
        grdTCodes.DataSource = _session.GetData(sql)
        grdTCodes.Refresh()

        sql = "select * from SRoleUsers "
        sql &= " WHERE RoleID=" & lstRolesALL.SelectedValue.ToString
        With lstRoleUsers
            .DataSource = _session.GetData(sql)
            .DisplayMember = "UserID"
            .ValueMember = "UserID"
        End With


    End Sub

    Private Sub btnDeleteRole_Click(sender As Object, e As EventArgs) Handles btnDeleteRole.Click
        Try


            If MsgBox("Are you sure you want to delete Role: " & lstRolesALL.Text & "?", vbQuestion + vbYesNo, "Delete Role") = vbYes Then

                ' The role's transaction rows are deleted before the role row itself.
                _session.ExecuteNonQuery("delete from SRoleTrans where RoleID=" & lstRolesALL.SelectedValue.ToString)
                _session.ExecuteNonQuery("delete from SRoles where RoleID=" & lstRolesALL.SelectedValue.ToString)
                RefreshBindings()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub btnDelTCode_Click(sender As Object, e As EventArgs) Handles btnDelTCode.Click
        Try

            ' If no grid row is current, CurrentRow is Nothing, and the resulting exception is
            ' caught and shown by the handler below.
            If MsgBox("Are you sure you want to delete t-code " & grdTCodes.CurrentRow.Cells.Item(0).Value.ToString & " from Role " & lstRolesALL.Text & "?", vbQuestion + vbYesNo, "Delete Role") = vbYes Then
                _session.ExecuteNonQuery("delete from SRoleTrans where RoleID=" & lstRolesALL.SelectedValue.ToString & " and ObjectName='" & grdTCodes.CurrentRow.Cells.Item(0).Value.ToString.Replace("'", "''") & "'")
                Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub RefreshUserRoles()
        On Error Resume Next

        With lstRoles
            ' These are roles not yet assigned to the typed user. The next query selects the
            ' complement, so every role appears in exactly one of the two lists.
            .DataSource = _session.GetData("select * from sroles where roleid not in (select roleid from sroleusers where userid='" & txtUserID.Text.Replace("'", "''") & "') order by rolename")
            .DisplayMember = "RoleName"
            .ValueMember = "RoleID"
        End With

        With lstUserRoles
            .DataSource = _session.GetData("select * from sroles where roleid in (select roleid from sroleusers where userid='" & txtUserID.Text.Replace("'", "''") & "') order by rolename")
            .DisplayMember = "RoleName"
            .ValueMember = "RoleID"
        End With

        grdAuth.AutoGenerateColumns = False
        ' The authorization grid is keyed by mUserID, the last loaded user, while the two lists
        ' above use the text currently in txtUserID.
        grdAuth.DataSource = mySecurity.GetAuthDataN(mUserID)
        grdAuth.Refresh()
        grdAuth.AutoResizeColumns()
        Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    Private Sub btnAddRole_Click(sender As Object, e As EventArgs) Handles btnAddRole.Click
        Try
            ' The role comes from the unassigned list and the user from the selector text. After
            ' the insert, the refresh moves that role into lstUserRoles.
            _session.ExecuteNonQuery("insert into sroleusers (roleid, userid) values (" & lstRoles.SelectedValue.ToString & ",'" & txtUserID.Text.Replace("'", "''") & "')")
            RefreshUserRoles()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub btnDelRole_Click(sender As Object, e As EventArgs) Handles btnDelRole.Click
        Try
            _session.ExecuteNonQuery("delete from sroleusers where roleid=" & lstUserRoles.SelectedValue.ToString & " and userid='" & txtUserID.Text.Replace("'", "''") & "'")
            RefreshUserRoles()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
        End Sub

    Private Sub txtUserID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtUserID.SelectedIndexChanged
        ' Loads the chosen user, then disables Save. Filling the fields fires the change handlers,
        ' which would otherwise leave Save enabled with nothing edited.
        Call btnRef_Click(Nothing, Nothing)
        btnSave.Enabled = False
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        On Error Resume Next
        Dim myForm = New frmNewUser
        ' The ID box is enabled so a new ID can be typed in the dialog.
        myForm.txtUserID.Enabled = True
        myForm.ShowDialog()

        If myForm.DialogResult = DialogResult.OK Then
            mySecurity.AddUser(myForm.txtUserID.Text, myForm.txtUserName.Text, myForm.txtPassword.Text)
            Call RefreshBindings()
            ' Points the selector at the newly created user after the list has been rebound.
            txtUserID.Text = myForm.txtUserID.Text
        End If
        Me.Focus()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Rows(0) throws when no user matches mUserID, for example before any user is loaded.
            ' The Catch then reports the error and nothing is saved.
            Dim dr As DataRow = _session.GetData("select * from susers where userid='" & mUserID.Replace("'", "''") & "'").Rows(0)
            ' The stored password is fetched so that a change to the name alone passes the
            ' existing password back to UpdateUser.
            Dim storedPassword As String = mySecurity.GetPassword(mUserID)

            ' Or evaluates both sides. The update runs when the name differs from the stored one
            ' or a new password was typed.
            If txtUserName.Text <> dr.Item("UserName").ToString Or txtPassword.Text <> "" Then
                mySecurity.UpdateUser(mUserID, txtUserName.Text, IIf(txtPassword.Text = "", storedPassword, txtPassword.Text))
            End If

            ' Each flag is written only when it differs from the stored column. For example, a
            ' checked box with a stored 0 calls DisableUser(id, 1), and a stored 1 makes no call.
            If IIf(chkDisabled.Checked = True, 1, 0) <> dr.Item("Disabled") Then
                mySecurity.DisableUser(mUserID, IIf(chkDisabled.Checked = True, 1, 0))
            End If

            If IIf(chkLocked.Checked = True, 1, 0) <> dr.Item("Locked") Then
                mySecurity.LockUser(mUserID, IIf(chkLocked.Checked = True, 1, 0))
            End If

            If IIf(chkPasswordExpired.Checked = True, 1, 0) <> dr.Item("PasswordExpired") Then
                mySecurity.ExpiredPassword(mUserID, IIf(chkPasswordExpired.Checked = True, 1, 0))
            End If


            ' Admin membership is checked through IsAdminUser rather than the IsAdmin column read
            ' at load. Answering No exits before Save is disabled, so the other changes stay saved
            ' and Save stays enabled.
            If mySecurity.IsAdminUser(mUserID) = False And chkAdmin.Checked = True Then
                If MsgBox("Are you sure to add user to Administrator Group?", vbQuestion + vbYesNo, "Add") = vbNo Then Exit Sub
                mySecurity.UserAdminAdd(mUserID)

            End If

            If mySecurity.IsAdminUser(mUserID) = True And chkAdmin.Checked = False Then
                If MsgBox("Are you sure to remove user from Administrator Group?", vbQuestion + vbYesNo, "Remove") = vbNo Then Exit Sub
                mySecurity.UserAdminDelete(mUserID)
            End If

            dr = Nothing

            Me.txtUserID.Focus()
            ' Save is disabled again until another edit handler enables it.
            Me.btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try

    End Sub

    Private Sub txtUserName_TextChanged(sender As Object, e As EventArgs) Handles txtUserName.TextChanged
        ' Each edit handler below enables Save the same way.
        btnSave.Enabled = True
    End Sub

    Private Sub chkPasswordExpired_CheckedChanged(sender As Object, e As EventArgs) Handles chkPasswordExpired.CheckedChanged
        btnSave.Enabled = True
    End Sub

    Private Sub chkDisabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisabled.CheckedChanged
        btnSave.Enabled = True
    End Sub

    Private Sub chkLocked_CheckedChanged(sender As Object, e As EventArgs) Handles chkLocked.CheckedChanged
        btnSave.Enabled = True
    End Sub

    Private Sub chkAdmin_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdmin.CheckedChanged
        btnSave.Enabled = True
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        On Error Resume Next
        ' When no user has been loaded, nothing is deleted.
        If mUserID <> "" Then
            If MsgBox("Are you sure you want to delete the user?", vbQuestion + vbYesNo, "Delete User") = vbNo Then Exit Sub
            mySecurity.DeleteUser(mUserID)
            ' mUserID still holds the deleted ID until another user is loaded.
            RefreshBindings()
        End If
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        btnSave.Enabled = True
    End Sub

    Private Sub btnRefreshData_Click(sender As Object, e As EventArgs) Handles btnRefreshData.Click
        RefreshBindings()

    End Sub

    Private Sub btnRoleUserAdd_Click(sender As Object, e As EventArgs) Handles btnRoleUserAdd.Click
        ' Accepts one ID or a comma-separated list. The parts are not trimmed, just as with the
        ' transaction codes.
        Dim userid As String = InputBox("Enter User to add.", "Role User Add", "")
        If userid <> String.Empty Then
            If userid.Contains(",") Then
                Dim values() As String = Split(userid, ",")
                For Each c As String In values
                    mySecurity.RoleUserAdd(lstRolesALL.SelectedValue, c)
                Next
            Else
                mySecurity.RoleUserAdd(lstRolesALL.SelectedValue, userid)
            End If

            Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)
            ' Reloads the user panel so its assigned and available role lists reflect the new
            ' membership.
            Call btnRef_Click(Nothing, Nothing)

        End If


    End Sub

    Private Sub btnRoleUserDel_Click(sender As Object, e As EventArgs) Handles btnRoleUserDel.Click
        Try

            If MsgBox("Are you sure you want to remove user from selected Role " & lstRolesALL.Text & "?", vbQuestion + vbYesNo, "Remove User") = vbYes Then
                ' The user comes from the selected item in the role's member list, not from the
                ' user selector.
                _session.ExecuteNonQuery("delete from sRoleUsers where RoleID=" & lstRolesALL.SelectedValue.ToString & " and UserID='" & lstRoleUsers.SelectedValue.ToString.Replace("'", "''") & "'")
                Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)
                Call btnRef_Click(Nothing, Nothing)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        On Error Resume Next
        Dim copytext As String = ""
        ' Each item is a bound DataRowView. The output, such as "u1,u2", matches the comma format
        ' btnRoleUserAdd_Click accepts, so the list can be pasted into another role.
        For Each row In lstRoleUsers.Items
            copytext += IIf(copytext = "", "", ",") + row("UserID").ToString
        Next
        ' Clipboard.SetText rejects an empty string. For a role with no members, that error is
        ' skipped by On Error Resume Next.
        Clipboard.SetText(copytext)

    End Sub

    Private Sub btnAddAll_Click(sender As Object, e As EventArgs) Handles btnAddAll.Click
        On Error Resume Next
        Common.ValidateUserObjects()
        Dim dt As New DataTable
        dt = mSession.GetData("select objectname from sUserObjects")
        ' Adds every object name from sUserObjects to the selected role, one RoleTranAdd call
        ' each.
        For Each row As DataRow In dt.Rows
            mySecurity.RoleTranAdd(lstRolesALL.SelectedValue, row("objectname"))
        Next
        Call lstRolesALL_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    Private Sub lblPswd_DoubleClick(sender As Object, e As EventArgs) Handles lblPswd.DoubleClick
        On Error Resume Next

        ' Double-clicking the label switches the password box between masked and plain display.
        If txtPassword.PasswordChar = "*" Then
            txtPassword.PasswordChar = ""
        Else
            txtPassword.PasswordChar = "*"
        End If

    End Sub
End Class
