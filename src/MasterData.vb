Imports System.Data.SqlClient
Public Class MasterData
#Region "Members"
    Private cn As SqlConnection
    Private adp As SqlDataAdapter
    Private mLastError As String = ""
    Private strSQL As String = ""
    Private mUser As New User
    Private mLog As AuditLog
    Private mTableName As String = ""
    Private trans As SqlTransaction
#End Region

#Region "Methods"
    ''' <summary>
    ''' Binds the object to one table. strSQL becomes a select of all its columns, and both Find and
    ''' Save build on it, so the table name enters SQL text exactly as given.
    ''' </summary>
    Public Sub New(ByVal xUser As User, TableName As String)
        mTableName = TableName
        strSQL = "Select * from " & mTableName
        mUser = xUser
    End Sub
    Public Function GetData() As DataTable
        Return mUser.GetData(strSQL)
    End Function
    Public Function Find(Filter As String) As DataTable
        Dim dt As New DataTable
        Try
            dt = mUser.GetData(strSQL & " where " & Filter)
        Catch ex As Exception
            mLastError = ex.Message
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns 0 on success or 1 on failure, keeping the message for GetLastError. The audit log
    ''' transaction is begun and written before the data transaction and committed after it. A
    ''' failure in adp.Update therefore rolls back both.
    ''' </summary>
    Public Function Save(dt As DataTable) As Integer
        Dim retval As Integer = 0
        trans = Nothing
        Try
            cn = New SqlConnection(mUser.ConnectionString)
            cn.Open()
            adp = New SqlDataAdapter(strSQL, cn)
            ' The command builder derives the insert, update and delete commands that adp.Update
            ' needs from the select in strSQL.
            Dim cb As New SqlCommandBuilder(adp)
            mLog = New AuditLog(mUser)
            mLog.BeginTransaction()
            mLog.Save(mTableName, dt)
            trans = cn.BeginTransaction()
            adp.SelectCommand.Transaction = trans
            adp.Update(dt)
            trans.Commit()
            mLog.Commit()
            adp.SelectCommand.Transaction = Nothing
        Catch ex As Exception
            If trans IsNot Nothing Then trans.Rollback()
            If mLog IsNot Nothing Then mLog.Rollback()
            mLastError = ex.Message
            retval = 1
        End Try
        cn.Close()
        Return retval
    End Function
    Public Function GetLastError() As String
        Return mLastError
    End Function
#End Region
End Class
