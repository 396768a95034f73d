' A search dialog that loads rows from the query held by mFinder into a grid, narrows them with up
' to three chained filters, and passes chosen column values back through mFinder. On load,
' FillCols reads the query's schema to fill the column pickers and collect the text columns,
' LoadDefaults restores the saved picker positions, GetFinderData runs the query, and FindValue
' moves to the row that matches the previous return value. Every refresh goes through
' GetFilterSQL, which rebuilds FilterParams while it writes the WHERE clause, so the SQL text and
' its parameters always come from the same pass. Select, double-click or Enter copy the current
' row's return fields into mFinder and close the form.
Imports System.Data.SqlClient
Public Class frmFinder

    ''' <summary>
    ''' Supplies the SQL, connection, caption and return-field settings, and must be set before the
    ''' form loads, because Load reads it straight away.
    ''' </summary>
    Friend mFinder As iFinder
    ''' <summary>
    ''' Names of the string-typed columns in the query's schema; a keyword filter searches each of
    ''' them, joined with OR.
    ''' </summary>
    Dim TextCols As New List(Of String)
    Dim FilterParams As New List(Of SqlParameter)

    Private Sub frmFinder_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        txtFilter.Focus()
    End Sub

    Private Sub frmFinder_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDefaults()
    End Sub

    Private Sub frmFinder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' FillCols must run before LoadDefaults, because a saved index can only be selected once
        ' the column lists hold items.
        FillCols()
        ' The three operator lists hold the same six entries; the first two become LIKE patterns
        ' and the rest are written into the SQL as comparison operators.
        With cboFilterType.Items
            .Clear()
            .Add("Contains")
            .Add("Starts With")
            .Add("=")
            .Add(">=")
            .Add("<=")
            .Add("<>")
        End With
        With cboFilterType1.Items
            .Clear()
            .Add("Contains")
            .Add("Starts With")
            .Add("=")
            .Add(">=")
            .Add("<=")
            .Add("<>")
        End With
        With cboFilterType2.Items
            .Clear()
            .Add("Contains")
            .Add("Starts With")
            .Add("=")
            .Add(">=")
            .Add("<=")
            .Add("<>")
        End With


        Me.Text = mFinder.Text
        LoadDefaults()
        GetFinderData()
        FindValue()
        Timer1.Interval = 1000
        lstFinder.RowHeadersWidth = 25
        lstFinder.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FillCols()
        On Error Resume Next


        TextCols.Clear()

        ' The connection is opened only if it is closed, and it stays open for GetFinderData to
        ' use.
        If mFinder.Connection.State = ConnectionState.Closed Then mFinder.Connection.Open()
        Dim da As New SqlDataAdapter(mFinder.SQL, mFinder.Connection)
        Dim dt As New DataTable
        ' FillSchema reads only column metadata, so no rows are fetched here.
        da.FillSchema(dt, SchemaType.Source)

        cboFilterBy.Items.Clear()
        ' "Keywords" sits at index 0 and column names start at index 1; GetFilterSQL treats index
        ' 0 as a keyword search across TextCols.
        cboFilterBy.Items.Add("Keywords")
        cboFilterBy1.Items.Clear()
        cboFilterBy1.Items.Add("Keywords")
        cboFilterBy2.Items.Clear()
        cboFilterBy2.Items.Add("Keywords")


        cboSep.Items.Add("'")
        For Each dc As DataColumn In dt.Columns
            cboFilterBy.Items.Add(dc.ColumnName)
            cboFilterBy1.Items.Add(dc.ColumnName)
            cboFilterBy2.Items.Add(dc.ColumnName)
            ' Only String columns join TextCols, so DateTime and numeric columns are never reached
            ' by a keyword search.
            Select Case dc.DataType.ToString
                Case "System.DateTime"
                    cboSep.Items.Add("'")
                Case "System.String"
                    TextCols.Add(dc.ColumnName)
                    cboSep.Items.Add("'")
            End Select
        Next

    End Sub

    Private Sub txtFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilter.KeyDown
        ' The arrow keys move the grid's current cell while focus stays in the text box; a move
        ' past the first or last row or column raises an error, which is skipped, so the cell
        ' stays where it was.
        On Error Resume Next

        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Down Then
            With Me.lstFinder
                Dim nextRowIndex As Integer = .CurrentRow.Index + 1
                Dim cc As Integer = .CurrentCell.ColumnIndex
                .CurrentCell = .Rows(nextRowIndex).Cells(cc)

            End With
        End If
        If e.KeyCode = Keys.Up Then
            With Me.lstFinder
                Dim nextRowIndex As Integer = .CurrentRow.Index - 1
                Dim cc As Integer = .CurrentCell.ColumnIndex
                .CurrentCell = .Rows(nextRowIndex).Cells(cc)

            End With
        End If
        If e.KeyCode = Keys.Right Then
            With Me.lstFinder
                Dim nextRowIndex As Integer = .CurrentRow.Index
                Dim cc As Integer = .CurrentCell.ColumnIndex + 1
                .CurrentCell = .Rows(nextRowIndex).Cells(cc)

            End With
        End If
        If e.KeyCode = Keys.Left Then
            With Me.lstFinder
                Dim nextRowIndex As Integer = .CurrentRow.Index
                Dim cc As Integer = .CurrentCell.ColumnIndex - 1
                .CurrentCell = .Rows(nextRowIndex).Cells(cc)

            End With
        End If

    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        If chkAutoRefresh.Checked Then Timer1.Enabled = True
        With txtFilter
            ' The second filter row is enabled only while the first box has text, and txtFilter1
            ' controls the third row the same way.
            Dim f As Boolean = .Text <> ""
            cboFilterBy1.Enabled = f
            cboFilterType1.Enabled = f
            txtFilter1.Enabled = f
        End With
    End Sub

    Private Function AddFilterParam(ByVal value As String) As String
        ' The name comes from the current list count, so the third parameter added after a clear
        ' is "@p2".
        Dim name As String = "@p" & FilterParams.Count
        ' Typed NVarChar, so with =, >=, <= or <> SQL Server converts the text to the column's
        ' type before comparing.
        Dim p As New SqlParameter(name, SqlDbType.NVarChar)
        p.Value = value
        FilterParams.Add(p)
        Return name
    End Function

    Private Function GetKeyWordsFindSQL(searchtype As String, searchtext As String) As String
        On Error Resume Next
        If searchtext = "" Then Return ""
        Dim sql As String = ""
        Dim ftext As String = ""
        Dim pname As String = AddFilterParam(searchtext)
        sql = "("
        For Each f As String In TextCols
            Select Case searchtype
                Case "Contains"
                    ftext = "[" & f & "] like '%' + " & pname & " + '%' "
                Case "Starts With"
                    ftext = "[" & f & "] like " & pname & " + '%' "
                Case Else
                    ftext = "[" & f & "] " & searchtype & " " & pname
            End Select
            ' sql starts as "(", so a length above 1 means a term has already been written and
            ' this one needs " or ".
            If sql.Length > 1 Then
                sql &= " or " & ftext
            Else
                sql &= ftext
            End If
        Next
        sql &= ")"
        Return sql
    End Function


    Private Function GetFindSql(ByVal searchby As String, ByVal searchindex As Integer, ByVal searchtype As String, ByVal searchtext As String) As String
        Dim sql As String = ""
        Dim pname As String = AddFilterParam(searchtext)
        Select Case searchtype
            Case "Contains"
                sql = "[" & searchby & "] like '%' + " & pname & " + '%' "
            Case "Starts With"
                sql = "[" & searchby & "] like " & pname & " + '%' "
            Case Else
                sql = "[" & searchby & "] " & searchtype & " " & pname

        End Select
        Return sql
    End Function

    Private Function GetFilterSQL() As String
        On Error Resume Next

        Dim s As String = ""
        Dim d As String = ""

        lblStatus.Text = "Ready."
        ' Clearing here restarts parameter numbering at @p0 for this query.
        FilterParams.Clear()

        If txtFilter.Text <> "" Then
            If cboFilterBy.SelectedIndex = 0 Then
                d = GetKeyWordsFindSQL(cboFilterType.Text, txtFilter.Text)
            Else
                d = GetFindSql(cboFilterBy.Text, cboFilterBy.SelectedIndex, cboFilterType.Text, txtFilter.Text)
            End If
        End If
        'filter1
        If cboFilterBy1.Enabled And txtFilter1.Text <> "" Then
            If cboFilterBy1.SelectedIndex = 0 Then
                d &= IIf(d = "", "", " and ") & GetKeyWordsFindSQL(cboFilterType1.Text, txtFilter1.Text)
            Else
                d &= IIf(d = "", "", " and ") & GetFindSql(cboFilterBy1.Text, cboFilterBy1.SelectedIndex, cboFilterType1.Text, txtFilter1.Text)
            End If
        End If
        'filter2
        If cboFilterBy2.Enabled And txtFilter2.Text <> "" Then
            If cboFilterBy2.SelectedIndex = 0 Then
                d &= IIf(d = "", "", " and ") & GetKeyWordsFindSQL(cboFilterType2.Text, txtFilter2.Text)
            Else
                d &= IIf(d = "", "", " and ") & GetFindSql(cboFilterBy2.Text, cboFilterBy2.SelectedIndex, cboFilterType2.Text, txtFilter2.Text)
            End If
        End If

        s = mFinder.SQL

        ' The WHERE is appended to the base SQL as it stands, so the base query must end at a
        ' point where a WHERE clause is valid.
        If d <> "" Then s = s & " where " & d

        Return s
    End Function

    Private Sub GetFinderData()
        Try
            ' Turning the timer off makes an auto-refresh run once, until the next keystroke turns
            ' it back on.
            Timer1.Enabled = False
            ' GetFilterSQL runs while the adapter is built and fills FilterParams, so the AddRange
            ' on the next line attaches the matching parameters.
            Dim da As New SqlDataAdapter(GetFilterSQL(), mFinder.Connection)
            da.SelectCommand.Parameters.AddRange(FilterParams.ToArray())
            Dim dt As New DataTable
            da.Fill(dt)
            dataSource.DataSource = dt
            lstFinder.DataSource = dataSource

            lstFinder.AutoResizeColumns()
            ' Keeps the Find button disabled while auto-refresh is checked.
            chkAutoRefresh_CheckedChanged(Nothing, Nothing)
            lstFinder.Refresh()
        Catch ex As Exception
            ' Query or SQL errors appear in the status label rather than being raised.
            lblStatus.Text = ex.Message
        End Try
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        GetFinderData()
    End Sub

    Private Sub chkAutoRefresh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoRefresh.CheckedChanged
        cmdFind.Enabled = Not chkAutoRefresh.Checked
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        GetFinderData()
    End Sub


    Private Sub LoadDefaults()
        On Error Resume Next
        ' Settings are keyed by the finder's caption, so each finder keeps its own picker
        ' positions. A stored index beyond the list raises an error that is skipped, and the -1
        ' checks below then reset it to 0.
        cboFilterBy.SelectedIndex = GetSetting("Finder", mFinder.Text, "FilterBy", 0)
        cboFilterType.SelectedIndex = GetSetting("Finder", mFinder.Text, "FilterType", 0)
        cboFilterBy1.SelectedIndex = GetSetting("Finder", mFinder.Text, "FilterBy1", 0)
        cboFilterType1.SelectedIndex = GetSetting("Finder", mFinder.Text, "FilterType1", 0)
        cboFilterBy2.SelectedIndex = GetSetting("Finder", mFinder.Text, "FilterBy2", 0)
        cboFilterType2.SelectedIndex = GetSetting("Finder", mFinder.Text, "FilterType2", 0)

        If cboFilterBy.SelectedIndex = -1 Then cboFilterBy.SelectedIndex = 0
        If cboFilterType.SelectedIndex = -1 Then cboFilterType.SelectedIndex = 0
        If cboFilterBy2.SelectedIndex = -1 Then cboFilterBy2.SelectedIndex = 0
        If cboFilterType2.SelectedIndex = -1 Then cboFilterType2.SelectedIndex = 0
        If cboFilterBy1.SelectedIndex = -1 Then cboFilterBy1.SelectedIndex = 0
        If cboFilterType1.SelectedIndex = -1 Then cboFilterType1.SelectedIndex = 0

    End Sub

    Private Sub SaveDefaults()
        On Error Resume Next
        SaveSetting("Finder", mFinder.Text, "FilterBy", cboFilterBy.SelectedIndex)
        SaveSetting("Finder", mFinder.Text, "FilterType", cboFilterType.SelectedIndex)
        SaveSetting("Finder", mFinder.Text, "FilterBy1", cboFilterBy1.SelectedIndex)
        SaveSetting("Finder", mFinder.Text, "FilterType1", cboFilterType1.SelectedIndex)
        SaveSetting("Finder", mFinder.Text, "FilterBy2", cboFilterBy2.SelectedIndex)
        SaveSetting("Finder", mFinder.Text, "FilterType2", cboFilterType2.SelectedIndex)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            With mFinder
                ' Each entry of ReturnFieldValues gets the current row's value for the column
                ' named at the same index of ReturnFieldsIDs. Any failure, such as no current row
                ' or a null cell, is swallowed before Close, so the form stays open.
                If .ReturnFieldIdsCount > 0 Then
                    .ReturnFieldValues = .ReturnFieldsIDs
                    For i As Integer = LBound(.ReturnFieldsIDs) To UBound(.ReturnFieldsIDs)
                        .ReturnFieldValues(i) = lstFinder.CurrentRow.Cells(.ReturnFieldsIDs(i)).Value.ToString
                    Next
                End If
            End With
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstFinder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFinder.DoubleClick
        ' Double-click and Enter (see lstFinder_KeyDown) both use the same selection path as the
        ' Select button.
        btnSelect_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' The printed subtitle describes only the first filter row, or "All records" when its box
        ' is empty.
        GridPrint.Print_DataGridView(Me.lstFinder, Me.Text, IIf(txtFilter.Text = "", "All records", cboFilterBy.Text & " " & cboFilterType.Text & " " & txtFilter.Text), True)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        CopyDataGridViewToClipboard(lstFinder)
    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        ExportToExcel(lstFinder)
    End Sub

    Private Sub lstFinder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFinder.KeyDown
        If e.KeyCode = Keys.Enter Then btnSelect_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Moves to the first row whose first return column equals the previous first return value.
    ''' This uses a loose = comparison, and errors leave the selection unchanged.
    ''' </summary>
    Private Sub FindValue()
        If mFinder.ReturnFieldValues Is Nothing Then Exit Sub
        If mFinder.ReturnFieldValues.Count = 0 Then Exit Sub
        If lstFinder.Rows.Count = 0 Then Exit Sub

        Try

            For Each r As DataGridViewRow In lstFinder.Rows
                If r.Cells(mFinder.ReturnFieldsIDs(0)).Value = mFinder.ReturnFieldValues(0) Then
                    lstFinder.CurrentCell = r.Cells(0)
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtFilter1_TextChanged(sender As Object, e As System.EventArgs) Handles txtFilter1.TextChanged
        ' Auto-refresh is triggered here as well, and this box's text enables or disables the
        ' third filter row.
        If chkAutoRefresh.Checked Then Timer1.Enabled = True

        With txtFilter1
            Dim f As Boolean = .Text <> ""
            cboFilterBy2.Enabled = f
            cboFilterType2.Enabled = f
            txtFilter2.Enabled = f
        End With
    End Sub
End Class
