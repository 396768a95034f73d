Imports Microsoft.Reporting.WinForms
Imports System.Math

Public Class frmAdvancesList

    ''' <summary>
    ''' Builds a query for slips dated from the first picker to the second, both ends included by
    ''' BETWEEN, adds each non-empty filter with AND, and binds the result to the grid.
    ''' </summary>
    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click
        Try
            Dim sqlstr As String = "select * from slips where [date] between '" & Format(dtpFDate.Value, "yyyy-MM-dd") & "' and '" & Format(dtpTDate.Value, "yyyy-MM-dd") & "' "
            ' Zero means no bill filter, so bill number 0 cannot be searched.
            If txtDno.Value <> 0 Then sqlstr = sqlstr + " and dno=" & txtDno.Value
            ' The same zero-means-unfiltered rule applies to this number.
            If txtAdjDno.Value <> 0 Then sqlstr = sqlstr + " and adjdno=" & txtAdjDno.Value
            ' Doubled quotes keep a name containing an apostrophe inside the SQL literal.
            If txtPerson.Text <> "" Then sqlstr = sqlstr + " and person like '%" & txtPerson.Text.Replace("'", "''") & "%' "
            ' Like the person filter, the phone text matches anywhere within the stored number.
            If txtPhone.Text <> "" Then sqlstr = sqlstr + " and phoneno like '%" & txtPhone.Text.Replace("'", "''") & "%' "
            Dim dTable As New DataTable
            dTable = mSession.GetData(sqlstr)
            ' Each refresh replaces the grid's previous data source with the new table.
            grdSlips.DataSource = dTable
            grdSlips.AutoResizeColumns()
        Catch ex As Exception
            ' On a failed query the message is shown and the grid keeps its earlier rows.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Refresh Error")
        End Try
    End Sub

    Private Sub frmAdvancesList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On Error Resume Next
        grdSlips.AutoGenerateColumns = False
        grdSlips.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
    End Sub
End Class
