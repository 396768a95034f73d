' Stock movement, movement history, stock enquiry and barcode labels, each through its
' form on a fresh database.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StockTests
    ''' <summary>
    ''' Runs a query through the logged-in session.
    ''' </summary>
    Private Shared Function Data(sql As String) As DataTable
        Return NorvaRix.mSession.GetData(sql)
    End Function

    ''' <summary>Two locations, a transfer ('-', to a location), a vendor receipt ('+', ToLoc 0), a vendor, two items.</summary>
    Private Shared Sub Masters()
        ' Item 111 starts with SRate 100 and item 222 with 1250; the SRate update and barcode
        ' price checks rely on these values.
        TestDb.Open()
        NorvaRix.mSession.ExecuteNonQuery("insert into Locations values (1, 'Store'); insert into Locations values (2, 'Shop');
            insert into MovementTypes values (1, 'Transfer', '-', 1); insert into MovementTypes values (2, 'Receipt', '+', 0);
            insert into Vendors values (7, 'Acme');
            insert into mf (ItemID, Descp, SRate, Unit, ArticleNo, Deptt, TaxPer) values ('111', 'Soap', 100, 'PC', 'A-1', 'Bath', 0);
            insert into mf (ItemID, Descp, SRate, Unit, ArticleNo, Deptt, TaxPer) values ('222', 'Tea', 1250, 'PK', 'A-2', 'Food', 0)")
    End Sub

    ''' <summary>Types into a grid cell as a user does: edit, text, end edit.</summary>
    Private Shared Sub Enter(grd As DataGridView, row As Integer, col As String, text As String)
        ' Setting CurrentCell first makes BeginEdit open that cell's editor; EndEdit then commits
        ' the text so the form's cell handlers run.
        grd.CurrentCell = grd.Rows(row).Cells(col)
        grd.BeginEdit(True)
        grd.EditingControl.Text = text
        grd.EndEdit()
    End Sub

    ''' <summary>
    ''' Builds a document from location 1, with the given movement type, to location 2; each line is
    ''' an item code and then column/value pairs, e.g. {"111","Qty1","4","Rate","60"} enters ItemID
    ''' 111, then Qty1 4, then Rate 60.
    ''' </summary>
    Private Shared Function StockMove(mvt As Integer, lines As String()()) As NorvaRix.frmStockMove
        Dim frm As New NorvaRix.frmStockMove
        frm.Show()
        frm.cboFromLoc.SelectedValue = 1
        frm.cboMvtId.SelectedValue = mvt
        frm.cboToLoc.SelectedValue = 2
        For Each l In lines
            Dim r = frm.grdDet.Rows.Add()
            Enter(frm.grdDet, r, "ItemID", l(0))
            ' Step 2 walks the pairs: l(i) is a column name and l(i + 1) is its text; a line with
            ' only an item code adds no pairs.
            For i = 1 To l.Length - 1 Step 2
                Enter(frm.grdDet, r, l(i), l(i + 1))
            Next
        Next
        Return frm
    End Function

    <Test>
    Public Sub StockMoveSavesReceiptAndTransfer()
        Masters()
        Using boxes As New MsgBoxes(DialogResult.OK)
            ' A receipt (type 2) of 4 at cost 60 with vendor price 150.
            Dim frm = StockMove(2, {New String() {"111", "Qty1", "4", "Rate", "60", "Price", "150"}})
            ' Type 2 has ToLoc 0, so the to-location list is hidden and the vendor field is used
            ' instead.
            Assert.IsFalse(frm.cboToLoc.Visible)
            frm.txtVendorID.Text = "7"
            frm.btnSave.PerformClick()
            frm.Close()
            ' A quantity left at 0 and then corrected: the line is saved.
            frm = StockMove(1, {New String() {"111", "Qty1", "0", "Qty1", "3"}})
            Assert.IsTrue(frm.cboToLoc.Visible)
            Assert.IsFalse(frm.txtVendorID.Visible)
            ' The rate is filled with 60 from the earlier receipt, not with SRate.
            Assert.AreEqual(60, frm.grdDet.Rows(0).Cells("Rate").Value, "cost from the last receipt")
            frm.btnSave.PerformClick()
            frm.Close()
            ' The documents are numbered 1 and 2 in save order.
            Assert.AreEqual({"Document 1 has been saved successfully.", "Document 2 has been saved successfully."}, boxes.Texts.ToArray())
        End Using
        Dim m = Data("select DocId, FromLoc, ToLoc, MvtId, VendorID from ReturnMaster order by DocId")
        ' The receipt is stored with the to-location still 2 and vendor 7; the transfer stores
        ' vendor 0.
        Assert.AreEqual({1, 1, 2, 2, 7}, m.Rows(0).ItemArray)
        Assert.AreEqual({2, 1, 2, 1, 0}, m.Rows(1).ItemArray)
        Dim d = Data("select DocId, ItemCode, Qty, Rate, Amount, price from ReturnDetail order by DocId")
        ' Amount is Qty times Rate: 4 x 60 = 240 and 3 x 60 = 180.
        Assert.AreEqual({1, "111", 4.0, 60.0, 240.0, 150.0}, d.Rows(0).ItemArray)
        Assert.AreEqual({2, "111", 3.0, 60.0, 180.0, 150.0}, d.Rows(1).ItemArray)
        ' SRate rose from 100 to the receipt's price of 150.
        Assert.AreEqual(150, Data("select SRate from mf where ItemID='111'").Rows(0)(0), "vendor price updates srate")
    End Sub

    <Test>
    Public Sub StockMoveRefusesEmptyDocumentAndMissingVendor()
        Masters()
        Using boxes As New MsgBoxes(DialogResult.OK)
            ' No lines at all gives the empty-document message; a line with only an item code and
            ' no vendor gives the vendor message instead.
            Dim frm = StockMove(2, {})
            frm.btnSave.PerformClick()
            frm.Close()
            frm = StockMove(2, {New String() {"111"}})
            frm.btnSave.PerformClick()
            frm.Close()
            Assert.AreEqual({"Empty document cannot be saved.", "Vendor is invalid."}, boxes.Texts.ToArray())
        End Using
        ' Neither refused attempt may write a ReturnMaster row.
        Assert.AreEqual(0, Data("select * from ReturnMaster").Rows.Count)
    End Sub

    ''' <summary>A transfer 1->2 of 5, a receipt of 3 into 1 (document ToLoc 2), a sale of 2, all on the given day.</summary>
    Private Shared Sub Movements(day As String)
        ' The positional inserts rely on the tables' column order; day is spliced in as yyyy-MM-dd
        ' text.
        NorvaRix.mSession.ExecuteNonQuery("insert into ReturnMaster values (1, '" & day & "', 1, 2, 1, '', 0, '');
            insert into ReturnDetail values (1, '111', 5, 60, 300, 100, '', '');
            insert into ReturnMaster values (2, '" & day & "', 1, 2, 2, '', 7, 'Acme');
            insert into ReturnDetail values (2, '111', 3, 60, 180, 100, '', '');
            insert into MSale (DocId, BranchId, DocDate, Disc) values (1, 1, '" & day & "', 0);
            insert into DSale (DocId, BranchId, ItemId, Qty, Rate, Amount) values (1, 1, '111', 2, 100, 200)")
    End Sub

    Private Shared Function History(summary As Boolean, Optional loc As Object = Nothing) As Microsoft.Reporting.WinForms.LocalReport
        Dim frm As New NorvaRix.frmStockMoveSum
        frm.Show()
        ' The location filter is set only when one is given; otherwise the form's default is kept.
        If loc IsNot Nothing Then frm.cboFromLoc.SelectedValue = loc
        frm.chkSum.Checked = summary
        frm.btnPrev.PerformClick()
        frm.Close()
        ' Preview opens a frmReport; the last one open is taken and closed, and its LocalReport is
        ' returned so its data sources can be inspected.
        Dim rpt = Application.OpenForms.OfType(Of NorvaRix.frmReport).Last()
        rpt.Close()
        Return rpt.rptViewer.LocalReport
    End Function

    <Test>
    Public Sub HistoryDetailForTheDaysAndSummaryForAllDays()
        Masters()
        ' The shared movements go ten days back, and only a transfer of item 222 is added for
        ' today.
        Movements(Format(Today.AddDays(-10), "yyyy-MM-dd"))
        NorvaRix.mSession.ExecuteNonQuery("insert into ReturnMaster values (3, '" & Format(Today, "yyyy-MM-dd") & "', 1, 2, 1, '', 0, '');
            insert into ReturnDetail values (3, '222', 1, 900, 900, 1250, '', '')")
        ' With default filters the detail shows only today's transfer of 222, which appears twice:
        ' out of Store and mirrored into Shop.
        Dim rpt = History(False)
        Assert.AreEqual("NorvaRix.rptStockDetail.rdlc", rpt.ReportEmbeddedResource)
        Dim dt As DataTable = rpt.DataSources(0).Value
        Assert.AreEqual("dtStockSum", rpt.DataSources(0).Name)
        Assert.AreEqual({"222", "222"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("ItemCode")).ToArray())
        ' The summary for location 1 spans all days: the old transfer, receipt and sale plus
        ' today's transfer give 4 rows, all from Store.
        rpt = History(True, 1)
        Assert.AreEqual("NorvaRix.rptStockSum.rdlc", rpt.ReportEmbeddedResource)
        dt = rpt.DataSources(0).Value
        Assert.AreEqual(4, dt.Rows.Count, "every day, location Store only")
        Assert.IsTrue(dt.Rows.Cast(Of DataRow).All(Function(r) r("FromLocName").ToString = "Store"))
    End Sub

    <Test>
    Public Sub HistorySignsFollowStockEffectAndToLoc()
        Masters()
        Movements(Format(Today, "yyyy-MM-dd"))
        Dim dt As DataTable = History(False).DataSources(0).Value
        ' Each row becomes "MvtId:FromLoc>ToLoc=Qty/Amount" and is sorted, so the check ignores
        ' row order; the sale shows as type 99999 to location 0.
        Dim rows = dt.Rows.Cast(Of DataRow).Select(Function(r) r("MvtId") & ":" & r("FromLoc") & ">" & r("ToLoc") & "=" & r("Qty") & "/" & r("Amount")).OrderBy(Function(s) s).ToArray()
        ' Transfer '-' out of 1 and mirrored '+' into 2; receipt '+' into 1 with no mirror (type ToLoc 0); sale '-'.
        Assert.AreEqual({"1:1>2=-5/-300", "1:2>1=5/300", "2:1>2=3/180", "99999:1>0=-2/-200"}, rows)
    End Sub

    <Test>
    Public Sub StocksFindsStockRows()
        TestDb.Open()
        ' Item 8001 is stocked in both locations, and 8002 only in Store.
        NorvaRix.mSession.ExecuteNonQuery("insert into iciloc values ('1', '8001', 'Store', 'ST', 'Soap bar', '', 'PC', 6, 600);
            insert into iciloc values ('1', '8002', 'Store', 'ST', 'Tea pack', '', 'PK', 2, 90);
            insert into iciloc values ('2', '8001', 'Shop', 'SH', 'Soap bar', '', 'PC', 1, 100)")
        Dim frm As New NorvaRix.frmStocks
        frm.Show()
        ' Lower-case "soap" matches "Soap bar" in both locations.
        frm.txtDescp.Text = "soap"
        frm.btnRef.PerformClick()
        Dim dt As DataTable = frm.grdStock.DataSource
        Assert.AreEqual({"Store", "Shop"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("LOCDESC")).ToArray())
        frm.txtDescp.Text = ""
        ' Clearing the description leaves the item code as the only filter, and the whole row
        ' comes back with quantity and value as doubles.
        frm.txtItemID.Text = "8002"
        frm.btnRef.PerformClick()
        dt = frm.grdStock.DataSource
        Assert.AreEqual({"1", "8002", "Store", "ST", "Tea pack", "", "PK", 2.0, 90.0}, dt.Rows(0).ItemArray)
        frm.Close()
    End Sub

    <Test>
    Public Sub BarcodesWriteLabelCommands()
        Masters()
        ' The printer name saved here is also the name of the file the label commands are read
        ' from.
        Call New NorvaRix.MyXml().Save(New NorvaRix.Setup_Info With {.TSCPrinter = "TSC-01"})
        Dim frm As New NorvaRix.frmBarcodes
        frm.Show()
        For Each l In {New String() {"111", "2"}, New String() {"222", "3"}}
            ' Each field is focused before its text is typed, as a user moves through them, and
            ' then Add takes the line.
            frm.txtBarcode.Focus()
            frm.txtBarcode.Text = l(0)
            frm.txtQty.Focus()
            frm.txtQty.Text = l(1)
            frm.btnAdd.PerformClick()
        Next
        frm.btnPrint.PerformClick()
        frm.Close()
        ' A fixed header comes first; then each label has CLS, a barcode of the item code, the
        ' price from SRate with a thousands separator (1250 as "1,250"), the description, and
        ' PRINT 1,n where n is the quantity entered.
        Assert.AreEqual({"SIZE 50 mm, 25 mm", "SPEED 4", "DENSITY 8", "DIRECTION 1", "SET TEAR ON", "CODEPAGE UTF-8",
            "CLS", "BARCODE 30,30,""128"",80,1,0,2,2,""111""", "TEXT 240,130,""0"",0,10,8,""Price: 100""", "WINDOWSFONT 30,165,18,0,0,0,""Arial"",""Soap""", "PRINT 1,2",
            "CLS", "BARCODE 30,30,""128"",80,1,0,2,2,""222""", "TEXT 240,130,""0"",0,10,8,""Price: 1,250""", "WINDOWSFONT 30,165,18,0,0,0,""Arial"",""Tea""", "PRINT 1,3"},
            IO.File.ReadAllLines("TSC-01.txt"))
    End Sub
End Class
