''' <summary>
''' Keeps the logged-in user's session state and also serves as the data-access helper for the
''' application. Login opens a connection from Common.GetConnectionString and stores that connection
''' string. It then makes sure the security tables and an admin row exist, checks the susers row,
''' and fills the user fields. GetData and ExecuteNonQuery run SQL against the stored
''' ConnectionString, which stays Nothing until Login sets it. Failures in those helpers go to
''' SaveError, which writes an errorlog row in its own transaction. The password-policy methods read
''' and update the susers counters and flags against the limits in passwordsettings.
''' </summary>
Public NotInheritable Class User
    Private mUserID As String
    Private mUserName As String
    Private mPassword As String
    Private mCompanyID As String
    Private mCompanyName As String
    Private mConnectionString As String
    Private mDecimals As Integer
    ''' <summary>
    ''' Starts at 1 and is replaced by Common.GetSetupNewDocID() only after a successful Login.
    ''' </summary>
    Private mNewDocID As Integer = 1
    Public ReadOnly Property UserID() As String
        Get
            UserID = Me.mUserID
        End Get
    End Property
    Public ReadOnly Property UserName() As String
        Get
            UserName = Me.mUserName
        End Get
    End Property
    Public ReadOnly Property CompanyID() As String
        Get
            CompanyID = mCompanyID
        End Get
    End Property
    Public ReadOnly Property CompanyName() As String
        Get
            CompanyName = mCompanyName
        End Get
    End Property
    Public ReadOnly Property ConnectionString() As String
        Get
            ConnectionString = mConnectionString
        End Get
    End Property
    Public ReadOnly Property Password() As String
        Get
            Password = mPassword
        End Get
    End Property
    Public ReadOnly Property Decimals() As Integer
        Get
            Decimals = mDecimals
        End Get
    End Property
    Public ReadOnly Property NewDocID() As Integer
        Get
            NewDocID = mNewDocID
        End Get
    End Property
    Public ReadOnly Property DecString() As String
        Get
            ' Builds a .NET numeric format string, so mDecimals = 2 gives "N2" and 1234.5 formats
            ' as 1,234.50 with group separators.
            DecString = "N" + mDecimals.ToString
        End Get
    End Property
    Public Sub RefreshDecimals()
        mDecimals = Common.GetDecimals()
    End Sub
    ''' <summary>
    ''' Fill opens and closes the connection itself. On any failure the error is logged through
    ''' SaveError and the table is still returned, so callers see zero rows rather than an
    ''' exception.
    ''' </summary>
    Public Function GetData(ByVal sql As String) As DataTable
        Dim dta As SqlClient.SqlDataAdapter
        Dim cn As SqlClient.SqlConnection
        Dim dt As New DataTable
        Try
            cn = New SqlClient.SqlConnection(ConnectionString)
            dta = New SqlClient.SqlDataAdapter(sql, cn)
            dta.Fill(dt)
            dta.Dispose()
            cn.Dispose()
        Catch ex As Exception
            SaveError(ex.Message + vbCrLf + sql, "GetData")
        End Try
        GetData = dt
    End Function
    Public Function GetServerName() As String
        ' Reads Rows(0) directly, so it throws if GetData logged an error and returned an empty
        ' table.
        Return GetData("select @@SERVERNAME s").Rows(0).Item(0).ToString
    End Function
    ''' <summary>
    ''' The Using blocks dispose the command and the connection even when execution throws. Errors
    ''' are logged through SaveError and are not raised to the caller.
    ''' </summary>
    Public Sub ExecuteNonQuery(ByVal sql As String)
        Try
            Using cn As New SqlClient.SqlConnection(ConnectionString)
                ' "NewCmd" is only initial text; CommandText is overwritten with sql before
                ' execution.
                Using cmd As New SqlClient.SqlCommand("NewCmd", cn)
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = sql
                    ' Allows statements up to 1800 seconds (30 minutes) instead of the provider's
                    ' 30-second default.
                    cmd.CommandTimeout = 1800
                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            SaveError(ex.Message + vbCrLf + sql, "ExecuteNonQuery")
        End Try
    End Sub
    Public Function CurrentDateTime() As Date
        ' Takes the time from the database server's clock, not the local machine's.
        CurrentDateTime = CDate(GetData("select getdate() as dt").Rows(0).Item(0))
    End Function
    ''' <summary>
    ''' Uses its own connection and transaction, so the log insert does not depend on the operation
    ''' that failed. If the insert throws, the transaction is rolled back and the failure is
    ''' swallowed. No message box appears in that case, because MsgBox comes after Commit.
    ''' </summary>
    Public Sub SaveError(ByVal ErrMsg As String, ByVal ErrSrc As String, Optional ByVal ShowMsg As Boolean = True)
        Dim da As New SqlClient.SqlDataAdapter
        Dim cn As New SqlClient.SqlConnection(ConnectionString)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim t As SqlClient.SqlTransaction
        t = cn.BeginTransaction()
        da.SelectCommand = New SqlClient.SqlCommand
        Dim sSQL As String
        Try
            With da.SelectCommand
                .CommandType = CommandType.Text
                sSQL = "insert into errorlog (ErrMsg, ErrSrc, FromHost, ErrTime) values (@ErrMsg, @ErrSrc, @FromHost, getdate())"
                .CommandText = sSQL
                ' Parameter sizes cap what is sent: ErrMsg and ErrSrc at 1000 characters, and the
                ' host name at 50.
                .Parameters.Add(New SqlClient.SqlParameter("@ErrMsg", SqlDbType.VarChar, 1000, ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ErrMsg", DataRowVersion.Original, False, ErrMsg, "", "", ""))
                .Parameters.Add(New SqlClient.SqlParameter("@ErrSrc", SqlDbType.VarChar, 1000, ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ErrSrc", DataRowVersion.Original, False, ErrSrc, "", "", ""))
                ' Records which workstation raised the error.
                .Parameters.Add(New SqlClient.SqlParameter("@FromHost", SqlDbType.VarChar, 50, ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "FromHost", DataRowVersion.Original, False, My.Computer.Name, "", "", ""))
                .Connection = cn
                .Transaction = t
                .ExecuteNonQuery()
            End With

            t.Commit()
            If ShowMsg Then MsgBox(ErrMsg, MsgBoxStyle.Critical, ErrSrc)
        Catch ex As Exception
            t.Rollback()
        Finally
            da.Dispose()
            cn.Close()
            cn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the user row exists, is neither locked nor disabled, and the
    ''' decrypted stored password equals pPassword. Each rejection shows a message and returns
    ''' False. An exception shows its message and leaves the result False.
    ''' </summary>
    Function Login(ByVal pUserID As String, ByVal pPassword As String) As Boolean
        Dim cn As SqlClient.SqlConnection
        Dim dt As DataTable
        Login = False
        cn = New SqlClient.SqlConnection(Common.GetConnectionString)
        Try
            cn.Open()
            If cn.State = ConnectionState.Open Then
                mCompanyName = Setup.GetCompanyName(mCompanyID)
                ' Must be set before CheckAdminUser and the user lookup below, because GetData
                ' builds its connection from ConnectionString.
                mConnectionString = cn.ConnectionString
                ' Runs before CheckAdminUser so that susers exists before it is queried.
                CheckSecurity(cn)
                CheckAdminUser(cn)
                Dim r As DataRow
                dt = New DataTable
                ' Doubling single quotes keeps the id inside the literal, so O'Brien becomes
                ' 'O''Brien'.
                dt = GetData("select * from susers where userid='" + Replace(pUserID, "'", "''") + "'")
                If dt.Rows.Count = 0 Then
                    MsgBox("User does not exit.", MsgBoxStyle.Critical, "Login")
                    Return False
                End If
                If dt.Rows.Count > 0 Then
                    r = dt.Rows(0)
                    ' Compares the column as text, so a NULL Locked value (text not "0") is also
                    ' treated as locked; the same applies to Disabled below.
                    If r("Locked").ToString <> "0" Then
                        MsgBox("User has been locked out.", MsgBoxStyle.Critical, "Login")
                        Return False
                    End If
                    If r("Disabled").ToString <> "0" Then
                        MsgBox("User has been disabled.", MsgBoxStyle.Critical, "Login")
                        Return False
                    End If
                    Dim ec As New Simple3Des(Setup.EncryptionKey)
                    Dim sDESPassword As String
                    sDESPassword = ec.DecryptData(r("password").ToString)
                    If sDESPassword = pPassword Then
                        mUserID = pUserID
                        mUserName = r("UserName").ToString
                        mPassword = pPassword
                        ' Decimals and NewDocID are loaded only once the password has matched.
                        mDecimals = Common.GetDecimals()
                        mNewDocID = Common.GetSetupNewDocID()
                        Login = True
                    Else
                        ' Bumps the failure counter, which may lock the account once it passes the
                        ' threshold.
                        AddInvalidLogins(pUserID)
                        MsgBox("Invalid password entered.", MsgBoxStyle.Critical, "Login")
                        Return False
                    End If
                    r = Nothing
                End If
                cn.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Login")
        Finally
            cn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Looks up susers in sysobjects on the already-open connection and runs the setup script only
    ''' when the table is missing.
    ''' </summary>
    Private Sub CheckSecurity(ByVal cn As SqlClient.SqlConnection)
        Dim sSQL As String
        sSQL = "select name from sysobjects where xtype='u' and name='susers'"
        Dim da As New SqlClient.SqlDataAdapter(sSQL, cn)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then
            CreateSecurityTables(cn)
        End If
        dt.Dispose()
        da.Dispose()
    End Sub
    ''' <summary>
    ''' Seeds an admin row when none exists. The DataTable returned by GetData carries the susers
    ''' columns, so NewRow can fill them by name.
    ''' </summary>
    Private Sub CheckAdminUser(ByVal cn As SqlClient.SqlConnection)
        Dim sSQL As String
        sSQL = "select * from susers where userid='admin'"
        Dim dt As New DataTable
        dt = GetData(sSQL)
        Dim nr As DataRow
        Dim ec As New Simple3Des(Setup.EncryptionKey)
        Dim sDESPassword As String
        sDESPassword = ec.EncryptData("admin")
        If dt.Rows.Count = 0 Then
            nr = dt.NewRow
            nr("userid") = "admin"
            nr("username") = "Administrator"
            nr("isadmin") = 1
            nr("password") = sDESPassword
            nr("passwordexpired") = 0
            nr("disabled") = 0
            nr("locked") = 0
            nr("invalidlogins") = 0
            dt.Rows.Add(nr)
            Try
                Dim da As New SqlClient.SqlDataAdapter(sSQL, cn)
                Dim cb As New SqlClient.SqlCommandBuilder(da)
                ' The SqlCommandBuilder derives an INSERT from sSQL, and Update sends the single
                ' added row through it.
                da.Update(dt)
                da.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "User Create Error")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Splits the resource script on "GO", because GO separates batches for tools and is not T-SQL.
    ''' Each piece runs on its own; a failing piece is printed to debug output and the loop
    ''' continues with the next.
    ''' </summary>
    Private Sub CreateSecurityTables(ByVal cn As SqlClient.SqlConnection)
        Dim script As String
        script = My.Resources.Security
        Dim s() As String
        s = Split(script, "GO")
        Dim strCmd As String
        Dim cmd As SqlClient.SqlCommand
        For Each strCmd In s
            cmd = New SqlClient.SqlCommand(strCmd, cn)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
            cmd.Dispose()
        Next
    End Sub
    Function GetUser(ByVal UserID As String) As DataTable
        GetUser = GetData("select * from susers where userid='" + Replace(UserID, "'", "''") + "'")
    End Function
    ''' <summary>
    ''' Starts as True, so an unknown user or any error reports locked. It returns False only when
    ''' the row's locked value (NULL read as 0) is 0.
    ''' </summary>
    Function IsUserLocked(ByVal userid As String) As Boolean
        IsUserLocked = True
        Try
            Dim d1 As DataTable = New DataTable
            Dim sSQL As String = "select isnull(locked,0) as locked from susers where userid='" & Replace(userid, "'", "''") & "'"
            d1 = GetData(sSQL)
            If d1.Rows.Count > 0 Then
                If d1.Rows(0).Item("locked") = 0 Then IsUserLocked = False
            End If
            d1.Dispose()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Same pattern as IsUserLocked: missing rows and errors count as disabled.
    ''' </summary>
    Function IsUserDisabled(ByVal userid As String) As Boolean
        IsUserDisabled = True
        Try
            Dim d1 As DataTable = New DataTable
            Dim sSQL As String = "select isnull(disabled,0) as disabled from susers where userid='" & Replace(userid, "'", "''") & "'"
            d1 = GetData(sSQL)
            If d1.Rows.Count > 0 Then
                If d1.Rows(0).Item("disabled") = 0 Then IsUserDisabled = False
            End If
            d1.Dispose()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the user's name when the decrypted stored password matches, otherwise an empty
    ''' string. Errors are logged without showing a password.
    ''' </summary>
    Function IsUserValid(ByVal userid As String, ByVal password As String) As String
        IsUserValid = ""
        Try
            Dim sSQL As String
            Dim d1 As DataTable = New DataTable
            sSQL = "select * from susers where userid='" & Replace(userid, "'", "''") & "'"
            d1 = GetData(sSQL)
            If d1.Rows.Count > 0 Then
                Dim ec As New Simple3Des(Setup.EncryptionKey)
                If ec.DecryptData(d1.Rows(0).Item("Password")) = password Then IsUserValid = d1.Rows(0).Item("UserName")
            End If
            d1.Dispose()
        Catch ex As Exception
            SaveError(ex.Message, "IsUserValid")
        End Try
    End Function
    ''' <summary>
    ''' Falls back to 90 when passwordsettings has no rows; otherwise uses the first row's
    ''' expirydays.
    ''' </summary>
    Function ExpiryDays() As Integer
        ExpiryDays = 90
        Dim dt As New DataTable
        dt = GetData("select expirydays from passwordsettings")
        If dt.Rows.Count > 0 Then
            ExpiryDays = dt.Rows(0).Item(0)
        End If
    End Function
    ''' <summary>
    ''' Expired when the passwordexpired flag is 1 or the days since lastlogon exceed ExpiryDays.
    ''' For example, 91 days against the default 90 gives True. A NULL lastlogon yields -1 days, so
    ''' it never expires by age.
    ''' </summary>
    Function IsPasswordExpired(ByVal userid As String) As Boolean
        On Error Resume Next
        IsPasswordExpired = False
        Dim d1 As DataTable
        d1 = GetData("select userid from susers where userid='" + Replace(userid, "'", "''") + "' and isnull(passwordexpired,0)=1")
        If d1.Rows.Count > 0 Then
            Return True
        End If
        Dim n As Integer
        ' For an unknown user Rows(0) fails, Resume Next skips the assignment, and n stays 0, so
        ' the result is not expired.
        n = GetData("select isnull(datediff(dd,lastlogon,getdate()),-1) as ndays from susers where userid='" + Replace(userid, "'", "''") + "'").Rows(0).Item(0)
        If n > ExpiryDays() Then
            IsPasswordExpired = True
        End If
    End Function
    Sub UpdateLastLogon(ByVal userid As String)
        On Error Resume Next
        Dim sSQL As String
        ' Clears the failure counter and the expired flag along with stamping the logon time.
        sSQL = "update susers set LastLogon=getdate(),invalidlogins=0,passwordexpired=0 where userid='" + Replace(userid, "'", "''") + "'"
        ExecuteNonQuery(sSQL)
    End Sub
    ''' <summary>
    ''' Increments invalidlogins, then locks the user only when the new count is strictly greater
    ''' than LockoutThreshold.
    ''' </summary>
    Sub AddInvalidLogins(ByVal userid As String)
        On Error Resume Next
        Dim sSQL As String
        sSQL = "update susers set invalidlogins=isnull(invalidlogins,0)+1 where userid='" + Replace(userid, "'", "''") + "'"
        ExecuteNonQuery(sSQL)
        Dim d1 As DataTable
        ' With a threshold of 3, the fourth failure gives i = 4 > 3 and locks the user. If
        ' passwordsettings is empty, t is NULL, i>t is never true, and no lock happens.
        d1 = GetData("select * from (select isnull(invalidlogins,0) as i, t = (select top 1 [LockoutThreshold] from passwordsettings) from susers where userid='" + Replace(userid, "'", "''") + "') a where i>t")
        If d1.Rows.Count > 0 Then
            ExecuteNonQuery("update susers set locked=1 where userid='" + Replace(userid, "'", "''") + "'")
        End If
    End Sub
    ''' <summary>
    ''' Uses Setup.EncryptionKey, the same key that Login and CheckAdminUser use for stored
    ''' passwords.
    ''' </summary>
    Function Encrypt(ByVal strText As String) As String
        Dim ec As New Simple3Des(Setup.EncryptionKey)
        Encrypt = ec.EncryptData(strText)
    End Function
    Function Dycrypt(ByVal strText As String) As String
        Dim ec As New Simple3Des(Setup.EncryptionKey)
        Dycrypt = ec.DecryptData(strText)

    End Function
End Class
