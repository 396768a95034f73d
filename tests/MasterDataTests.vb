Imports System.Data.SqlClient
Imports NorvaRix

' Master data, listings, the finder and the tools: each opened by its T-Code
' and worked through the form's own controls against a fresh database.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MasterDataTests
    ''' <summary>
    ''' Name of this test's database as returned by TestDb.Open; Scalar and Exec connect to it
    ''' directly.
    ''' </summary>
    Private db As String
    ''' <summary>
    ''' Collects message-box texts for the whole test; CloseForms asserts the list is empty, so a
    ''' test that expects a box must clear Texts.
    ''' </summary>
    Private boxes As MsgBoxes

    <SetUp>
    Public Sub Setup()
        db = TestDb.Open("md")
        boxes = New MsgBoxes()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        ' ToList copies the list first because closing a form changes OpenForms during the loop;
        ' frmMain is only hidden so later tests can use it again.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is frmMain Then f.Hide() Else If f.Visible Then f.Close()
        Next
        boxes.Dispose()
        Assert.IsEmpty(boxes.Texts, "message boxes")
    End Sub

    ''' <summary>
    ''' Reads one value over a connection of its own, separate from the program's session.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(TestDb.ConnectionString(db)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Exec(sql As String)
        Using cn As New SqlConnection(TestDb.ConnectionString(db)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Checks OpenTCode's reply, then returns the newest open form of type T, since Last is the one
    ''' just opened even when older ones remain.
    ''' </summary>
    Private Function Opened(Of T As Form)(code As String) As T
        Assert.AreEqual(code & " opened.", OpenTCode(code))
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    ''' <summary>
    ''' T1 "Green tea" at 50 and T2 "Tea bags" at 150 both contain "tea"; C1 "Coffee" at 200 does
    ''' not. The listing and finder tests filter these three.
    ''' </summary>
    Private Sub Items()
        Exec("insert into mf (ItemID, Descp, SRate) values ('T1', 'Green tea', 50)")
        Exec("insert into mf (ItemID, Descp, SRate) values ('T2', 'Tea bags', 150)")
        Exec("insert into mf (ItemID, Descp, SRate) values ('C1', 'Coffee', 200)")
    End Sub

    Private Function Rows(g As DataGridView, col As String) As String
        ' Joins one column's values with commas, skipping the grid's blank new row.
        Return String.Join(",", g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(col).Value.ToString))
    End Function

    <Test>
    Public Sub ItemAddedFoundEditedAndAudited()
        Items()
        Dim f = Opened(Of frmItems)("M02")
        f.BindingNavigatorAddNewItem.PerformClick()
        ' Boxes are typed into (none of them left) or, for the tax rate, filled by Calc Tax Per.
        f.ItemIDTextBox.Text = "IT1"
        f.DescpTextBox.Text = "Green leaf"
        f.SRateTextBox.Text = "118"
        f.FixedTaxTextBox.Text = "18"
        ' SRate 118 with a fixed tax of 18 gives 18 / (118 - 18) * 100 = 18, the rate Calc Tax Per
        ' is expected to write.
        f.ButtonCalcPer.PerformClick()
        Assert.AreEqual("18", f.TaxPerTextBox.Text)
        f.DepttTextBox.Text = "Tea"
        f.MFBindingNavigatorSaveItem.PerformClick()
        Assert.AreEqual("18|Tea", String.Join("|", Scalar("select TaxPer from mf where ItemID = 'IT1'"), Scalar("select Deptt from mf where ItemID = 'IT1'")))
        f.BindingNavigatorAddNewItem.PerformClick()
        Assert.AreEqual("", f.ItemIDTextBox.Text & f.FixedTaxTextBox.Text, "a new row's boxes")

        f.txtFind.Text = "leaf"
        f.btnFind.PerformClick()
        Assert.AreEqual(1, f.MFBindingSource.Count)
        ' The second tab's grid must show only the row found by "leaf".
        f.TabControl1.SelectedIndex = 1
        Assert.AreEqual("IT1", Rows(f.MFDataGridView, "ItemID"))
        ' The edit is still in the focused box when Save is pressed.
        f.Activate()
        ' Focus plus the DoEvents loop lets focus actually land in the box, so Save must pick up
        ' an edit still pending in the focused control.
        f.DescpTextBox.Focus()
        For i = 1 To 10
            Application.DoEvents()
        Next
        f.DescpTextBox.Text = "Black tea"
        f.MFBindingNavigatorSaveItem.PerformClick()
        Assert.AreEqual("Black tea", Scalar("select Descp from mf where ItemID = 'IT1'"))
        ' The update is expected to be logged per column with old and new values, and the key
        ' written as column=value.
        Assert.AreEqual(1, Scalar("select count(*) from AuditLog where PK = 'ItemID=IT1' and LogType = 'U' and ColumnName = 'Descp' and OldValue = 'Green leaf' and NewValue = 'Black tea'"))
        Assert.AreEqual(1, Scalar("select count(*) from AuditLog where PK = 'ItemID=IT1' and LogType = 'I' and ColumnName = 'TaxPer'"))
    End Sub

    <Test>
    Public Sub BrandItemPickedWithFinderSaved()
        Items()
        Exec("insert into Brands (BrandID, BrandName) values (7, 'Acme')")
        Dim f = Opened(Of frmBrandItems)("M11")
        f.BindingNavigatorAddNewItem.PerformClick()
        ' Pick presses the form's Find button; its timer picks Coffee in the finder, which should
        ' fill ItemID C1 and Descp.
        Pick(f, "Coff")
        f.CommissionTextBox.Text = "2.5"
        f.cboBrandID.SelectedValue = 7
        f.BrandItemsBindingNavigatorSaveItem.PerformClick()
        Assert.AreEqual(1, Scalar("select count(*) from BrandItems where ItemID = 'C1' and Descp = 'Coffee' and BrandID = 7 and Commission = 2.5"))
    End Sub

    ' A row is added with the navigator, typed into the grid, and left for another row.
    <Test>
    Public Sub TableEditorAddsRows()
        Exec("insert into Brands (BrandID, BrandName) values (1, 'First')")
        Exec("insert into users (UserID, UserName) values ('S0', 'First')")
        ' Each entry holds the T-Code, the table, and the key and name for the new row; the same
        ' steps run for Brands and for users.
        For Each t In {({"M04", "Brands", "5", "Zeta"}), ({"M10", "users", "S1", "Sam"})}
            Dim f = Opened(Of frmData)(t(0))
            f.BindingNavigatorAddNewItem.PerformClick()
            ' Entering the new row at index 1 and then moving back to row 0 commits the row being
            ' left, as leaving a row does for a user.
            f.grdData.CurrentCell = f.grdData(0, 1)
            Dim r = f.grdData.Rows(1)
            r.Cells(0).Value = t(2)
            r.Cells(1).Value = t(3)
            f.grdData.CurrentCell = f.grdData(0, 0)
            f.btnSave.PerformClick()
            Assert.AreEqual("Data has been saved successfully.", f.sBar.Text)
            Dim cols = f.grdData.Columns
            ' The column names are taken from the grid, so the check reads whatever the first two
            ' columns of the form are.
            Assert.AreEqual(t(3), Scalar("select " & cols(1).Name & " from " & t(1) & " where " & cols(0).Name & " = '" & t(2) & "'"))
        Next
        ' A row whose key is taken is not saved, and Save says so.
        Dim d = Opened(Of frmData)("M04")
        d.BindingNavigatorAddNewItem.PerformClick()
        d.grdData.CurrentCell = d.grdData(0, 2)
        ' Key 1 already belongs to "First", so Save must fail and raise exactly one message box.
        d.grdData.Rows(2).Cells(0).Value = "1"
        d.grdData.Rows(2).Cells(1).Value = "Again"
        d.grdData.CurrentCell = d.grdData(0, 0)
        d.btnSave.PerformClick()
        Assert.AreNotEqual("Data has been saved successfully.", d.sBar.Text)
        Assert.AreEqual(1, boxes.Texts.Count)
        ' Cleared so the empty check in CloseForms passes.
        boxes.Texts.Clear()
    End Sub

    <Test>
    Public Sub DiscountUserAddedAndRemoved()
        Exec("insert into Discounts (DiscountID, Discount, Per, Amount) values (3, 'Staff', 10, 0)")
        Dim f = Opened(Of frmDiscUsers)("M06")
        f.cboDisc.SelectedValue = 3
        f.cboUser.SelectedValue = "admin"
        f.btnAdd.PerformClick()
        Assert.AreEqual(1, Scalar("select count(*) from DiscountUsers where DiscountID = 3 and UserID = 'admin'"))
        Assert.AreEqual("admin", Rows(f.grdDiscUsers, "UserID"))
        f.btnDel.PerformClick()
        Assert.AreEqual(0, Scalar("select count(*) from DiscountUsers"))
        Assert.AreEqual("", Rows(f.grdDiscUsers, "UserID"))
    End Sub

    <Test>
    Public Sub PastedRowsSavedIntoTable()
        Exec("insert into Brands (BrandID, BrandName) values (10, 'Old')")
        Dim f = Opened(Of frmCopyCB)("MD06")
        f.cboTable.SelectedItem = "Brands"
        ' Two tab-separated rows: key 10 already exists as "Old" and is expected to be
        ' overwritten, while 11 is added.
        Clipboard.SetText("10" & vbTab & "Alpha" & vbCrLf & "11" & vbTab & "Beta" & vbCrLf)
        f.btnCheck.PerformClick()
        Assert.AreEqual(2, f.grdDet.Rows.Count)
        f.btnSave.PerformClick()
        Assert.AreEqual("Alpha", Scalar("select BrandName from Brands where BrandID = 10"))
        Assert.AreEqual("Beta", Scalar("select BrandName from Brands where BrandID = 11"))
    End Sub

    ' Opens a listing and applies one filter row the way the user sets it.
    Private Function Listing(code As String) As frmFinder
        Dim f = Opened(Of frmFinder)(code)
        ' Unchecked so that the results come from the Find that Filter presses.
        f.chkAutoRefresh.Checked = False
        Return f
    End Function

    ''' <summary>
    ''' Sets the first filter row, presses Find and requires the status "Ready."; each call replaces
    ''' that row, as the results in FinderFilterBuilding show.
    ''' </summary>
    Private Sub Filter(f As frmFinder, by As String, type As String, text As String)
        f.cboFilterBy.SelectedItem = by
        f.cboFilterType.SelectedItem = type
        f.txtFilter.Text = text
        f.cmdFind.PerformClick()
        Assert.AreEqual("Ready.", f.lblStatus.Text)
    End Sub

    <Test>
    Public Sub ItemsListingFiltersAndExportsToExcel()
        Items()
        Dim f = Listing("R02")
        Assert.AreEqual("Items Listing", f.Text)
        Filter(f, "Keywords", "Contains", "tea")
        Assert.AreEqual("T1,T2", Rows(f.lstFinder, "ItemID"))
        ' SRate >= 150 gives T2 (150) and C1 (200); the earlier keyword filter no longer applies.
        Filter(f, "SRate", ">=", "150")
        Assert.AreEqual("T2,C1", Rows(f.lstFinder, "ItemID"))

        f.ExportToExcelToolStripMenuItem.PerformClick()
        ' The export is expected to open a form titled "Excel - Sheet1" with one grid whose first
        ' row holds the headers, so data starts at row 1.
        Dim sheet = Application.OpenForms.Cast(Of Form).Last(Function(x) x.Text = "Excel - Sheet1")
        Dim g = sheet.Controls.OfType(Of DataGridView).Single()
        Assert.AreEqual("ItemID", g(0, 0).Value)
        Assert.AreEqual("T2", g(0, 1).Value)
        Assert.AreEqual("C1", g(0, 2).Value)
        Assert.AreEqual("Coffee", g(1, 2).Value)
        sheet.Close()
    End Sub

    <Test>
    Public Sub UserSalesListing()
        Items()
        Exec("insert into MSale (DocId, BranchId, DocDate, UserName) values (1, 1, '2024-05-01', 'admin')")
        ' The two lines of sale 1 carry different UserID values, so filtering on bob should leave
        ' only Coffee.
        Exec("insert into DSale (DocId, BranchId, ItemId, Qty, Rate, Amount, UserID) values (1, 1, 'T1', 2, 50, 100, 'ann')")
        Exec("insert into DSale (DocId, BranchId, ItemId, Qty, Rate, Amount, UserID) values (1, 1, 'C1', 1, 200, 200, 'bob')")
        Dim f = Listing("R06")
        Assert.AreEqual("User Sales", f.Text)
        Filter(f, "UserID", "=", "bob")
        Assert.AreEqual("Coffee", Rows(f.lstFinder, "Descp"))
    End Sub

    <Test>
    Public Sub AuditLogListing()
        Items()
        ' C1's price is changed from 200 to 210 through the program's data layer, which is
        ' expected to write the audit row listed below.
        Dim dt = DLPOS.MF.GetDataByItemID("C1")
        dt.Rows(0)("SRate") = 210
        DLPOS.MF.Save(dt)
        Dim f = Listing("LOG")
        Assert.AreEqual("Audit Logging", f.Text)
        Filter(f, "PK", "=", "ItemID=C1")
        Assert.AreEqual("200", Rows(f.lstFinder, "OldValue"))
        Assert.AreEqual("210", Rows(f.lstFinder, "NewValue"))
    End Sub

    ' Picks the item whose Descp starts with the text in the finder that frmBrandItems' button
    ' opens; inFinder runs there first.
    Private Sub Pick(b As frmBrandItems, descp As String, Optional inFinder As Action(Of frmFinder) = Nothing)
        ' btnFind opens the finder modally, so the work inside it runs from a 200 ms timer that
        ' waits until a visible frmFinder exists and then stops itself.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmFinder).FirstOrDefault()
                               If f Is Nothing OrElse Not f.Visible Then Exit Sub
                               t.Stop()
                               f.chkAutoRefresh.Checked = False
                               Filter(f, "Descp", "Starts With", descp)
                               If inFinder IsNot Nothing Then inFinder(f)
                               f.btnSelect.PerformClick()
                           End Sub
        t.Start()
        b.btnFind.PerformClick()
    End Sub

    <Test>
    Public Sub FinderReturnsValuesAndCopies()
        Items()
        Dim b = Opened(Of frmBrandItems)("M11")
        Dim copied As String = Nothing
        Pick(b, "Coff", Sub(f)
                            f.CopyToolStripMenuItem.PerformClick()
                            copied = Clipboard.GetText()
                        End Sub)
        Assert.AreEqual("C1", b.ItemIDTextBox.Text)
        Assert.AreEqual("Coffee", b.DescpTextBox.Text)
        ' The copy is expected to be tab-separated, with a header line of column names.
        StringAssert.StartsWith("ItemID" & vbTab & "Descp" & vbTab & "SRate", copied)
        StringAssert.Contains("C1" & vbTab & "Coffee" & vbTab & "200", copied)
    End Sub

    ' Keywords look through every text column; a column filter through that column only; the
    ' second row is joined with AND.
    <Test>
    Public Sub FinderFilterBuilding()
        Items()
        ' TEA9 has "tea" only in its ID, so Keywords finds it but a Descp filter does not.
        Exec("insert into mf (ItemID, Descp, SRate) values ('TEA9', 'Mug', 20)")
        Dim f = Listing("R02")
        Filter(f, "Keywords", "Contains", "tea")
        Assert.AreEqual("T1,T2,TEA9", Rows(f.lstFinder, "ItemID"))
        ' Starts With matches "Tea bags" and "TEA9" but not "Green tea", and the match ignores
        ' case.
        Filter(f, "Keywords", "Starts With", "tea")
        Assert.AreEqual("T2,TEA9", Rows(f.lstFinder, "ItemID"))
        Filter(f, "Keywords", "=", "coffee")
        Assert.AreEqual("C1", Rows(f.lstFinder, "ItemID"))
        Filter(f, "Descp", "Contains", "tea")
        Assert.AreEqual("T1,T2", Rows(f.lstFinder, "ItemID"))
        Filter(f, "Descp", "Starts With", "tea")
        Assert.AreEqual("T2", Rows(f.lstFinder, "ItemID"))
        Filter(f, "SRate", "<=", "50")
        ' <= 50 keeps T1 at 50 and TEA9 at 20; <> 50 below keeps every other item.
        Assert.AreEqual("T1,TEA9", Rows(f.lstFinder, "ItemID"))
        Filter(f, "SRate", "<>", "50")
        Assert.AreEqual("T2,C1,TEA9", Rows(f.lstFinder, "ItemID"))
        ' The second row, SRate >= 100, is ANDed with keyword "tea": T2 at 150 is the only tea
        ' item at 100 or more.
        f.cboFilterBy1.SelectedItem = "SRate"
        f.cboFilterType1.SelectedItem = ">="
        f.txtFilter1.Text = "100"
        Filter(f, "Keywords", "Contains", "tea")
        Assert.AreEqual("T2", Rows(f.lstFinder, "ItemID"))
        ' All three rows filled, then the first cleared: the rows still enabled are joined alone.
        f.cboFilterBy2.SelectedItem = "Descp"
        f.cboFilterType2.SelectedItem = "Contains"
        f.txtFilter2.Text = "bag"
        ' Empty text in the first row leaves it out, and SRate >= 100 with Descp containing "bag"
        ' still gives T2.
        Filter(f, "Keywords", "Contains", "")
        Assert.AreEqual("T2", Rows(f.lstFinder, "ItemID"))
    End Sub

    ' A key of two columns is written once each: "DiscountID=4,UserID=ann".
    <Test>
    Public Sub AuditLogKeysTheRowByEachKeyColumnOnce()
        ' Listing DiscountUsers in AuditLogTables is what this test relies on for AuditLog rows to
        ' appear.
        Exec("insert into AuditLogTables (TableName) values ('DiscountUsers')")
        Dim md As New MasterData(mSession, "DiscountUsers")
        Dim dt = md.GetData()
        dt.Rows.Add(4, "ann")
        ' Save is expected to return 0; GetLastError is shown as the failure message if it does
        ' not.
        Assert.AreEqual(0, md.Save(dt), md.GetLastError)
        ' distinct collapses the per-column audit rows to the single key string.
        Assert.AreEqual("DiscountID=4,UserID=ann", Scalar("select distinct PK from AuditLog where TableName = 'DiscountUsers'"))
    End Sub

    <Test>
    Public Sub SqlConsoleRunsSelectAndNonQuery()
        Assert.AreEqual("SM01 opened.", OpenTCode("SM01"))
        ' The SQL console is a control placed in frmMain's picBG panel, not a form of its own.
        Dim q = NorvaRix.My.MyProject.Forms.frmMain.picBG.Controls.OfType(Of ucQuery).Single()
        q.txtSQL.Text = "insert into Brands (BrandID, BrandName) values (21, 'Query')"
        q.btnExecNonQuery.PerformClick()
        q.txtSQL.Text = "select BrandName from Brands where BrandID = 21"
        q.btnExecute.PerformClick()
        Assert.AreEqual("", q.txtMsg.Text)
        Assert.AreEqual("Query", q.grdResult(0, 0).Value)
    End Sub

    <Test>
    Public Sub TableBrowserEditsAndSaves()
        Exec("insert into Brands (BrandID, BrandName) values (30, 'Before')")
        NorvaRix.My.MyProject.Forms.frmMain.Show()
        Assert.AreEqual("SM03 opened.", OpenTCode("SM03"))
        Dim u = NorvaRix.My.MyProject.Forms.frmMain.picBG.Controls.OfType(Of ucTable).Single()
        u.txtTable.Text = "brands"
        u.btnGet.PerformClick()
        u.lstTable.SelectedIndex = 0
        Assert.AreEqual("Brands", u.lstTable.SelectedValue)
        u.btnRef.PerformClick()
        Assert.AreEqual("Before", u.grdTable("BrandName", 0).Value)
        u.chkAllowSave.Checked = True
        ' Enter on the last row (Mono's grid adds blank rows), then the name typed over and left in hand.
        u.grdTable.CurrentCell = u.grdTable("BrandName", 0)
        ' ProcessDialogKey is not public, so Enter is sent through reflection the way a key press
        ' on the grid would reach it.
        GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(u.grdTable, New Object() {Keys.Enter})
        u.grdTable.CurrentCell = u.grdTable("BrandName", 0)
        u.grdTable.BeginEdit(True)
        u.grdTable.EditingControl.Text = "After"
        ' Another table picked in the list without loading it: Save still writes the loaded one.
        u.txtTable.Text = ""
        u.btnGet.PerformClick()
        Assert.AreNotEqual("Brands", u.lstTable.SelectedValue)
        u.btnSave.PerformClick()
        ' One row named After means Save wrote the edit into the loaded Brands table and added
        ' none of the blank rows.
        Assert.AreEqual("1 After", Scalar("select cast(count(*) as varchar) + ' ' + max(BrandName) from Brands"))
    End Sub
End Class
