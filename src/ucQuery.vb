' A query panel that sends the SQL typed in txtSQL to mSession and shows returned rows in
' grdResult, runs statements that return no rows, saves and loads .sql files, and exports the grid
' through ExportToExcel. Tab 0 is selected after a query returns rows, and tab 1 after a file is
' saved or read. Errors are written to txtMsg without changing the selected tab.
Imports System.IO

Public Class ucQuery

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Try
            ' If GetData throws, the grid keeps its previous rows and only txtMsg changes.
            grdResult.DataSource = mSession.GetData(txtSQL.Text)
            TabControl1.SelectedIndex = 0
        Catch ex As Exception
            txtMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub btnResize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResize.Click
        grdResult.AutoResizeColumns()
    End Sub

    Private Sub btnExecNonQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecNonQuery.Click
        Try
            ' The grid is cleared before the statement runs, so old rows disappear even if the
            ' statement then fails.
            grdResult.DataSource = Nothing
            mSession.ExecuteNonQuery(txtSQL.Text)
        Catch ex As Exception
            txtMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim objWrt As StreamWriter
        ' With empty query text, no dialog opens and nothing is written.
        If txtSQL.Text = "" Then Exit Sub
        With SaveFileDialog1
            .InitialDirectory = ApplicationPath()
            .Filter = "SQL Queries|*.sql"
            .FilterIndex = 0
            If .ShowDialog() = DialogResult.OK Then
                ' Opening a StreamWriter on an existing path overwrites that file.
                objWrt = New StreamWriter(.FileName)
                objWrt.Write(txtSQL.Text)
                objWrt.Close()
                txtMsg.Text = "File saved."
                TabControl1.SelectedIndex = 1
            End If
        End With
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim objReader As StreamReader
        With OpenFileDialog1
            .InitialDirectory = ApplicationPath()
            .Filter = "SQL Queries|*.sql"
            .FilterIndex = 0
            If .ShowDialog() = DialogResult.OK Then
                objReader = New StreamReader(.FileName)
                ' The file's contents replace the whole query text; nothing is appended.
                txtSQL.Text = objReader.ReadToEnd()
                objReader.Close()
                txtMsg.Text = "File successfully read."
                TabControl1.SelectedIndex = 1
            End If
        End With
    End Sub

    Private Sub ucQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Copying cells from the grid puts the column headers on the clipboard as well.
        grdResult.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        grdResult.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportToExcel(grdResult)
    End Sub

    Private Sub btnDBs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBs.Click
        ' These buttons only fill the query text; the user still runs it with Execute.
        txtSQL.Text = "select name from master..sysdatabases"
    End Sub

    Private Sub btnSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchema.Click
        txtSQL.Text = "select * from information_schema.tables"
    End Sub

    Private Sub btnCols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCols.Click
        txtSQL.Text = "select * from information_schema.columns"
    End Sub


End Class
