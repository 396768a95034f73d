Imports System.Data.SqlClient
Imports NorvaRix

' The sale, HOLD, the FBR invoice number (from stubs/FBR on port 8524),
' advance slips and their listing, customer queries and visitors, each opened by its T-Code and
' worked through the form's own controls against a fresh database; then the sale's totals rules
' and its save checks.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SalesTests
    ''' <summary>
    ''' Name of the test database from Setup; Scalar and Rows connect to it directly to seed and
    ''' check rows.
    ''' </summary>
    Private db As String
    ''' <summary>
    ''' Made without a preset answer; CloseForms fails the test if any message was caught, so tests
    ''' that expect one clear Texts after checking it.
    ''' </summary>
    Private boxes As MsgBoxes

    <SetUp>
    Public Sub Setup()
        db = TestDb.Open("sale")
        boxes = New MsgBoxes()
        Exec("update setup set SalesTax = 17")
        ' Taxed at 17 with the tax inside the rate: 1170 holds 170 tax, as 1170 / 1.17 = 1000; the
        ' 50 between SRate and DiscountPrice becomes a line discount, 100 for two pieces.
        Exec("insert into mf (ItemID, Descp, SRate, DiscountPrice, Unit, TaxPer) values ('A1', 'Shirt', 1170, 1120, 'PCS', 17)")
        ' Rate 0 and listed under brand 7, so scanning it asks for the rate (see Scan) and the
        ' saved line carries BrandID 7.
        Exec("insert into mf (ItemID, Descp, SRate, DiscountPrice, Unit, TaxPer) values ('B1', 'Shoe', 0, 0, 'PCS', 17)")
        Exec("insert into mf (ItemID, Descp, SRate, DiscountPrice, Unit, TaxPer) values ('C1', 'Cap', 1000, 0, 'PCS', 0)")
        Exec("insert into Brands (BrandID, BrandName) values (7, 'Outlet')")
        Exec("insert into BrandItems (ItemID, BrandID, Descp) values ('B1', 7, 'Shoe')")
        Exec("insert into users (UserID, UserName) values ('S1', 'Sam')")
        Exec("insert into modes (stype) values ('CARD')")
        ' Inserted without a column list, so values follow the table's column order; the tests
        ' treat 1 as ten percent, 2 as 50 off and 3 as an amount typed in the remarks.
        Exec("insert into Discounts values (1, 'Ten percent', 10, 0, '2000-01-01', '2099-12-31')")
        Exec("insert into Discounts values (2, 'Fifty off', 0, 50, '2000-01-01', '2099-12-31')")
        Exec("insert into Discounts values (3, 'Manual', 0, 0, '2000-01-01', '2099-12-31')")
        ' Each discount is granted to admin, the user Discount() authorises with.
        Exec("insert into DiscountUsers values (1, 'admin'), (2, 'admin'), (3, 'admin')")
    End Sub

    <TearDown>
    Public Sub CloseForms()
        ' Copied before the forms close so the check covers what the test itself raised; the
        ' assert comes after Dispose so a failure still cleans up.
        Dim shown = boxes.Texts.ToList()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            ' The main form is hidden rather than closed, because closing it asks whether to exit
            ' the application, as SecurityTests checks.
            If TypeOf f Is frmMain Then f.Hide() Else If f.Visible Then f.Close()
        Next
        boxes.Dispose()
        Assert.IsEmpty(shown, "message boxes")
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(TestDb.ConnectionString(db)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Exec(sql As String)
        Scalar(sql)
    End Sub

    ' The rows of a query: fields joined by "|", rows by ";".
    Private Function Rows(sql As String) As String
        Dim t As New DataTable
        Using adp As New SqlDataAdapter(sql, TestDb.ConnectionString(db))
            adp.Fill(t)
        End Using
        ' For example A1|2|1170 for one row; a null field leaves nothing after its bar, as in the
        ' trailing bar of the msale check.
        Return String.Join(";", t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    Private Function Opened(Of T As Form)(code As String) As T
        ' OpenTCode's reply must be the code followed by " opened."; Last takes the newest form of
        ' that type, since HOLD leaves an earlier sale form open.
        Assert.AreEqual(code & " opened.", OpenTCode(code))
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    ' Types into a grid cell (row -1: the new row) and presses Enter: the cell goes down a row, or
    ' the edit ends on the last row (the grid goes on to the next new row after a new row's edit).
    Private Sub Type(g As DataGridView, row As Integer, col As String, text As String)
        g.CurrentCell = g.Rows(If(row < 0, g.NewRowIndex, row)).Cells(col)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        ' Moving the current cell down commits the edit as Enter would; on the new row or the last
        ' row there is no row to move to, so EndEdit commits instead.
        If row < 0 OrElse row = g.RowCount - 1 Then g.EndEdit() Else g.CurrentCell = g.Rows(row + 1).Cells(col)
    End Sub

    ' Scans a barcode into the new row; a brand item's rate prompt (an input box titled "Rate") is
    ' answered with brandRate.
    Private Sub Scan(f As frmSales, barcode As String, Optional brandRate As String = Nothing)
        ' Ticks on the UI thread while the rate prompt runs modally: it fills the prompt's first
        ' text box and sets DialogResult OK, which closes the dialog and lets the scan go on.
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Text = "Rate")
                                   If box Is Nothing Then Exit Sub
                                   box.Controls.OfType(Of TextBox).First().Text = brandRate
                                   box.DialogResult = DialogResult.OK
                               End Sub
        ' Started only when a rate is passed; items outside a brand are scanned without it.
        If brandRate IsNot Nothing Then watch.Start()
        Type(f.grdSales, -1, "ItemID", barcode)
        ' Disposed once Type returns, after the prompt has closed and the row is filled.
        watch.Dispose()
    End Sub

    Private Function AdvanceSlip(person As String, amount As Integer) As Integer
        Dim no = CInt(Scalar("select isnull(max(slipno), 0) + 1 from slips"))
        Exec("insert into slips (gcode, [type], slipno, [DATE], DNO, PERSON, AMOUNT, USERNAME, STYPE) values (1, 'T', " &
             no & ", '" & Format(Today, "yyyy-MM-dd") & "', 0, '" & person & "', " & amount & ", 'admin', 'CASH')")
        Return no
    End Function

    ' Ctrl+H panel: slip type and number, then Add.
    Private Sub Adjust(f As frmSales, slipNo As Integer)
        ' The menu item toggles the panel, so it is clicked only when the panel is collapsed; a
        ' second click would hide it again.
        If f.SplitContainer1.Panel2Collapsed Then f.ShowHideDiscountAdjustmentOptionsToolStripMenuItem.PerformClick()
        f.txtSlipNo.Text = slipNo.ToString
        f.cboSlipType.SelectedValue = "T"
        f.btnAddAdj.PerformClick()
    End Sub

    ' Ctrl+H panel: discount, authorising user and password (remarks: a manual amount), then Add.
    Private Sub Discount(f As frmSales, id As Integer, Optional remarks As String = "")
        If f.SplitContainer1.Panel2Collapsed Then f.ShowHideDiscountAdjustmentOptionsToolStripMenuItem.PerformClick()
        f.cboDisc.SelectedValue = id
        ' admin with password admin matches the DiscountUsers rows and the admin account's
        ' password.
        f.cboUser.SelectedValue = "admin"
        f.txtPswd.Text = "admin"
        ' Set on every call, so remarks from an earlier discount never carry over.
        f.txtRemarks.Text = remarks
        f.btnAddDisc.PerformClick()
    End Sub

    Private Sub Fbr(posID As String, uri As String)
        ' Reads the saved settings first so only the FBR fields change and the rest are saved back
        ' as they were.
        Dim s = New MyXml().GetData()
        s.FBR_Check = True
        s.FBR_POSID = posID
        s.FBR_REST_Uri = uri
        Call New MyXml().Save(s)
    End Sub

    <Test>
    Public Sub SaleWithBrandRateLineDiscountSlipAndCash()
        Dim slip = AdvanceSlip("Ann", 200)
        Dim f = Opened(Of frmSales)("S01")
        Dim bill = CInt(f.txtDocID.Text)
        f.cboSalePerson.SelectedValue = "S1"
        Scan(f, "A1")
        Type(f.grdSales, 0, "Qty1", "2")
        Scan(f, "B1", "300")
        Adjust(f, slip)
        Discount(f, 2)
        ' Qty 2 + 1 = 3; amount 2340 + 300 = 2640; discount 100 on the line + 50 fixed = 150; net
        ' 2640 - 150 - 200 = 2290; tax 340 less the tax share of the 150 discount, 150 - round(150
        ' / 1.17) = 22, gives 318.
        Assert.AreEqual({3, 2640, 150, 200, 2290, 318}, {f.txtTotalQty.Value, f.txtTotalAmt.Value, f.txtTotalDisc.Value, f.txtTotalAdv.Value, f.txtNetAmt.Value, f.txtTotalTax.Value})
        f.txtCash.Text = "2300"
        Assert.AreEqual(10, f.txtBalance.Value)
        f.btnSave.PerformClick()

        ' Disc holds the whole 150; FBR is off, so no invoice number is stored.
        Assert.AreEqual("CASH|150|2300|S1|admin|", Rows("select ModeOfPayment, Disc, CashRcvd, SalePerson, UserName, FBR_InvoiceNo from msale where DocId = " & bill))
        ' B1 keeps the prompted rate 300, its BrandID 7 and no tax, while A1's tax stays 340 as
        ' computed on the full amount.
        Assert.AreEqual("A1|2|1170|2340|100|2240|340|0;B1|1|300|300|0|300|0|7", Rows("select ItemId, Qty, Rate, Amount, Discount, NetAmount, TaxAmt, BrandID from dsale where DocId = " & bill & " order by ItemId"))
        Assert.AreEqual(50.0, Scalar("select Amount from DiscountDetail where DocId = " & bill & " and DiscountID = 2 and UserID = 'admin'"))
        Assert.AreEqual(200.0, Scalar("select Amount from AdjustedDetail where DocID = " & bill & " and SlipType = 'T' and SlipNo = " & slip))
        Assert.AreEqual(bill, Scalar("select adjdno from slips where [type] = 'T' and slipno = " & slip))
        ' After saving, the form moves to the next bill number and leaves only the grid's new row.
        Assert.AreEqual(bill + 1, CInt(f.txtDocID.Text))
        Assert.AreEqual(1, f.grdSales.Rows.Count)
    End Sub

    <Test>
    Public Sub HoldKeepsTheSaleAndOpensAnother()
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "C1")
        f.tsmHold.PerformClick()
        Dim other = Application.OpenForms.OfType(Of frmSales).Last()
        Assert.AreNotSame(f, other)
        Assert.AreEqual(1000, f.txtTotalAmt.Value)
        Assert.AreEqual(0, other.txtTotalAmt.Value)
    End Sub

    <Test>
    Public Sub FbrInvoiceNumberOnTheBillAndThePosFeeInTheNet()
        Fbr("123456", "http://localhost:8524/api/IMSFiscal/GetInvoiceNumberByModel")
        Dim f = Opened(Of frmSales)("S01")
        Dim bill = CInt(f.txtDocID.Text)
        Scan(f, "C1")
        ' 1000 + 1: with FBR on, the POS fee of 1 is added to the net.
        Assert.AreEqual(1001, f.txtNetAmt.Value)
        f.txtCash.Text = "1001"
        f.btnSave.PerformClick()
        ' The number must start with the POS ID followed by today's date as yyMMdd.
        StringAssert.StartsWith("123456" & Format(Now, "yyMMdd"), CStr(Scalar("select FBR_InvoiceNo from msale where DocId = " & bill)))
    End Sub

    <Test>
    Public Sub SaveRefusedWhenTheFbrServiceIsDown()
        ' Port 8599 instead of 8524, so the invoice number request fails.
        Fbr("123456", "http://localhost:8599/api/IMSFiscal/GetInvoiceNumberByModel")
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "C1")
        f.txtCash.Text = "1001"
        f.btnSave.PerformClick()
        StringAssert.StartsWith("FBR invoice not generated", boxes.Texts.Last())
        Assert.AreEqual(0, Scalar("select count(*) from msale"))
        boxes.Texts.Clear()
    End Sub

    <Test>
    Public Sub AdvanceSlipSaved()
        Dim f = Opened(Of frmAdvance)("S02")
        Dim no = CInt(f.txtSlipNo.Text)
        f.txtPerson.Text = "Ann"
        f.txtPhone.Text = "0300"
        f.txtAmount.Text = "500"
        f.cboModeOfPayment.SelectedValue = "CASH"
        f.btnSave.PerformClick()
        Assert.AreEqual("Ann|0300|500|admin|CASH", Rows("select PERSON, PHONENO, AMOUNT, USERNAME, STYPE from slips where [type] = 'T' and slipno = " & no))
        Assert.AreEqual(no + 1, CInt(f.txtSlipNo.Text))
    End Sub

    <Test>
    Public Sub AdvancesListedWithTypeAndUser()
        AdvanceSlip("Ann", 200)
        AdvanceSlip("Bob", 300)
        Dim f = Opened(Of frmAdvancesList)("R01")
        ' Lower-case bob still finds Bob, and Ann's slip is left out.
        f.txtPerson.Text = "bob"
        f.btnRef.PerformClick()
        Assert.AreEqual(1, f.grdSlips.Rows.Count)
        Dim r = f.grdSlips.Rows(0)
        Assert.AreEqual({"Bob", "300", "T", "admin"}, {r.Cells("person").Value.ToString, r.Cells("Amount").Value.ToString, r.Cells("Type").Value.ToString, r.Cells("Username").Value.ToString})
    End Sub

    <Test>
    Public Sub ComplaintSavedWithItemOfTheBill()
        Exec("insert into complaint_types values (1, 'Size'), (2, 'Colour')")
        ' Bill 5 holds only A1, so the item list offers Shirt at index 0.
        Exec("insert into msale (DocId, BranchId, DocDate) values (5, 1, '2024-01-01')")
        Exec("insert into dsale (DocId, BranchId, ItemId, Qty) values (5, 1, 'A1', 1)")
        Dim f = Opened(Of frmComplaints)("S04")
        f.cboType.SelectedValue = 2
        f.txtCustomer.Text = "Ann"
        f.txtContact.Text = "0300"
        f.txtBillNo.Text = "5"
        f.cboItemDesc.SelectedIndex = 0
        f.txtCustRemarks.Text = "Faded"
        f.btnAdd.PerformClick()
        ' The first complaint gets DocID 1; type 2 is Colour and the item is A1's description.
        Assert.AreEqual("1|2|Ann|0300|5|Shirt|Faded", Rows("select DocID, Type, Customer, Contact, BillNo, ItemDesc, CustRemarks from complaints"))
        Assert.AreEqual(1, CType(f.ComplaintsBindingSource.DataSource, DataTable).Rows.Count)
    End Sub

    <Test>
    Public Sub VisitorSaved()
        Dim f = Opened(Of frmVisitors)("V01")
        f.BindingNavigatorAddNewItem.PerformClick()
        Type(f.VisitorsDataGridView, 0, "VisitorName", "Ann")
        ' The contact is still being typed when Save is pressed.
        f.VisitorsDataGridView.CurrentCell = f.VisitorsDataGridView("Contact", 0)
        f.VisitorsDataGridView.BeginEdit(True)
        f.VisitorsDataGridView.EditingControl.Text = "0300"
        ' Save has to pick up the unfinished cell edit for 0300 to reach the table.
        f.VisitorsBindingNavigatorSaveItem.PerformClick()
        Assert.AreEqual("Ann|0300", Rows("select VisitorName, Contact from visitors"))
    End Sub

    <Test>
    Public Sub TaxReportTakesTheBillDiscountOnce()
        Exec("insert into msale (DocId, BranchId, DocDate, Disc, Stax, FBR_InvoiceNo) values (5, 1, '" & Format(Today, "yyyy-MM-dd") & "', 10, 17, 'INV5')")
        Exec("insert into dsale (DocId, BranchId, ItemId, Qty, Rate, Amount, NetAmount, TaxAmt) values (5, 1, 'A1', 1, 1170, 1170, 1170, 170), (5, 1, 'C1', 1, 1000, 1000, 1000, 0)")
        Opened(Of frmTaxRpt)("R07").btnPreview.PerformClick()
        Dim dt As DataTable = Application.OpenForms.OfType(Of frmReport).Last().rptViewer.LocalReport.DataSources(0).Value
        ' Date columns are dropped since DocDate is today; 2170 = 1170 + 1000, 170 is the summed
        ' tax, and the bill's Disc 10 appears once, not once per line.
        Assert.AreEqual("5|17|INV5|2170|170|10|1", String.Join("|", dt.Rows.Cast(Of DataRow).Single().ItemArray.Where(Function(v) Not TypeOf v Is Date)))
    End Sub

    <Test>
    Public Sub PercentDiscountIsTakenAfterSlipsAndFixedDiscounts()
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "C1")
        Adjust(f, AdvanceSlip("Ann", 200))
        Discount(f, 2)
        Discount(f, 1)
        ' The percent is taken on what remains after the slip and fixed discount: (1000 - 200 -
        ' 50) x 10% = 75, so discount 50 + 75 = 125 and net 1000 - 125 - 200 = 675.
        Assert.AreEqual(125, f.txtTotalDisc.Value)
        Assert.AreEqual(675, f.txtNetAmt.Value)
    End Sub

    <Test>
    Public Sub ManualDiscountTakesItsTaxShareOffTheTax()
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "A1")
        Discount(f, 3, "117")
        ' Line discount 50 and 117 typed in the remarks: 167, of which 167 - round(167 / 1.17) = 24 is tax.
        Assert.AreEqual(167, f.txtTotalDisc.Value)
        ' 170 tax on A1 less 24 gives 146.
        Assert.AreEqual(146, f.txtTotalTax.Value)
    End Sub

    <Test>
    Public Sub SlipsAboveTheBillIssueACreditSlipToTheCustomer()
        Dim slip = AdvanceSlip("Ann", 1500)
        Dim f = Opened(Of frmSales)("S01")
        Dim bill = CInt(f.txtDocID.Text)
        Scan(f, "C1")
        Adjust(f, slip)
        ' 1000 - 1500: the slip exceeds the bill by 500, so no cash is needed.
        Assert.AreEqual(-500, f.txtNetAmt.Value)
        f.btnSave.PerformClick()
        Assert.AreEqual({"Customer must be entered for credit slip issuing."}, boxes.Texts)
        boxes.Texts.Clear()
        f.txtCustName.Text = "Ann"
        f.btnSave.PerformClick()
        ' The 500 left over is issued as a credit slip, type C, to the customer and tied to the
        ' bill by DNO.
        Assert.AreEqual("Ann|500", Rows("select PERSON, AMOUNT from slips where [type] = 'C' and DNO = " & bill))
        Assert.AreEqual(bill, Scalar("select adjdno from slips where [type] = 'T' and slipno = " & slip))
    End Sub

    <Test>
    Public Sub UnknownCustomerIDClearsTheNameAndEnterOnTheLastQuantityStays()
        Exec("insert into Customers (CustID, CustName) values ('5', 'Ann')")
        Dim f = Opened(Of frmSales)("S01")
        ' Calls the protected OnLostFocus through reflection, raising LostFocus on txtCustID
        ' without moving focus; the checks below expect the ID to be looked up then.
        Dim leave = Sub() GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtCustID, {EventArgs.Empty})
        f.txtCustID.Text = "5"
        leave()
        Assert.AreEqual("Ann", f.txtCustName.Text)
        f.txtCustID.Text = "6"
        leave()
        Assert.AreEqual("", f.txtCustName.Text)
        ' Scan -> Qty mode: Enter in the last row's quantity (the grid's KeyDown) keeps the cell.
        f.ScanQtyToolStripMenuItem.PerformClick()
        f.grdSales.CurrentCell = f.grdSales("Qty1", f.grdSales.RowCount - 1)
        ' Invokes the form's private KeyDown handler directly with Enter, rather than sending a
        ' key through the window.
        GetType(frmSales).GetMethod("grdSales_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.grdSales, New KeyEventArgs(Keys.Enter)})
        Assert.AreEqual(f.grdSales.RowCount - 1, f.grdSales.CurrentCell.RowIndex)
    End Sub

    <Test>
    Public Sub EmptyBillIsNotSaved()
        Opened(Of frmSales)("S01").btnSave.PerformClick()
        Assert.AreEqual({"Empty bill cannot be saved."}, boxes.Texts)
        boxes.Texts.Clear()
    End Sub

    <Test>
    Public Sub LessCashIsNotSaved()
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "C1")
        f.txtCash.Text = "500"
        f.btnSave.PerformClick()
        Assert.AreEqual({"You are receiving less amount."}, boxes.Texts)
        Assert.AreEqual(0, Scalar("select count(*) from msale"))
        boxes.Texts.Clear()
    End Sub

    <Test>
    Public Sub CardWithoutApprovalIsNotSaved()
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "C1")
        ' CARD comes from the modes row added in Setup; no approval is entered.
        f.cboModeOfPayment.SelectedValue = "CARD"
        f.txtCash.Text = "1000"
        f.btnSave.PerformClick()
        Assert.AreEqual({"Approval must be entered for other than cash."}, boxes.Texts)
        Assert.AreEqual(0, Scalar("select count(*) from msale"))
        boxes.Texts.Clear()
    End Sub

    <Test>
    Public Sub UnknownBarcodeIsRefused()
        Dim f = Opened(Of frmSales)("S01")
        Scan(f, "ZZ")
        Assert.AreEqual({"Invalid barcode scanned/entered."}, boxes.Texts)
        ' Besides the message, row 0 carries the error text and stays the current row.
        Assert.AreEqual("item not found.", f.grdSales.Rows(0).ErrorText)
        Assert.AreEqual(0, f.grdSales.CurrentCell.RowIndex)
        boxes.Texts.Clear()
    End Sub
End Class
