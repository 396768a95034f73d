''' <summary>
''' Users, roles and rights on the security tables (SUsers, SRoles, SRoleUsers, SRoleTrans,
''' SUserObjects, SUserLog). A user has a right when the user is an administrator or one of the
''' user's roles holds the object.
''' </summary>
Public Class Security
    ''' <summary>
    ''' The session that supplies the connection string, the current user ID, the password
    ''' encryption and the error log to every method below.
    ''' </summary>
    Private mUser As User
    Sub New(ByVal oSession As User)
        mUser = oSession
    End Sub
    ''' <summary>
    ''' Runs sql with values as @p0, @p1 ... and returns its rows (none for insert/update/delete).
    ''' </summary>
    Private Function GetData(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        ' Returned even when the query fails, so a failure reads as no rows: CheckRights and
        ' IsAdminUser then answer False, and GetPassword answers an empty string.
        Dim dt As New DataTable
        Try
            Using cn As New SqlClient.SqlConnection(mUser.ConnectionString)
                Using da As New SqlClient.SqlDataAdapter(sql, cn)
                    ' Values bind by position, so values(0) is @p0 and values(1) is @p1. A name
                    ' may recur in the sql, as @p0 does in RoleTranAdd.
                    For i As Integer = 0 To values.Length - 1
                        da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@p" & i, values(i)))
                    Next
                    ' Fill runs any statement. An insert, update or delete adds no rows, so those
                    ' callers ignore the table.
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As Exception
            ' The error is logged with the sql text and not rethrown, so callers cannot tell a
            ' failed statement from an empty result.
            mUser.SaveError(ex.Message + vbCrLf + sql, "Security")
        End Try
        Return dt
    End Function
    Sub AddUserLog(ByVal userID As String, ByVal action As String)
        ' LogTime comes from the database server's clock, and HostName comes from this machine.
        GetData("insert into SUserLog (UserID, Action, LogTime, HostName) values (@p0, @p1, getdate(), @p2)", userID, action, My.Computer.Name)
    End Sub
    Function CheckRights(ByVal objectName As String) As Boolean
        ' An administrator passes every check without any role lookup.
        If IsAdminUser() Then Return True
        ' True when any of the user's roles has an SRoleTrans row for the object name;
        ' SUserObjects is not consulted here.
        Return GetData("select a.RoleID from SRoleUsers a inner join SRoleTrans b on a.RoleID=b.RoleID where a.UserID=@p0 and b.ObjectName=@p1", mUser.UserID, objectName).Rows.Count > 0
    End Function
    Function UserObjectExists(ByVal name As String) As Boolean
        Return GetData("select ObjectName from SUserObjects where ObjectName=@p0", name).Rows.Count > 0
    End Function
    Sub InsertObject(ByVal name As String, ByVal description As String, ByVal parent As String)
        GetData("insert into SUserObjects (ObjectName, ObjectDesc, Category) values (@p0, @p1, @p2)", name, description, parent)
    End Sub
    Function IsAdminUser() As Boolean
        Return IsAdminUser(mUser.UserID)
    End Function
    Function IsAdminUser(ByVal userID As String) As Boolean
        ' Only IsAdmin=1 counts; an unknown user ID is not an administrator.
        Return GetData("select UserID from SUsers where UserID=@p0 and IsAdmin=1", userID).Rows.Count > 0
    End Function
    Function GetUsers() As DataTable
        Return GetData("select UserID from SUsers order by UserID")
    End Function
    Function GetPassword(ByVal userID As String) As String
        Dim dt As DataTable = GetData("select Password from SUsers where UserID=@p0", userID)
        ' An unknown user ID gives an empty string rather than an error.
        If dt.Rows.Count = 0 Then Return ""
        Return mUser.Dycrypt(dt.Rows(0).Item(0).ToString)
    End Function
    ''' <summary>
    ''' The objects the user's roles hold, one row per role and object.
    ''' </summary>
    Function GetAuthDataN(ByVal userID As String) As DataTable
        Return GetData("select a.UserID, c.Category, c.ObjectName, c.ObjectDesc, d.RoleName from SRoleUsers a inner join SRoleTrans b on a.RoleID=b.RoleID inner join SUserObjects c on b.ObjectName=c.ObjectName inner join SRoles d on a.RoleID=d.RoleID where a.UserID=@p0 order by c.Category, c.ObjectName", userID)
    End Function
    Sub AddUser(ByVal userID As String, ByVal userName As String, ByVal password As String)
        ' A new user starts with every flag at 0, so the user is not an administrator, not
        ' disabled or locked, and has no invalid logins. The password is stored encrypted.
        GetData("insert into SUsers (UserID, UserName, Password, IsAdmin, PasswordExpired, Disabled, Locked, InvalidLogins, UserOnline) values (@p0, @p1, @p2, 0, 0, 0, 0, 0, 0)", userID, userName, mUser.Encrypt(password))
    End Sub
    Sub UpdateUser(ByVal userID As String, ByVal userName As String, ByVal password As String)
        GetData("update SUsers set UserName=@p1, Password=@p2 where UserID=@p0", userID, userName, mUser.Encrypt(password))
    End Sub
    Sub DeleteUser(ByVal userID As String)
        ' The role memberships are deleted first, in the same batch, so no SRoleUsers row keeps
        ' the removed user ID.
        GetData("delete from SRoleUsers where UserID=@p0; delete from SUsers where UserID=@p0", userID)
    End Sub
    Sub DisableUser(ByVal userID As String, ByVal value As Integer)
        ' The value is written as given; LockUser and ExpiredPassword do the same for Locked and
        ' PasswordExpired.
        GetData("update SUsers set Disabled=@p1 where UserID=@p0", userID, value)
    End Sub
    Sub LockUser(ByVal userID As String, ByVal value As Integer)
        GetData("update SUsers set Locked=@p1 where UserID=@p0", userID, value)
    End Sub
    Sub ExpiredPassword(ByVal userID As String, ByVal value As Integer)
        GetData("update SUsers set PasswordExpired=@p1 where UserID=@p0", userID, value)
    End Sub
    Sub UserAdminAdd(ByVal userID As String)
        GetData("update SUsers set IsAdmin=1 where UserID=@p0", userID)
    End Sub
    Sub UserAdminDelete(ByVal userID As String)
        GetData("update SUsers set IsAdmin=0 where UserID=@p0", userID)
    End Sub
    ''' <summary>
    ''' Adds a registered object to the role once; the menu's objects are registered first when
    ''' the code is not yet known.
    ''' </summary>
    Sub RoleTranAdd(ByVal roleID As Integer, ByVal objectName As String)
        ' The name is trimmed before any lookup, so stray spaces do not defeat the match.
        objectName = objectName.Trim
        If Not UserObjectExists(objectName) Then Common.ValidateUserObjects()
        ' The insert selects from SUserObjects, so a name that is still unregistered adds nothing.
        ' The not-in test makes a repeat call for the same role and object add nothing either.
        GetData("insert into SRoleTrans (RoleID, ObjectName) select @p0, ObjectName from SUserObjects where ObjectName=@p1 and ObjectName not in (select ObjectName from SRoleTrans where RoleID=@p0)", roleID, objectName)
    End Sub
    Sub RoleUserAdd(ByVal roleID As Integer, ByVal userID As String)
        ' As in RoleTranAdd, only an existing user is added, and only once per role; the user ID
        ' is trimmed first.
        GetData("insert into SRoleUsers (RoleID, UserID) select @p0, UserID from SUsers where UserID=@p1 and UserID not in (select UserID from SRoleUsers where RoleID=@p0)", roleID, userID.Trim)
    End Sub
End Class
