' Shows every row of the table named at construction in an editable grid, with the grid and
' navigator bound through one BindingSource. Save passes the bound DataTable to MasterData and
' then stores each column's width. Reset reloads the table from the database. Find searches cells
' case-insensitively and remembers where the last match was, so repeated clicks step through the
' matches.
Option Explicit On
Public Class frmData
    Dim tblName As String = ""
    Dim bs As New BindingSource
    ''' <summary>
    ''' Marks the next cell Find examines. Both values go back to 0 after a search that finds
    ''' nothing, so the next click starts again from the top.
    ''' </summary>
    Private findRow As Integer = 0
    Private findCol As Integer = 0
    Public Sub New(TableName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tblName = TableName
    End Sub

    Private Sub frmData_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As New DataTable

        dt = mSession.GetData("select * from " & tblName)

        bs.DataSource = dt
        bnData.BindingSource = bs
        grdData.DataSource = bs
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim data As New MasterData(mSession, tblName)

        Try
            ' Moving focus off the grid first lets an open cell edit commit to the bound row
            ' before it is saved; EndEdit commits a row still being added (Mono's grid does not).
            txtFind.Focus()
            bs.EndEdit()
            ' A nonzero result from Save means failure, and the Catch below shows the GetLastError
            ' text.
            If data.Save(bs.DataSource) <> 0 Then Throw New Exception(data.GetLastError)
            sBar.Text = "Data has been saved successfully."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try

        ' Widths are saved even when the data save failed, and any errors here are ignored.
        Try
            For Each col As DataGridViewColumn In grdData.Columns
                SaveColWidth(col.Name, col.Width)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Loading a new table replaces the bound DataSource, which drops unsaved edits.
        frmData_Load(Nothing, Nothing)
    End Sub

    Private Sub btnResize_Click(sender As Object, e As EventArgs) Handles btnResize.Click
        grdData.AutoResizeColumns()
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim fnd As Boolean = False

        For i = findRow To grdData.RowCount - 1
            For j = findCol To grdData.ColumnCount - 1
                If IsNothing(grdData.Rows(i).Cells(j).Value) = False Then
                    If grdData.Rows(i).Cells(j).Value.ToString.ToLower.Contains(txtFind.Text.ToLower) Then
                        grdData.CurrentCell = grdData.Rows(i).Cells(j)
                        findRow = i
                        ' The next click resumes at j + 1. If j was the last column, that row's
                        ' inner loop runs zero times.
                        findCol = j + 1
                        fnd = True
                        Exit For
                    End If
                End If
                ' The inner loop's start was fixed when the loop was entered, so this reset only
                ' makes later rows begin at column 0.
                findCol = 0
            Next
            If fnd = True Then Exit For
            findCol = 0
        Next
        If fnd = False Then
            findRow = 0
            findCol = 0
        End If
    End Sub

End Class
