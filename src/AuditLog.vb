' Keeps a column-by-column audit trail of pending DataTable changes. The constructor opens the
' connection and loads an empty copy of AuditLog whose schema new entries follow. Save is given a
' table and its changes before they are accepted, asks sp_IsTableAudited for that table's key
' columns, and calls AddLog for each logged column of each added, modified or deleted row. AddLog
' writes each entry to the database immediately. BeginTransaction needs the connection opened in
' New, and Commit or Rollback ends the transaction and closes that connection.
Imports System.Data.SqlClient
''' <summary>
''' Writes one AuditLog row per changed column of a DataTable, over a single connection opened when
''' the object is created and closed by Commit or Rollback.
''' </summary>
Public Class AuditLog
    Dim ds As New DataSet
    Dim cn As SqlConnection
    Dim adp As SqlDataAdapter
    Dim _lasterror As String = ""
    Dim dtAL As New DataTable
    Dim mUser As New User
    Dim tran As SqlTransaction

    Public Sub New(ByVal xUser As User)
        ' On Error Resume Next lets a failed step, such as the open, be skipped while the
        ' remaining steps still run.
        On Error Resume Next
        cn = New SqlConnection(xUser.ConnectionString)
        cn.Open()
        mUser = xUser
        ' TOP 0 returns no rows but still gives the adapter AuditLog's columns, so dtAL starts
        ' empty with the right schema.
        adp = New SqlDataAdapter("SELECT TOP 0 * FROM AuditLog", cn)
        ' The builder stays attached to the adapter and generates the INSERT command that
        ' adp.Update uses in AddLog.
        Dim cb As New SqlCommandBuilder(adp)
        adp.Fill(ds, "AuditLog")
        dtAL = ds.Tables("AuditLog")
    End Sub

    Public Sub BeginTransaction()
        On Error Resume Next
        tran = cn.BeginTransaction
        adp.SelectCommand.Transaction = tran
    End Sub

    Public Sub Commit()
        On Error Resume Next
        tran.Commit()
        cn.Close()
    End Sub

    Public Sub Rollback()
        On Error Resume Next
        tran.Rollback()
        cn.Close()
    End Sub

    Public Sub Save(ByVal TableName As String, ByVal dt As DataTable)
        On Error Resume Next
        ' The comparison ignores case, so a table named AuditLogTables is never audited.
        If TableName.ToLower = "auditlogtables" Then Exit Sub
        Dim dtT As New DataTable
        ' Single quotes are doubled so the name stays one SQL string literal. A table counts as
        ' audited only if the procedure returns rows, one per key column in column_name.
        dtT = mUser.GetData("sp_IsTableAudited '" & Replace(TableName, "'", "''") & "'")
        If dtT.Rows.Count = 0 Then Exit Sub
        Dim pk As String = ""
        Dim EntryUser As Boolean = dtT.Rows(0).Item("EntryUserCol")
        Dim EntryDate As Boolean = dtT.Rows(0).Item("EntryDateCol")
        With dt
            For x = 0 To .Rows.Count - 1
                pk = ""
                ' Builds the key text shown in each log entry, for example "OrderID=5,LineNo=2".
                If .Rows(x).RowState = DataRowState.Added Or .Rows(x).RowState = DataRowState.Modified Or .Rows(x).RowState = DataRowState.Deleted Then
                    For Each dr As DataRow In dtT.Rows
                        If .Rows(x).RowState = DataRowState.Added Then
                            pk &= IIf(pk = "", "", ",") & dr.Item("column_name") & "=" & .Rows(x).Item(dr.Item("column_name")).ToString
                        Else
                            ' Modified and deleted rows use the Original version, so the key names
                            ' the stored row even if a key value was edited. A deleted row has no
                            ' Current version to read.
                            pk &= IIf(pk = "", "", ",") & dr.Item("column_name") & "=" & .Rows(x).Item(dr.Item("column_name"), DataRowVersion.Original).ToString
                        End If
                    Next
                End If
                If .Rows(x).RowState = DataRowState.Modified Then
                    For y = 0 To .Columns.Count - 1
                        With .Rows(x)
                            ' Values are compared as strings, so a DBNull changed to an empty
                            ' string reads as unchanged and is not logged.
                            If .Item(y, DataRowVersion.Original).ToString <> .Item(y, DataRowVersion.Current).ToString Then
                                Select Case dt.Columns(y).ColumnName.ToLower
                                    ' Continue For moves on to the next column, leaving these
                                    ' record-keeping columns out of the log.
                                    Case "createdby", "createdon", "verifiedby", "verifiedon"
                                        Continue For
                                End Select
                                AddLog(TableName, pk, "U", dt.Columns(y).ColumnName, .Item(y, DataRowVersion.Original).ToString, .Item(y, DataRowVersion.Current).ToString)
                            End If
                        End With
                    Next
                ElseIf .Rows(x).RowState = DataRowState.Added Then
                    For y = 0 To .Columns.Count - 1
                        With .Rows(x)
                            Select Case dt.Columns(y).ColumnName.ToLower
                                Case "createdby", "createdon", "verifiedby", "verifiedon"
                                    Continue For
                            End Select
                            ' Inserts log only non-blank values, with OldValue left empty.
                            If .Item(y, DataRowVersion.Current).ToString.Trim <> "" Then AddLog(TableName, pk, "I", dt.Columns(y).ColumnName.ToString, "", .Item(y, DataRowVersion.Current).ToString)
                        End With
                    Next
                ElseIf .Rows(x).RowState = DataRowState.Deleted Then
                    For y = 0 To .Columns.Count - 1
                        With .Rows(x)
                            Select Case dt.Columns(y).ColumnName.ToLower
                                Case "createdby", "createdon", "verifiedby", "verifiedon"
                                    Continue For
                            End Select
                            ' Deletes log the non-blank Original values, with NewValue left empty.
                            If .Item(y, DataRowVersion.Original).ToString.Trim <> "" Then AddLog(TableName, pk, "D", dt.Columns(y).ColumnName, .Item(y, DataRowVersion.Original).ToString, "")
                        End With
                    Next
                End If
            Next
        End With
    End Sub

    Private Sub AddLog(ByVal TableName As String, ByVal PK As String, ByVal LogType As String, ByVal ColumnName As String, ByVal OldValue As String, ByVal NewValue As String)
        Try
            Dim dr As DataRow = dtAL.NewRow
            dr("TableName") = TableName
            dr("PK") = PK
            dr("LogType") = LogType
            dr("ColumnName") = ColumnName
            dr("OldValue") = OldValue
            dr("NewValue") = NewValue
            dr("LogTime") = mUser.CurrentDateTime()
            dr("LogUser") = mUser.UserID
            dr("LogComputer") = My.Computer.Name
            dr("LogADUser") = My.User.Name
            dtAL.Rows.Add(dr)
            ' Each entry is sent as soon as it is added. Update marks the rows it saves as
            ' Unchanged, so earlier entries are not inserted again.
            adp.Update(dtAL)
        Catch ex As Exception
            ' The message is kept until a later failure replaces it. A later success does not
            ' clear it.
            _lasterror = ex.Message
        End Try
    End Sub

    Public Function GetLastError() As String
        Return _lasterror
    End Function
End Class
