Imports System.Data.SqlClient
Public Class LA
#Region "Members"

    ''' <summary>
    ''' Connection string for every method in this class. Each method opens and disposes its own
    ''' connection from it, and the connection timeout is 60 seconds.
    ''' </summary>
    Const mCS As String = "Server=tcp:license-db.example,1433;Initial Catalog=LicenseDb;Persist Security Info=False;User ID=<user>;Password=<password>;MultipleActiveResultSets=False;" &
        "Encrypt=True;TrustServerCertificate=False;Connection Timeout=60;"
#End Region

#Region "Methods"

    ''' <summary>
    ''' Inserts one row into LicenseRequets. The app name is a fixed literal and the request time is
    ''' the database server's getdate(). All five arguments are passed as parameters, so quotes in
    ''' them need no escaping. Errors are shown in a message box rather than thrown, so a caller
    ''' cannot tell a failed insert from a successful one.
    ''' </summary>
    Public Shared Sub SendRequest(ClientName As String, IPAddress As String, SerialNumber As String, ComputerName As String, ServerName As String)
        Dim SQL As String = "insert into LicenseRequets (AppName,ClientName,IPAddress,SerialNumber,RequestTime,ComputerName,ServerName)
            VALUES ('NorvaRix',@ClientName,@IPAddress,@SerialNumber,getdate(), @ComputerName, @ServerName)"
        Try
            Using cn As SqlConnection = New SqlConnection(mCS)

                Using cmd As SqlCommand = New SqlCommand("NewCmd", cn)

                    cmd.CommandType = CommandType.Text

                    cmd.CommandText = SQL

                    cmd.Parameters.Add(New SqlParameter("@ClientName", ClientName))
                    cmd.Parameters.Add(New SqlParameter("@IPAddress", IPAddress))
                    cmd.Parameters.Add(New SqlParameter("@SerialNumber", SerialNumber))
                    cmd.Parameters.Add(New SqlParameter("@ComputerName", ComputerName))
                    cmd.Parameters.Add(New SqlParameter("@ServerName", ServerName))
                    cmd.CommandTimeout = 60
                    cn.Open()
                    ' CheckTables uses its own connections and must run before the insert so that
                    ' the target table exists. If table creation fails, its message box appears
                    ' and the insert is still attempted.
                    CheckTables()
                    cmd.ExecuteNonQuery()

                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    ' LogActivation
    Public Shared Sub LogActivation(ClientName As String, IPAddress As String, SerialNumber As String, ComputerName As String, ServerName As String)
        ' Follows the same flow as SendRequest but writes to the activations table. CheckTables
        ' creates only LicenseRequets and ValidSerials, so activations must already exist for this
        ' insert to succeed.
        Dim SQL As String = "insert into activations (AppName,ClientName,IPAddress,SerialNumber,RequestTime,ComputerName,ServerName)
            VALUES ('NorvaRix',@ClientName,@IPAddress,@SerialNumber,getdate(), @ComputerName, @ServerName)"
        Try
            Using cn As SqlConnection = New SqlConnection(mCS)

                Using cmd As SqlCommand = New SqlCommand("NewCmd", cn)

                    cmd.CommandType = CommandType.Text

                    cmd.CommandText = SQL

                    cmd.Parameters.Add(New SqlParameter("@ClientName", ClientName))
                    cmd.Parameters.Add(New SqlParameter("@IPAddress", IPAddress))
                    cmd.Parameters.Add(New SqlParameter("@SerialNumber", SerialNumber))
                    cmd.Parameters.Add(New SqlParameter("@ComputerName", ComputerName))
                    cmd.Parameters.Add(New SqlParameter("@ServerName", ServerName))
                    cmd.CommandTimeout = 60
                    cn.Open()
                    CheckTables()
                    cmd.ExecuteNonQuery()

                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Runs SQL text exactly as given, with no parameters, on a fresh connection. CheckTables uses
    ''' it for its table creation. Failures are only reported through a message box and never
    ''' thrown.
    ''' </summary>
    Public Shared Sub ExecuteNonQuery(sql As String)
        Try
            Using cn As SqlConnection = New SqlConnection(mCS)

                Using cmd As SqlCommand = New SqlCommand("NewCmd", cn)

                    cmd.CommandType = CommandType.Text

                    cmd.CommandText = sql

                    cmd.CommandTimeout = 60
                    cn.Open()
                    cmd.ExecuteNonQuery()

                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when at least one ValidSerials row matches the serial; a serial stored twice
    ''' still gives True. A Nothing serial is sent as an empty string. On any error the message box
    ''' shows and the result stays False, so a database failure looks like an unknown serial. Fill
    ''' opens and closes the connection itself.
    ''' </summary>
    Public Shared Function FindSerial(SERIALNUMBER As String) As Boolean
        Dim retval As Boolean = False
        Dim dt As New DataTable
        Dim sql As String = "select * from ValidSerials where SERIALNUMBER=@SERIALNUMBER"
        Try
            Dim cn As New SqlConnection(mCS)
            Dim da As New SqlDataAdapter(sql, cn)
            da.SelectCommand.Parameters.AddWithValue("@SERIALNUMBER", If(SERIALNUMBER, ""))
            da.Fill(dt)
            If dt.Rows.Count > 0 Then retval = True
            da.Dispose()
            cn.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
        Return retval
    End Function
    ''' <summary>
    ''' Creates each table only when sysobjects lists no user table by that name, so repeated calls
    ''' leave existing tables and rows untouched. The LicenseRequets columns must match the column
    ''' list in SendRequest's insert.
    ''' </summary>
    Private Shared Sub CheckTables()
        Dim sql As String = "if not exists(select name from sysobjects where xtype='u' and name='LicenseRequets')
            CREATE TABLE [LicenseRequets](
	            [AppName] [varchar](50) NULL,
	            [ClientName] [varchar](50) NULL,
	            [IPAddress] [varchar](50) NULL,
	            [SerialNumber] [varchar](50) NULL,
	            [RequestTime] [datetime] NULL,
	            [ComputerName] [varchar](50) NULL,
	            [ServerName] [varchar](50) NULL
            ) ON [PRIMARY]"
        Dim sql2 As String = "if not exists(select name from sysobjects where xtype='u' and name='ValidSerials')
            CREATE TABLE [ValidSerials](
	            [SERIALNUMBER] [varchar](50) NULL
            ) ON [PRIMARY]"

        ExecuteNonQuery(sql)
        ExecuteNonQuery(sql2)

    End Sub

#End Region

End Class
