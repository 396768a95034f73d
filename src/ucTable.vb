''' <summary>
''' Lets the user browse database tables and views and optionally edit and save their rows. btnGet
''' lists matching object names from sysobjects into lstTable. Picking a name refills lstCols from
''' information_schema. btnRef builds a select from the checked columns, an optional row limit and a
''' filter, then binds the result through dataSource to grdTable. When chkAllowSave is on, btnSave
''' hands the bound DataTable to MasterData for the table last loaded, and the IsLoading flag makes
''' the selection and save handlers exit while a load is running.
''' </summary>
Public Class ucTable

  ''' <summary>
  ''' Set to True only during btnRef_Click, and cleared at its end.
  ''' </summary>
  Dim IsLoading As Boolean = False
  ' The table whose rows the grid holds; Save writes to it, not to a table picked since.
  Dim LoadedTable As String = ""

  Private Sub ucTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error Resume Next

    With cboGet
      .Items.Add("Table")
      .Items.Add("View")
      .Items.Add("Both")
      .DropDownStyle = ComboBoxStyle.DropDownList
      ' Index 0 is read by btnGet_Click as user tables, 1 as views and 2 as both.
      .SelectedIndex = 0
    End With

    grdTable.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
    grdTable.ReadOnly = True
    grpOptions.Visible = True
    grdTable.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro

  End Sub

  Private Sub lstTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTable.SelectedIndexChanged
    On Error Resume Next
    If IsLoading Then Exit Sub
    ' A filter typed for the previous table is cleared so it is not applied to the new one.
    txtFilter.Text = ""
    FillColumns()
  End Sub

  Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
    CopyDataGridViewToClipboard(grdTable)
  End Sub

  Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
    ExportToExcel(grdTable)
  End Sub

  Private Sub chkAllowSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowSave.CheckedChanged
    With grdTable
      ' Adding, deleting, editing and the Save button all follow this one checkbox, since Load
      ' leaves the grid read-only.
      .AllowUserToAddRows = chkAllowSave.Checked
      .AllowUserToDeleteRows = chkAllowSave.Checked
      .ReadOnly = Not chkAllowSave.Checked
    End With
    btnSave.Enabled = chkAllowSave.Checked
  End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            If IsLoading Then Exit Sub
            If lstTable.SelectedValue Is Nothing Then
                Exit Sub
            End If

            ' The edit in hand goes into the table; Mono's grid adds blank rows on Enter, left out here.
            grdTable.EndEdit()
            dataSource.EndEdit()
            ' Only rows added since the load are checked, and any whose fields are all DBNull are
            ' deleted; deleting an Added row drops it rather than marking it for removal.
            For Each r As DataRow In CType(dataSource.DataSource, DataTable).Select("", "", DataViewRowState.Added)
                If r.ItemArray.All(Function(v) IsDBNull(v)) Then r.Delete()
            Next

            ' LoadedTable is used, not the current list selection.
            Dim md As New MasterData(mSession, LoadedTable)
            md.Save(dataSource.DataSource)
            ' An empty error text means success; otherwise the text is copied to the clipboard and
            ' shown.
            If md.GetLastError <> "" Then
                Clipboard.SetText(md.GetLastError)
                MsgBox(md.GetLastError, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try

    End Sub

  ''' <summary>
  ''' Gives "*" when "ALL Columns" at index 0 is checked or nothing is checked; otherwise it gives
  ''' the checked names bracketed and joined, e.g. Id and Name give "[Id],[Name]".
  ''' </summary>
  Private Function GetCheckedCols() As String

    Dim s As String = ""

    For Each i As Integer In lstCols.CheckedIndices
      If i = 0 Then
        s = "*"
        Exit For
      End If
      If i > 0 Then
        s += IIf(s = "", "", ",") & "[" & lstCols.Items(i).ToString & "]"
      End If
    Next

    If s = "" Then s = "*"

    Return s

  End Function

  Private Sub FillColumns()
    lstCols.Items.Clear()
    ' This pseudo-item sits at index 0, which GetCheckedCols maps to "*".
    lstCols.Items.Add("ALL Columns", True)
    Dim t As New DataTable
    ' Single quotes in the name are doubled so it stays inside the SQL literal.
    t = mSession.GetData("select column_name from information_schema.columns where table_name='" & Replace(CStr(lstTable.SelectedValue), "'", "''") & "'")
    For Each row As DataRow In t.Rows
      lstCols.Items.Add(row("column_name").ToString, False)
    Next

  End Sub

    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click

        On Error Resume Next
        If IsLoading Then Exit Sub
        grdTable.DataSource = Nothing
        If lstTable.SelectedValue Is Nothing Then
            Exit Sub
        End If
        ' A value whose text is the DataRowView type name is not a table name, so nothing is
        ' loaded.
        If lstTable.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub
        IsLoading = True

        Dim rws As String = ""
        ' With txtRows set to 100 and table Orders, the query becomes "select top 100 * from
        ' [Orders]".
        If rb100.Checked Then
            rws = "top " & txtRows.Text
        End If

        Dim qry As String = "select " & rws & " " & GetCheckedCols() & " from [" & lstTable.SelectedValue & "]"
        ' The filter text is appended as written, as the whole where clause.
        If txtFilter.Text <> "" Then qry = qry & " where " & txtFilter.Text

        dataSource.DataSource = mSession.GetData(qry)
        ' Recorded here so btnSave writes to this table even after another one is picked.
        LoadedTable = lstTable.SelectedValue
        grdTable.DataSource = dataSource

        grdTable.AutoResizeColumns()
        IsLoading = False

    End Sub

    Private Sub btnGet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGet.Click
        Dim qry As String
        qry = "select name from sysobjects"
        Select Case cboGet.SelectedIndex
            Case 0
                qry += " where xtype='u'"
            Case 1
                qry += " where xtype='v'"
            Case 2
                qry += " where xtype in ('u','v')"
        End Select
        If txtTable.Text.Trim <> String.Empty Then
            ' The name match is a contains-search, added after the type clause with "and".
            qry += " and name like '%" & Replace(txtTable.Text.Trim, "'", "''") & "%' "
        End If

        qry += " order by 1"
        With lstTable
            .DataSource = mSession.GetData(qry)
            .DisplayMember = "name"
            .ValueMember = "name"
        End With
        ' Called directly so lstCols is rebuilt for the new list's selection.
        lstTable_SelectedIndexChanged(sender, e)
    End Sub


    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' The button text holds the toggle state: "ALL" checks every item, then flips the text to
        ' "D-ALL", so the next click unchecks all.
        For i = 0 To lstCols.Items.Count - 1
            lstCols.SetItemChecked(i, btnSelect.Text = "ALL")
        Next

        If btnSelect.Text = "ALL" Then
            btnSelect.Text = "D-ALL"
        Else
            btnSelect.Text = "ALL"
        End If
    End Sub
End Class
