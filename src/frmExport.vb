' Copies one day's sales data into a target database, either directly or through an XML file.
' btnExport_Click reads each table's rows through mSession and appends them to the target inside
' one SqlTransaction. btnExpFiles_Click writes the same query results, plus a Settings table
' holding the date and branch, to an XML file. btnImportDB_Click loads such a file into the target
' the same way. Both loading paths can first delete that day's rows for the branch, then call
' sp_Update_POS_Sales (created from UpdatePOS_Script if missing), and commit only if every step
' succeeds.
Imports System.Data.SqlClient

Public Class frmExport
	''' <summary>
	''' Pairs each target table name with the query that reads its source rows; the row order is the
	''' order in which tables are written. Its columns are added once in Load and its rows are
	''' rebuilt on each export click.
	''' </summary>
	Dim dtExp As New DataTable

	Private Sub frmExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		With dtExp
			.Columns.Add("TableName")
			.Columns.Add("SQL")
		End With

		Me.Text = "Export to " & BackOffice()

		' Runs the script held in the project resources through ERP before any export or import
		' can start.
		ERP.ExecuteScript(My.Resources.erp_script)
	End Sub

	Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
		pBar.Visible = True
		btnExport.Enabled = False

		' Only the date part of the picker is used, wrapped in quotes and spaces so it can be
		' appended straight after "docdate=" in each query.
		Dim strDate As String = " '" & Format(dtpDate.Value, "yyyy-MM-dd") & "' "

		dtExp.Rows.Clear()
		' MSale comes first so header rows are written before their detail rows. The detail
		' queries join back to msale on docid and branchid, so they pull only lines that belong to
		' that day's headers.
		dtExp.Rows.Add("MSale", "select * from msale where docdate=" & strDate)
		dtExp.Rows.Add("DSale", "select a.* from dsale a " &
					   "inner join msale b on a.docid=b.docid and a.branchid=b.branchid " &
					   "where b.docdate=" & strDate)
		dtExp.Rows.Add("AdjustedDetail", "select a.* from AdjustedDetail a " &
					   "inner join msale b on a.docid=b.docid and a.branchid=b.branchid " &
					   "where b.docdate=" & strDate)
		dtExp.Rows.Add("DiscountDetail", "select a.* from DiscountDetail a " &
					   "inner join msale b on a.docid=b.docid and a.branchid=b.branchid " &
					   "where b.docdate=" & strDate)
		' A slip matches if either its ADJDATE or its [date] is the chosen day, so one slip can be
		' picked up on two different days.
		dtExp.Rows.Add("SLIPS", "select * from SLIPS where ADJDATE=" & strDate & " or [date]=" & strDate)
		dtExp.Rows.Add("Complaints", "select * from Complaints where docdate=" & strDate)
		dtExp.Rows.Add("Expenses", "select * from Expenses where docdate=" & strDate)

		Dim sqlcn As New Data.SqlClient.SqlConnection(GetDorroLorConnectionString)
		Dim sqltran As SqlTransaction = Nothing
		' Records whether a transaction exists to roll back; a failure in the procedure check or
		' in Open leaves nothing to undo.
		Dim beganTran As Boolean = False
		Try
			' Runs before BeginTransaction, so creating the procedure here is not undone by a
			' later rollback.
			If ERP.GetData("select * from sysobjects where name='sp_Update_POS_Sales' and xtype='p'").Rows.Count = 0 Then ERP.ExecuteNonQuery(UpdatePOS_Script)
			sqlcn.Open()
			sqltran = sqlcn.BeginTransaction
			beganTran = True

			' Child tables are cleared through their join to msale before msale itself, because
			' once the headers are gone the joins would match nothing. Slips use gcode as their
			' branch column.
			If chkDel.Checked Then
				Dim sql As String = "delete from complaints where docdate=@date and branchid=@branchid;
					delete from slips where (adjdate=@date or [date]=@date) and gcode=@branchid;
					delete from a from DiscountDetail a inner join msale b on a.docid=b.docid and a.branchid=b.branchid where b.docdate=@date and b.branchid=@branchid;
					delete from a from AdjustedDetail a inner join msale b on a.docid=b.docid and a.branchid=b.branchid where b.docdate=@date and b.branchid=@branchid;
					delete from a from dsale a inner join msale b on a.docid=b.docid and a.branchid=b.branchid where b.docdate=@date and b.branchid=@branchid;
					delete from msale where docdate=@date and branchid=@branchid;
					delete from Expenses where docdate=@date and branchid=@branchid;"
				Using cmd = New SqlCommand("NewCmd", sqlcn)
					cmd.CommandType = CommandType.Text
					cmd.CommandText = sql
					cmd.CommandTimeout = 30
					cmd.Parameters.Add(New SqlParameter("@date", dtpDate.Value.Date))
					cmd.Parameters.Add(New SqlParameter("@branchid", BranchID))
					cmd.Transaction = sqltran
					cmd.ExecuteNonQuery()
					cmd.Dispose()
				End Using
			End If

			For Each rw As DataRow In dtExp.Rows
				' All work runs on the UI thread, so DoEvents lets the status label and progress
				' bar repaint; disabling btnExport keeps this handler from being entered again.
				Application.DoEvents()

				lblStatus.Text = "Preparing export data for [" & rw.Item("TableName").ToString & "] ..."

				Dim dt As New DataTable
				dt = mSession.GetData(rw.Item("sql").ToString)

				If dt.Rows.Count > 0 Then
					pBar.Value = 0
					pBar.Maximum = dt.Rows.Count

					Dim dt1 As New DataTable
					' "top 0" returns the target table's schema with no rows, so values are
					' converted to the target's column types. Every source column must exist in
					' the target, or the copy throws and the transaction rolls back. Target-only
					' columns stay at their defaults.
					dt1 = ERP.GetData("select top 0 * from " & rw.Item("TableName").ToString)
					For Each rw1 As DataRow In dt.Rows
						Application.DoEvents()

						Dim rwNew As DataRow = dt1.NewRow
						For Each col As DataColumn In dt.Columns
							rwNew(col.ColumnName) = rw1(col.ColumnName)
						Next
						' Rows added this way are in the Added state, so da.Update issues one
						' INSERT for each.
						dt1.Rows.Add(rwNew)

						pBar.Value += 1
					Next


					' The command builder generates the INSERT from this select's schema. The
					' select must carry sqltran because the connection has a pending local
					' transaction.
					Dim da As New SqlDataAdapter("select * from " & rw.Item("TableName").ToString, sqlcn)
					Dim cb As New SqlCommandBuilder(da)
					da.SelectCommand.Transaction = sqltran
					da.Update(dt1)

					dt1.Dispose()
					cb.Dispose()
					da.Dispose()

				End If

			Next

			' Rebuilds the summary for the same date and branch inside the same transaction, so it
			' sees the rows just inserted.
			Using cmd = New SqlCommand("sp_Update_POS_Sales", sqlcn)
				cmd.CommandType = CommandType.StoredProcedure
				cmd.CommandTimeout = 30
				cmd.Parameters.Add(New SqlParameter("@date", dtpDate.Value.Date))
				cmd.Parameters.Add(New SqlParameter("@locid", BranchID))
				cmd.Transaction = sqltran
				cmd.ExecuteNonQuery()
				cmd.Dispose()
			End Using

			' Reached only if every delete, insert and the procedure succeed; any exception shows
			' its message and rolls back all of them.
			sqltran.Commit()

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
			If beganTran Then sqltran.Rollback()
		End Try
		' The connection is closed and the UI restored whether or not the work succeeded, so
		' "Done." is shown even after an error.
		sqlcn.Close()
		sqlcn.Dispose()

		pBar.Visible = False
		btnExport.Enabled = True

		lblStatus.Text = "Done."

	End Sub

	Private Sub btnExpFiles_Click(sender As Object, e As EventArgs) Handles btnExpFiles.Click
		With SaveFileDialog1
			.Filter = "XML Files|*.xml"
			' A cancelled dialog or an empty name exits before any UI state changes.
			If .ShowDialog() <> DialogResult.OK Then Exit Sub
			If .FileName = "" Then Exit Sub
		End With

		pBar.Visible = True
		btnExpFiles.Enabled = False

		' Must stay in step with the list in btnExport_Click, since the import treats each XML
		' table name as a target table.
		Dim strDate As String = " '" & Format(dtpDate.Value, "yyyy-MM-dd") & "' "

		dtExp.Rows.Clear()
		dtExp.Rows.Add("MSale", "select * from msale where docdate=" & strDate)
		dtExp.Rows.Add("DSale", "select a.* from dsale a " &
					   "inner join msale b on a.docid=b.docid and a.branchid=b.branchid " &
					   "where b.docdate=" & strDate)
		dtExp.Rows.Add("AdjustedDetail", "select a.* from AdjustedDetail a " &
					   "inner join msale b on a.docid=b.docid and a.branchid=b.branchid " &
					   "where b.docdate=" & strDate)
		dtExp.Rows.Add("DiscountDetail", "select a.* from DiscountDetail a " &
					   "inner join msale b on a.docid=b.docid and a.branchid=b.branchid " &
					   "where b.docdate=" & strDate)
		dtExp.Rows.Add("SLIPS", "select * from SLIPS where ADJDATE=" & strDate & " or [date]=" & strDate)
		dtExp.Rows.Add("Complaints", "select * from Complaints where docdate=" & strDate)
		dtExp.Rows.Add("Expenses", "select * from Expenses where docdate=" & strDate)

		Try

			Dim ds As New DataSet("POS")

			' Import reads the first Settings row to find the date and branch for its deletes and
			' for the procedure call.
			Dim dtSet As DataTable = ds.Tables.Add("Settings")
			dtSet.Columns.Add("SaleDate", Type.GetType("System.DateTime"))
			dtSet.Columns.Add("BranchID")
			Dim rowSet As DataRow = dtSet.NewRow
			rowSet.Item("SaleDate") = dtpDate.Value.Date
			rowSet.Item("BranchID") = BranchID
			dtSet.Rows.Add(rowSet)

			For Each rw As DataRow In dtExp.Rows
				Application.DoEvents()

				lblStatus.Text = "Preparing export data for [" & rw.Item("TableName").ToString & "] ..."

				Dim dt As New DataTable
				dt = mSession.GetData(rw.Item("sql").ToString)

				ds.Tables.Add(dt)
				' Renaming each result to its target table name lets the import map file tables
				' straight onto database tables.
				ds.Tables(ds.Tables.Count - 1).TableName = rw.Item("TableName").ToString

			Next

			' WriteXml(fileName) writes no schema, so ReadXml later infers the columns and values
			' come back as text. A table with no rows writes no elements, and the import skips it.
			ds.WriteXml(SaveFileDialog1.FileName)

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
		End Try

		pBar.Visible = False
		btnExpFiles.Enabled = True

		lblStatus.Text = "Done."

	End Sub

	Private Sub btnImportDB_Click(sender As Object, e As EventArgs) Handles btnImportDB.Click
		If MsgBox("This will import from exported xml file into DorroLor ERP. Are you sure?",
				  vbQuestion + vbYesNo, "Import") = vbNo Then Exit Sub

		Dim ds As New DataSet
		Try
			Dim ofile As New OpenFileDialog
			With ofile
				.Filter = "XML Files|*.xml"
				' The dialog result is not checked; cancelling leaves FileName empty, which the
				' next line treats as a stop.
				.ShowDialog()
				If .FileName = "" Then Exit Sub
			End With

			ds.ReadXml(ofile.FileName)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
			Exit Sub
		End Try

		pBar.Visible = True
		btnImportDB.Enabled = False

		' The file must come from btnExpFiles_Click; the inferred SaleDate is text and is parsed
		' with CDate where it is used.
		Dim stDate As String = ds.Tables("Settings").Rows.Item(0).Item("SaleDate")
		Dim locID As String = ds.Tables("Settings").Rows.Item(0).Item("BranchID")

		Dim sqlcn As New Data.SqlClient.SqlConnection(GetDorroLorConnectionString)
		Dim sqltran As SqlTransaction = Nothing
		Dim beganTran As Boolean = False
		Try
			sqlcn.Open()
			sqltran = sqlcn.BeginTransaction
			beganTran = True

			If chkDel.Checked Then
				Dim sql As String = "delete from complaints where docdate=@date and branchid=@branchid;
					delete from slips where (adjdate=@date or [date]=@date) and gcode=@branchid;
					delete from a from DiscountDetail a inner join msale b on a.docid=b.docid and a.branchid=b.branchid where b.docdate=@date and b.branchid=@branchid;
					delete from a from AdjustedDetail a inner join msale b on a.docid=b.docid and a.branchid=b.branchid where b.docdate=@date and b.branchid=@branchid;
					delete from a from dsale a inner join msale b on a.docid=b.docid and a.branchid=b.branchid where b.docdate=@date and b.branchid=@branchid;
					delete from msale where docdate=@date and branchid=@branchid;
					delete from Expenses where docdate=@date and branchid=@branchid;"
				Using cmd = New SqlCommand("NewCmd", sqlcn)
					cmd.CommandType = CommandType.Text
					cmd.CommandText = sql
					cmd.CommandTimeout = 30
					cmd.Parameters.Add(New SqlParameter("@date", CDate(stDate).Date))
					cmd.Parameters.Add(New SqlParameter("@branchid", locID))
					cmd.Transaction = sqltran
					cmd.ExecuteNonQuery()
					cmd.Dispose()
				End Using
			End If

			' Every table in the file except Settings is loaded into the target table of the same
			' name, in file order.
			For Each dt As DataTable In ds.Tables

				Application.DoEvents()

				If dt.TableName = "Settings" Then Continue For

				lblStatus.Text = "Preparing export data for [" & dt.TableName & "] ..."

				If dt.Rows.Count > 0 Then
					pBar.Value = 0
					pBar.Maximum = dt.Rows.Count

					Dim dt1 As New DataTable
					' The name is bracketed with any "]" doubled, so it is quoted as a single
					' identifier.
					dt1 = ERP.GetData("select top 0 * from [" & dt.TableName.Replace("]", "]]") & "]")
					For Each rw1 As DataRow In dt.Rows
						Application.DoEvents()

						Dim rwNew As DataRow = dt1.NewRow
						For Each col As DataColumn In dt.Columns
							rwNew(col.ColumnName) = rw1(col.ColumnName)
						Next
						dt1.Rows.Add(rwNew)

						pBar.Value += 1
					Next


					Dim da As New SqlDataAdapter("select * from [" & dt.TableName.Replace("]", "]]") & "]", sqlcn)
					Dim cb As New SqlCommandBuilder(da)
					da.SelectCommand.Transaction = sqltran
					da.Update(dt1)

					dt1.Dispose()
					cb.Dispose()
					da.Dispose()

				End If
			Next

			If ERP.GetData("select * from sysobjects where name='sp_Update_POS_Sales' and xtype='p'").Rows.Count = 0 Then
				ERP.ExecuteNonQuery(UpdatePOS_Script)
			End If

			Using cmd = New SqlCommand("sp_Update_POS_Sales", sqlcn)
				cmd.CommandType = CommandType.StoredProcedure
				cmd.CommandTimeout = 30
				cmd.Parameters.Add(New SqlParameter("@date", CDate(stDate).Date))
				cmd.Parameters.Add(New SqlParameter("@locid", locID))
				cmd.Transaction = sqltran
				cmd.ExecuteNonQuery()
				cmd.Dispose()
			End Using

			sqltran.Commit()

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
			If beganTran Then sqltran.Rollback()
		End Try
		sqlcn.Close()
		sqlcn.Dispose()

		pBar.Visible = False
		btnImportDB.Enabled = True

		lblStatus.Text = "Done."

	End Sub

	''' <summary>
	''' Returns the CREATE script for the procedure. The script totals one day's sales for one
	''' branch by item. It spreads each document's Disc across its lines by amount: Disc 10 on lines
	''' of 60 and 40 gives 6 and 4, and a document total of zero gives zero. It then replaces that
	''' day's PSSALEH/PSSALED rows with one header and one line per item. The line Rate is amount
	''' divided by quantity, rounded to 4 places, and 0 when quantity is 0. The new DocNo is the
	''' branch's highest plus one, taken before the day's old header is deleted. The last two
	''' selects return the rows written.
	''' </summary>
	Private Function UpdatePOS_Script() As String

		Dim script As String = "CREATE procedure [dbo].[sp_Update_POS_Sales]
	(@date datetime = '2019-10-12', @locid int = 3)
as
begin
	set nocount on;	
	SELECT DocDate, BranchID, a.ItemID, Sum(Qty) as TotalQty, Sum(Amount) as TotalAmount, 
		Sum(CASE TotalAmount WHEN 0 THEN 0 ELSE Disc/TotalAmount*Amount END) as TotalDisc, b.StockUnit
	INTO #TempSales FROM (
		SELECT MSale.DocDate, MSale.BranchId, MSale.DocId, DSale.ItemId, 
			SUM(DSale.Qty) AS Qty, SUM(DSale.Amount) AS Amount, Disc, 
			TotalAmount = (select sum(amount) from dsale where docid=msale.docid and branchid=msale.branchid)
		FROM MSale INNER JOIN DSale ON MSale.DocId = DSale.DocId AND MSale.BranchId = DSale.BranchId 			
		WHERE DocDate=@date and MSale.BranchId=@locid
		GROUP BY MSale.DocDate, MSale.BranchId, DSale.ItemId, MSale.DocId, Disc
	) a left outer join icitem b on a.itemid=b.itemid
	GROUP BY DocDate, BranchID, a.ItemID, b.stockunit

	declare @docno int 
	select @docno=isnull(MAX(docno),0)+1 from pssaleh where locid=@locid

	delete from a from pssaled a inner join pssaleh b on a.locid=b.locid and a.docno=b.docno where b.docdate=@date and b.locid=@locid
	delete from PSSALEH where DocDate=@date and LocID=@locid	
	insert into PSSALEH 
		(LocID, DocNo, DocDate, TypeID, CustID, PriceList, Narration, OGP, 
		TotalQty, Amount, Tax, AddTax, Disc, TotAmt, Posted,  
		AuditUser, AuditTime)	
	select BranchID, @docno DocNo, DocDate, 'POS' TypeID, 0 CustID, '' PriceList, 
		'POS Sales Data' Narration, '' OGP, sum(totalqty) TotalQty, SUM(TotalAmount) Amount, 
		0 Tax, 0 AddTax, sum(TotalDisc) Disc, SUM(TotalAmount-TotalDisc) TotAmt, 0 Posted, 
		'POS' AuditUser, getdate() AuditTime
	from #TempSales 
	where DocDate=@date and BranchID=@locid
	group by BranchID, DocDate
	
	insert into PSSALED
		(LocID, DocNo, ItemID, Unit, Conver, Qty, Rate, Amount, Disc, Tax, TaxAmt, TotAmount, 
			SrNo, EngNo, Cost, CostAmt, TaxPer1, TaxAmt1, TaxAcc1)
	select BranchID, @docno, a.ItemID, b.StockUnit, 1 Conver, TotalQty, 
		case when TotalQty=0 then 0 else round(TotalAmount/TotalQty,4) end Rate, TotalAmount, TotalDisc,
		0 Tax, 0 TaxAmt, TotalAmount-TotalDisc TotAmount,
		'' SrNo, '' EngNo, 0 Cost, 0 CostAmt, 0 TaxPer1, 0 TaxAmt1, '' TaxAcc1
	from #TempSales a left outer join ICITEM b on a.ItemID=b.ItemId
	where DocDate=@date and BranchID=@locid

	select * from PSSALEH where DocDate=@date and LocID=@locid
	select a.* from pssaled a inner join pssaleh b on a.locid=b.locid and a.docno=b.docno where b.docdate=@date and b.locid=@locid	
end"

		Return script

	End Function

End Class
