' Shows a stock movement report for the chosen filters, either as a detailed history or as a
' summary. The preview handler builds a SQL query from the filter controls and fetches it through
' mSession.GetData. It then shows the rows in a new frmReport using one of two embedded RDLC
' reports. The summary checkbox picks the report and switches between the date pickers and the
' non-zero option. The find button fills the barcode box from a lookup, and loading the form fills
' the location combo.
Imports Microsoft.Reporting.WinForms
Public Class frmStockMoveSum
	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
		Try
			' The checkbox becomes 1 or 0 for the NZ report parameter, and its state is sent even
			' while the box is disabled.
			Dim nZ As Integer = CInt(IIf(chkNoZ.Checked, 1, 0))
            Dim WhereClause As String = " where a.FromLoc>0 "
            ' A chosen location replaces the default "FromLoc>0" test instead of adding to it.
            ' Every later filter starts with " and", so a base condition must always be present.
            If cboFromLoc.Text <> "" Then WhereClause = " Where a.FromLoc=" & cboFromLoc.SelectedValue.ToString
            ' No wildcards are added here, so the barcode matches exactly unless the user types %
            ' or _. Doubling the quotes keeps a typed apostrophe inside the SQL literal.
            If txtBarcode.Text <> "" Then WhereClause = WhereClause & " and b.itemcode like '" & Replace(txtBarcode.Text, "'", "''") & "' "
            If txtDescp.Text <> "" Then WhereClause = WhereClause & " and d.descp like '%" & Replace(txtDescp.Text, "'", "''") & "%' "
            If txtArticle.Text <> "" Then WhereClause = WhereClause & " and d.articleno like '%" & Replace(txtArticle.Text, "'", "''") & "%' "
            If txtDept.Text <> "" Then WhereClause = WhereClause & " and d.deptt like '%" & Replace(txtDept.Text, "'", "''") & "%' "
            ' The other union branches reuse the same filter by plain text replacement. For
            ' example, " where a.FromLoc>0 and b.itemcode like 'X' " becomes " where a.BranchID>0
            ' and b.itemid like 'X' " for the sales branch.
            Dim WhereClause1 As String = Replace(WhereClause, "a.FromLoc", "a.ToLoc")
            Dim WhereClause2 As String = Replace(WhereClause, "a.FromLoc", "a.BranchID")
            WhereClause2 = Replace(WhereClause2, "b.itemcode", "b.itemid")
            Dim DtClause As String = ""
            Dim DtClause1 As String = ""
            ' Summary mode adds no date limit, so totals cover all dates. Otherwise both bounds
            ' are inclusive days, and the sales tables filter on docdate instead of date.
            If Not chkSum.Checked Then DtClause = " and [date] between '" & Format(dtpFDate.Value, "yyyy-MM-dd") & "' and '" & Format(dtpTDate.Value, "yyyy-MM-dd") & "' "
            If Not chkSum.Checked Then DtClause1 = " and [docdate] between '" & Format(dtpFDate.Value, "yyyy-MM-dd") & "' and '" & Format(dtpTDate.Value, "yyyy-MM-dd") & "' "

            ' The first branch lists each movement with its sign taken from StockEffect. The
            ' second mirrors movement types flagged ToLoc=1, swapping the locations and the sign
            ' so the receiving location gets the opposite effect. The third adds sales as negative
            ' quantities with movement 99999 and location 0. The left joins keep rows whose
            ' location has no name.
            Dim sSql As String = "select a.*, b.LocName FromLocName, c.LocName ToLocName 
					from (select a.DocId, a.Date, a.FromLoc, a.ToLoc, a.MvtId, a.Remarks,	
						a.VendorID, a.VendorName, c.Descp MvtDesc, c.StockEffect,
						b.ItemCode, case when c.StockEffect='+' then b.Qty else -b.qty end Qty, b.Rate, 
						case when c.StockEffect='+' then b.Amount else -b.amount end Amount,
						d.Descp, d.FMTITEMNO, d.ArticleNo, d.Deptt, b.Reference, b.Remarks Remarks1
					from ReturnMaster a inner join ReturnDetail b on a.DocId=b.DocId
						inner join MovementTypes c on a.MvtId=c.id
						inner join mf d on b.itemcode=d.itemid " & WhereClause & DtClause & " 
					union all
					select a.DocId, a.Date, a.ToLoc, a.FromLoc, a.MvtId, a.Remarks,	
						a.VendorID, a.VendorName, c.Descp MvtDesc, c.StockEffect,
						b.ItemCode, case when c.StockEffect='+' then -b.Qty else b.qty end Qty, b.Rate, 
						case when c.StockEffect='+' then -b.Amount else b.amount end Amount,
						d.Descp, d.FMTITEMNO, d.ArticleNo, d.Deptt, b.Reference, b.Remarks Remarks1
					from ReturnMaster a inner join ReturnDetail b on a.DocId=b.DocId
						inner join MovementTypes c on a.MvtId=c.id
						inner join mf d on b.itemcode=d.itemid " & WhereClause1 & DtClause & " and c.ToLoc=1                        
                    union all
                    select a.DocId, a.docDate, a.branchid, 0 ToLoc, 99999, 'Sales' , 
						0, '', 'Sales', '-',
						b.ItemID, - Qty, b.Rate, -b.Amount, d.Descp, d.FMTITEMNO, d.ArticleNo, d.Deptt,
						'' Reference, '' Remarks1
                    from msale a inner join dsale b on a.branchid=b.branchid and a.DocId=b.DocId
	                    inner join mf d on b.itemid=d.itemid
                    " & WhereClause2 & DtClause1 & ") a 
   				        left outer join Locations b on a.FromLoc=b.LocID
				        left outer join Locations c on a.ToLoc=c.LocID"
			Dim rptName As String = "NorvaRix.rptStockDetail.rdlc"
            If chkSum.Checked Then rptName = "NorvaRix.rptStockSum.rdlc"
            Dim dt As New DataTable
            dt = mSession.GetData(sSql)
            ' The source name must match the dataset name in both RDLC reports, or the viewer
            ' shows no data.
            Dim dsList As New ReportDataSource("dtStockSum", dt)
            Dim rptD As New frmReport
            With rptD.rptViewer.LocalReport
                .ReportEmbeddedResource = rptName
                .DataSources.Clear()
                .DataSources.Add(dsList)
                ' If either parameter is undefined in the chosen report, SetParameters throws, and
                ' the Catch block shows that error.
                .SetParameters(New ReportParameter("CMP", mSession.CompanyName))
                .SetParameters(New ReportParameter("NZ", CStr(nZ)))
            End With
            rptD.Text = "Stock Movement History"
            rptD.rptViewer.RefreshReport()
			rptD.Show()

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

	Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
		' Lookup errors are skipped silently, and an empty result leaves the barcode box
		' unchanged.
		On Error Resume Next

		Dim rsFind As New iFinder
		With rsFind
			.TableOrView = "MFV"
            .ReturnFieldsIDs = New String() {"ItemID"}
            .Finder()

            If .ReturnFieldValues(0).ToString = "" Then Exit Sub
            txtBarcode.Text = .ReturnFieldValues(0)
		End With
	End Sub

    Private Sub frmStockMoveSum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The combo is bound and then its text is cleared, so no location is preselected. The
        ' preview treats empty text as all locations.
        AttachCombo(cboFromLoc, "Locations", "LocName", "LocID")
        cboFromLoc.DropDownStyle = ComboBoxStyle.DropDown
        cboFromLoc.Text = ""

    End Sub

    Private Sub chkSum_CheckedChanged(sender As Object, e As EventArgs) Handles chkSum.CheckedChanged
        ' Summary mode ignores dates, so the pickers are disabled, and the non-zero option is
        ' enabled only then.
        chkNoZ.Enabled = chkSum.Checked
        dtpFDate.Enabled = Not chkSum.Checked
        dtpTDate.Enabled = Not chkSum.Checked
    End Sub
End Class
