Imports System.Data.SqlClient

' Test helpers: a fresh database on the SQL Server stand-in, made and entered through the
' program's own code (frmSetup's Create Database/Tables path, connections.xml, login), and a
' watcher that answers message boxes and keeps their texts.
Public Module TestDb
    Public ReadOnly Property Port As String
        Get
            Return If(Environment.GetEnvironmentVariable("SQL_PORT"), "1433")
        End Get
    End Property

    Public Function ConnectionString(database As String) As String
        Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & database & ";Persist Security Info=True;User ID=sa;Password=sa"
    End Function

    ''' <summary>A new working folder and database with the whole schema, logged in as admin/admin.</summary>
    Public Function Open(Optional prefix As String = "t") As String
        Dim name = prefix & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "norvarix-" & name)
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Using cn As New SqlConnection(ConnectionString("master")), cmd As New SqlCommand("create database " & name, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        NorvaRix.Common.ExecuteScriptComplete(ConnectionString(name))
        Dim conn As New NorvaRix.POS_Connections
        conn.POS_Connection = NorvaRix.mSession.Encrypt(ConnectionString(name))
        conn.BackOffice_Connection = ""
        Call New NorvaRix.MyXml().SaveConnections(conn)
        NorvaRix.mSession = New NorvaRix.User
        Assert.IsTrue(NorvaRix.mSession.Login("admin", "admin"), "admin login")
        NorvaRix.mSecurity = New NorvaRix.Security(NorvaRix.mSession)
        Return name
    End Function
End Module

''' <summary>Answers every message box shown while it lives, keeping their texts.</summary>
Public Class MsgBoxes
    Implements IDisposable
    Public ReadOnly Texts As New List(Of String)
    Public Reply As DialogResult
    Private WithEvents Watch As New Timer With {.Interval = 100}

    Public Sub New(Optional reply As DialogResult = DialogResult.Yes)
        Me.Reply = reply
        Watch.Start()
    End Sub

    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Reply
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Stop()
        Watch.Dispose()
    End Sub
End Class
