' Lets the user edit two SQL Server connections, the POS one in the first group of fields and the
' back-office one in the second (suffix 1). Load fills both groups from the stored connection
' strings. Focusing either database box lists the server's databases. Save opens the POS
' connection as a test, passes both strings through mSession.Encrypt to MyXml.SaveConnections and
' ends the application. Create DB makes the chosen POS database if it is missing and then runs
' ExecuteScriptComplete against it.
Imports System.Data.SqlClient

Public Class frmSetup
    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure while reading or parsing the stored strings skips that step and leaves the
        ' fields as they are.
        On Error Resume Next
        Dim sConnStrDisp As New SqlConnectionStringBuilder
        Dim sConnStrDispSS As New SqlConnectionStringBuilder
        sConnStrDisp.ConnectionString = GetConnectionString()
        sConnStrDispSS.ConnectionString = GetDorroLorConnectionString()
        With sConnStrDisp
            ' Fields are filled only when a stored string exists, so a first run shows empty
            ' boxes.
            If sConnStrDisp.ConnectionString <> "" Then
                txtServer.Text = .DataSource
                txtUser.Text = .UserID
                txtPswd.Text = .Password
                cboDatabase.Text = .InitialCatalog
            End If
        End With

        If sConnStrDispSS.ConnectionString <> "" Then
            txtServer1.Text = sConnStrDispSS.DataSource
            txtUser1.Text = sConnStrDispSS.UserID
            txtPswd1.Text = sConnStrDispSS.Password
            cboDatabase1.Text = sConnStrDispSS.InitialCatalog
        End If

        gb2.Text = "SQL Server Database - " & BackOffice()

    End Sub

    Private Sub CreateDatabase(ByVal db As String)
        Try
            ' CREATE DATABASE cannot take a parameter as its name, so the name is wrapped by
            ' quotename and run as dynamic SQL. For example, Sales becomes create database
            ' [Sales]. The exists check makes a repeat call do nothing.
            Dim cmdtext As String = "if not exists(select name from sysdatabases where name=@db) begin declare @sql nvarchar(max) = N'create database ' + quotename(@db); exec(@sql) end"
            Dim connstr As String = "Data Source=" & txtServer.Text & ";Initial Catalog=master;Persist Security Info=True;User ID=" & txtUser.Text & ";Password=" & txtPswd.Text

            Using conn As New SqlConnection(connstr)
                Using cmd As New SqlCommand("NewCmd", conn)
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = cmdtext
                    cmd.Parameters.AddWithValue("@db", db)
                    cmd.CommandTimeout = 30
                    conn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub cboDatabase_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatabase.GotFocus
        ' The list is loaded once. After binding, Items is no longer empty. A failed query leaves
        ' it empty, so the next focus tries again.
        If cboDatabase.Items.Count = 0 Then
            ' Binding a DataSource selects the first row and replaces the typed text, so the typed
            ' name is kept here and put back afterwards.
            Dim selDb As String = cboDatabase.Text
            Dim cmdtext As String = "select name from master..sysdatabases order by 1"

            Dim dt As New DataTable
            Try
                Dim connstr As String = "Data Source=" & txtServer.Text & ";Initial Catalog=master;Persist Security Info=True;User ID=" & txtUser.Text & ";Password=" & txtPswd.Text
                Dim cn As New SqlConnection(connstr)
                Dim da As New SqlDataAdapter(cmdtext, cn)

                ' Fill opens and closes the connection itself, so no Open call is needed.
                da.Fill(dt)
                da.Dispose()
                cn.Dispose()

                With cboDatabase
                    .DataSource = dt
                    .DisplayMember = "name"
                    .ValueMember = "name"
                End With

                If selDb <> "" Then
                    cboDatabase.Text = selDb
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Function GetSysConnectionString() As String
        On Error Resume Next
        Dim db As String = "master"

        ' A blank or whitespace-only box falls back to master. Typing Sales gives Initial
        ' Catalog=Sales.
        If cboDatabase.Text.Trim <> "" Then
            db = cboDatabase.Text
        End If


        Return "Data Source=" & txtServer.Text & ";Initial Catalog=" & db & ";Persist Security Info=True;User ID=" & txtUser.Text & ";Password=" & txtPswd.Text
    End Function

    Private Function GetSysConnectionStringSS() As String
        On Error Resume Next
        Dim db As String = "master"

        ' Same fallback as the POS string, but built from the back-office fields.
        If cboDatabase1.Text.Trim <> "" Then
            db = cboDatabase1.Text
        End If


        Return "Data Source=" & txtServer1.Text & ";Initial Catalog=" & db & ";Persist Security Info=True;User ID=" & txtUser1.Text & ";Password=" & txtPswd1.Text
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim conn As New SqlConnection
            ' Opening and closing here only tests the POS settings. On failure, the Catch shows
            ' the message and nothing is saved. The back-office string is not tested.
            conn.ConnectionString = GetSysConnectionString()
            conn.Open()
            conn.Close()

            Dim xmlConn As New POS_Connections
            xmlConn.POS_Connection = mSession.Encrypt(GetSysConnectionString)
            xmlConn.BackOffice_Connection = mSession.Encrypt(GetSysConnectionStringSS)


            Dim x As New MyXml
            x.SaveConnections(xmlConn)

            End

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save")
        End Try
    End Sub

    Private Sub btnCreateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDB.Click
        If MsgBox("This will create tables/views/objects into Database. Are you sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Create Objects") = MsgBoxResult.No Then Exit Sub

        ' The database is created first so that the connection string built next, which names it
        ' as Initial Catalog, can open. An empty box makes the script run on master.
        CreateDatabase(cboDatabase.Text)
        ExecuteScriptComplete(GetSysConnectionString)
    End Sub

    Private Sub cboDatabase1_GotFocus(sender As Object, e As EventArgs) Handles cboDatabase1.GotFocus
        ' Mirrors cboDatabase_GotFocus, using the back-office server and credentials.
        If cboDatabase1.Items.Count = 0 Then
            Dim selDb As String = cboDatabase1.Text
            Dim cmdtext As String = "select name from master..sysdatabases order by 1"

            Dim dt As New DataTable
            Try
                Dim connstr As String = "Data Source=" & txtServer1.Text & ";Initial Catalog=master;Persist Security Info=True;User ID=" & txtUser1.Text & ";Password=" & txtPswd1.Text
                Dim cn As New SqlConnection(connstr)
                Dim da As New SqlDataAdapter(cmdtext, cn)

                da.Fill(dt)
                da.Dispose()
                cn.Dispose()

                With cboDatabase1
                    .DataSource = dt
                    .DisplayMember = "name"
                    .ValueMember = "name"
                End With

                If selDb <> "" Then
                    cboDatabase1.Text = selDb
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
