' Builds a daily Z report for the date in dtpFDate. The preview handler runs three date-filtered
' queries through mSession.GetData: payment-mode totals, brand sales with commission, and
' expenses. It folds their sums into a small totals table and passes all three tables to an
' embedded RDLC report shown in a new frmReport window. Option Strict Off lets the DataRow values
' be added to Single variables through late conversion.
Option Strict Off
Option Explicit On
Imports Microsoft.Reporting.WinForms
Public Class frmZReport
	Private Sub frmZReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		On Error Resume Next
		dtpFDate.Value = Now.Date
	End Sub


	Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
		Try
			Dim stQry As String

			Dim dtMOP As New DataTable
			' The date is formatted as yyyy-MM-dd inside the SQL text; only modes listed in Modes
			' are kept, one row per mode, and TotalSale adds advances to the net sale.
			stQry = "SELECT 1 Srno, 'ALL USERS' USERNAME, Mode, Sum(Amount) AS Amount, 
				Sum(Discount) AS Discount, Sum(Amount-Discount) AS NetSale,  	
				Sum(Advance) AS Advance, Sum(Amount-Discount+Advance) AS TotalSale 
				FROM SaleSum0 
				WHERE DocDate='" & Format(dtpFDate.Value.Date, "yyyy-MM-dd") & "' 
				and mode in (select stype from Modes)
				GROUP BY Mode"
			dtMOP = mSession.GetData(stQry)

			' Joins sale lines to brands and commission percentages, with CommAmt =
			' Amount*Commission/100, so 200 at 5% gives 10; lines with BrandID 0 are skipped.
			stQry = "select docdate, brandname, sum(amount) sales, sum(commamt) as commamt from (
						select a.*, b.ItemId, b.Qty, b.Rate, b.Amount, b.BrandID, c.Descp, c.ArticleNo, 
							c.Deptt, c.Unit, d.BrandName, e.Commission, Amount*Commission/100 CommAmt
						from ItemWiseSale a inner join DSale b on a.DocId=b.DocId and a.BranchId=b.BranchId
							left outer join mf c on b.ItemId=c.ItemID
							inner join Brands d on b.BrandID=d.BrandID
							inner join BrandItems e on b.ItemID=e.ItemID
						where b.BrandID<>0 and a.DocDate='" & Format(dtpFDate.Value, "yyyy-MM-dd") & "' "

			stQry = stQry & ") a group by docdate, BrandName "

			Dim dtBrand As New DataTable
			dtBrand = mSession.GetData(stQry)


			'---------- Additional Logic for Brand Wise Sale ----------
			Dim CashAmount As Single = 0
			Dim CCAmount As Single = 0

			For Each drConsignmentMOP As DataRow In dtMOP.Rows
				' Any mode other than "cash", in any letter case, counts as a card sale.
				If drConsignmentMOP("mode").ToString.ToLower = "cash" Then
					CashAmount += drConsignmentMOP("TotalSale")
				Else
					CCAmount += drConsignmentMOP("TotalSale")
				End If
			Next

			Dim netConPurchase As Single = 0
			Dim netConSale As Single = 0



			For Each drConsignment As DataRow In dtBrand.Rows
					netConPurchase += drConsignment("commamt")
					netConSale += drConsignment("sales")
			Next

			stQry = "select 5 id, 'Expenses' Descp, isnull(sum(amount),0) Amount 
					from Expenses where DocDate='" & Format(dtpFDate.Value, "yyyy-MM-dd") & "' "

			Dim dtExp As New DataTable
			dtExp = mSession.GetData(stQry)
			Dim dblExpense As Single = 0
			' The aggregate with isnull gives Amount 0 on a day with no expenses.
			If dtExp.Rows.Count > 0 Then dblExpense = dtExp.Rows(0)("amount")

			Dim Col As DataColumn
			Col = dtExp.Columns("Descp")
			' Raised so the longer labels added below fit the column's length limit.
			Col.MaxLength = 1000 ' text length 

			' Rows are id, Descp, Amount. Cash 1000, brand sales 300 and commission 30 give 730
			' here; ids 4 and 6 are blank rows around the expense row 5.
			dtExp.Rows.Add(1, "Total Cash Sale", CashAmount + netConPurchase - netConSale)
			dtExp.Rows.Add(2, "C.C. Sale", CCAmount)
			dtExp.Rows.Add(3, "Grand Total", CashAmount + netConPurchase + CCAmount - netConSale)
			dtExp.Rows.Add(4, "", 0)
			dtExp.Rows.Add(6, "", 0)
			' With expenses of 50, the same figures give 680.
			dtExp.Rows.Add(7, "Net Cash Deposit", CashAmount - netConSale + netConPurchase - dblExpense)
			dtExp.Rows.Add(8, "C. C. Sale", CCAmount)

			' Replace the datasource for the report.
			Dim dsMOP = New ReportDataSource("dsMop", dtMOP)
			Dim dsBrandSales = New ReportDataSource("dsBrandSales", dtBrand)
			Dim dsTotal = New ReportDataSource("dtZTotal", dtExp)
			Dim frm As New frmReport
			With frm.rptViewer.LocalReport
				.ReportEmbeddedResource = "NorvaRix.rptZReport.rdlc"
				.DataSources.Clear()
				.DataSources.Add(dsMOP)
				.DataSources.Add(dsBrandSales)
				.DataSources.Add(dsTotal)
				.SetParameters(New ReportParameter("CMP", mSession.CompanyName))
				.SetParameters(New ReportParameter("Date", CStr(dtpFDate.Value.Date)))
			End With

			frm.Text = "Expenses Report"
			frm.rptViewer.RefreshReport()
			frm.Show()

			Exit Sub

		Catch ex As Exception
			' Any query or report failure only shows its message, and no report window opens.
			MsgBox(ex.Message, vbCritical, "Error")
		End Try
	End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

End Class
