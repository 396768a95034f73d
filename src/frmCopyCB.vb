''' <summary>
''' Lets the user pick a database table, paste clipboard rows into a grid built from that table's
''' columns, and then insert or update each row in the table. Loading fills the table list. Choosing
''' a table rebuilds the grid's columns. Check pastes clipboard data and enables Save. Save matches
''' each row on the first column. Data shows the existing rows so they can be copied out.
''' </summary>
Public Class frmCopyCB

    Private Sub frmCopyCB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dtx As New DataTable
        dtx = mSession.GetData("select table_name From information_schema.tables order By table_name")
        For Each dx As DataRow In dtx.Rows
            cboTable.Items.Add(dx("table_name").ToString)
        Next
        ' Setting the index raises SelectedIndexChanged, so the grid gets the first table's
        ' columns on load.
        cboTable.SelectedIndex = 0
    End Sub

    Private Sub btnCheck_Click(sender As Object, e As EventArgs) Handles btnCheck.Click
        On Error Resume Next
        ' Starts from an empty grid with the right columns, so the paste begins at the first cell.
        cboTable_SelectedIndexChanged(Nothing, Nothing)
        grdDet.Rows.Add()
        grdDet.CurrentCell = grdDet.Rows(0).Cells(0)
        Common.PasteData(grdDet)
        btnSave.Enabled = (grdDet.Rows.Count > 0)
    End Sub

    Private Sub cboTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTable.SelectedIndexChanged
        On Error Resume Next
        Dim dt As New DataTable
        dt = mSession.GetData("select * from " & cboTable.Text)
        grdDet.DataSource = dt
        ' Unbinding lets the rows and columns be cleared and rebuilt by hand, which a bound grid
        ' won't allow.
        grdDet.DataSource = Nothing
        grdDet.Rows.Clear()
        grdDet.Columns.Clear()
        For Each dc As DataColumn In dt.Columns
            With grdDet
                .Columns.Add(dc.ColumnName, dc.ColumnName)
            End With
        Next
        btnSave.Enabled = False
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim md As New MasterData(mSession, cboTable.Text)
            pBar.Value = 0
            pBar.Maximum = grdDet.Rows.Count
            pBar.Visible = True
            For Each dr As DataGridViewRow In grdDet.Rows
                Dim ddx As New DataTable
                ' The first grid column is used as the key, and doubled quotes keep a value like
                ' O'Neil inside the SQL literal.
                ddx = md.Find(grdDet.Columns(0).Name & "='" & dr.Cells(0).Value.ToString.Trim.Replace("'", "''") & "'")
                Dim drx As DataRow = Nothing
                ' With no match, a new row keyed on the trimmed first cell is added; otherwise the
                ' found row is overwritten.
                If ddx.Rows.Count = 0 Then
                    drx = ddx.NewRow
                    drx(grdDet.Columns(0).Name) = dr.Cells(0).Value.ToString.Trim
                    ddx.Rows.Add(drx)
                Else
                    drx = ddx.Rows(0)
                End If
                For Each dc As DataGridViewColumn In grdDet.Columns
                    drx(dc.Name) = dr.Cells(dc.Name).Value
                Next
                md.Save(ddx)
                pBar.Value += 1
            Next
            pBar.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try
    End Sub

    Private Sub btnData_Click(sender As Object, e As EventArgs) Handles btnData.Click
        On Error Resume Next
        grdDet.Columns.Clear()
        grdDet.DataSource = mSession.GetData("select * from " & cboTable.Text)
        grdDet.AutoResizeColumns()
        ' Copying with header text lets the shown data be pasted elsewhere with column names.
        grdDet.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithAutoHeaderText
    End Sub

End Class
