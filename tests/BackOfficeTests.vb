Imports System.Data.SqlClient

' Import from and export to the back-office database (a database of the SQL Server
' stand-in made by stubs/BackOffice/<kind>.sql), through frmImport, frmExport and frmSetup.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class BackOfficeTests
    ''' <summary>
    ''' Runs the query through the program's own session, so it reads the database the program works
    ''' on rather than the back office.
    ''' </summary>
    Private Shared Function Pos(sql As String) As DataTable
        Return NorvaRix.mSession.GetData(sql)
    End Function

    ''' <summary>
    ''' Reads the back-office database named db over a connection of its own, filled through a
    ''' SqlDataAdapter, so it shows what the forms actually wrote there regardless of the program's
    ''' session.
    ''' </summary>
    Private Shared Function Bo(db As String, sql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, TestDb.ConnectionString(db))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>A back-office database of this kind with the given rows, set as the program's back office.</summary>
    Private Shared Function BackOffice(kind As String, Optional rows As String = "") As String
        ' Ten hex characters of a new GUID give each call its own database name, so tests do not
        ' share or reuse a back office.
        Dim db = "bo" & Guid.NewGuid().ToString("N").Substring(0, 10)
        ' The schema script is found three folders above the test assembly's folder under
        ' stubs/BackOffice, chosen by kind: "DorroLor" reads DorroLor.sql.
        Dim script = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(BackOfficeTests).Assembly.Location), "..", "..", "..", "stubs", "BackOffice", kind & ".sql"))
        ' Two batches run in order: the create statement, then the schema script with the caller's
        ' rows appended after a line feed, so the inserts run against tables the script has just
        ' made.
        For Each batch As String In {"create database " & db, script & vbLf & rows}
            ' create database has to run from master because the new database does not exist yet;
            ' the second batch connects straight to the new database.
            Using cn As New SqlConnection(TestDb.ConnectionString(If(batch.StartsWith("create database"), "master", db))), cmd As New SqlCommand(batch, cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        Next
        ' The program is pointed at the new database before returning, so forms opened afterwards
        ' read and write it.
        UseBackOffice(kind, db)
        Return db
    End Function

    ''' <summary>
    ''' Stores the back-office connection string, passed through mSession.Encrypt, in the saved
    ''' connections and records kind as the setup's back-office type, both through MyXml's save
    ''' calls.
    ''' </summary>
    Private Shared Sub UseBackOffice(kind As String, db As String)
        Dim x As New NorvaRix.MyXml
        Dim conn = x.GetConnections()
        conn.BackOffice_Connection = NorvaRix.mSession.Encrypt(TestDb.ConnectionString(db))
        x.SaveConnections(conn)
        x.Save(New NorvaRix.Setup_Info With {.BackOffice = kind})
    End Sub

    ''' <summary>
    ''' Opens frmImport, lets check set or assert its controls, presses Import and closes the form;
    ''' MsgBoxes is given DialogResult.OK, and its collected texts are returned joined by line
    ''' feeds, which the tests read as "no message" when empty.
    ''' </summary>
    Private Shared Function Import(check As Action(Of NorvaRix.frmImport)) As String
        Using boxes As New MsgBoxes(DialogResult.OK)
            Dim frm As New NorvaRix.frmImport
            frm.Show()
            check(frm)
            frm.btnImport.PerformClick()
            frm.Close()
            Return String.Join(vbLf, boxes.Texts)
        End Using
    End Function

    ''' <summary>
    ''' Each row becomes its values joined by "|", so a whole table compares to a string array in
    ''' one assertion; a DBNull field becomes an empty segment, as in "Soap||PC".
    ''' </summary>
    Private Shared Function Rows(dt As DataTable) As String()
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>
    ''' DorroLor import run twice: first with no price list, expecting a message and the existing
    ''' OLD item kept, then with RET and delete-all, expecting OLD gone, both items priced from RET
    ''' and A1's stock summed.
    ''' </summary>
    <Test>
    Public Sub ImportDorroLorItemsOfPriceListReplacingAllWithStocks()
        TestDb.Open()
        ' A1 has prices 120 under RET and 150 under WHO, and only the RET one should reach mf;
        ' A1's ledger rows at location 1 sum to 10 - 4 = 6 units and 1000 - 400 = 600, the stock
        ' line expected at the end.
        BackOffice("DorroLor", "insert into ICPCOD values ('RET', 'Retail'); insert into ICPCOD values ('WHO', 'Wholesale');
            insert into icitemv values ('A1', 'Soap', 'PC', 'ART-1', 'Bath', '2020-01-01');
            insert into icitemv values ('A2', 'Tea', 'PK', 'ART-2', 'Food', '2020-01-01');
            insert into iciteml values ('A1', '8001'); insert into iciteml values ('A2', '8002');
            insert into icpric values ('A1', 120, 10, 20200101, 'RET'); insert into icpric values ('A1', 150, 0, 20200101, 'WHO');
            insert into icpric values ('A2', 80, 0, 20200101, 'RET');
            insert into icloc values (1, 'Store', 'ST'); insert into icledg values (1, 'A1', 10, 1000);
            insert into icledg values (1, 'A1', -4, -400); insert into icledg values (1, 'A2', 0, 0)")
        ' An existing item and stock row that the delete-all import should clear.
        NorvaRix.mSession.ExecuteNonQuery("insert into mf (ItemID, Descp) values ('OLD', 'Gone'); insert into iciloc (ITEMNO) values ('OLD')")
        ' With no price list picked the read fails, and delete-all leaves the items as they are.
        Assert.AreNotEqual("", Import(Sub(frm)
                                          ' SelectedIndex -1 leaves no price list chosen, so the
                                          ' read is expected to fail with a message and delete
                                          ' nothing.
                                          frm.lstPriceList.SelectedIndex = -1
                                          frm.dtpDate.Checked = False
                                          frm.chkDeleteItems.Checked = True
                                      End Sub))
        Assert.AreEqual({"OLD|Gone"}, Rows(Pos("select ItemID, Descp from mf")))
        Assert.AreEqual("", Import(Sub(frm)
                                       Assert.AreEqual("Import from DorroLor", frm.Text)
                                       frm.lstPriceList.SelectedValue = "RET"
                                       frm.dtpDate.Checked = False
                                       ' The date is moved while unchecked to show that an
                                       ' unchecked date is no filter, which keeps delete-all
                                       ' enabled.
                                       frm.dtpDate.Value = frm.dtpDate.Value.AddDays(-1)
                                       Assert.IsTrue(frm.chkDeleteItems.Enabled, "no date filter allows delete-all")
                                       frm.chkDeleteItems.Checked = True
                                       frm.chkStock.Checked = True
                                   End Sub))
        ' ItemID comes from the iciteml code (8001), the back-office item number goes to
        ' FMTITEMNO, SRate 120 and DiscountPrice 10 come from A1's RET price, and TaxPer is 0.
        Assert.AreEqual({"8001|Soap|120|10|PC|ART-1|Bath|A1|0", "8002|Tea|80|0|PK|ART-2|Food|A2|0"},
                        Rows(Pos("select ItemID, Descp, SRate, DiscountPrice, Unit, ArticleNo, Deptt, FMTITEMNO, TaxPer from mf order by ItemID")))
        ' A2's ledger quantity is 0 and only A1 appears, so a zero-stock item is expected to give
        ' no stock line.
        Assert.AreEqual({"1|A1|Store|ST|Soap||PC|6|600"}, Rows(Pos("select * from iciloc")))
    End Sub

    ''' <summary>
    ''' ACCPAC import with the date filter on: only items dated on or after the picked day are
    ''' expected to come in.
    ''' </summary>
    <Test>
    Public Sub ImportAccpacItemsChangedSinceDateWithStocks()
        TestDb.Open()
        ' I1 is dated 20240105, after the filter day 2024-01-01, and I2 is dated 20230101, before
        ' it, so only I1 qualifies; I1's code " 9001 " and name "Soap  " carry spaces the import
        ' is expected to trim.
        BackOffice("ACCPAC", "insert into ICPCOD values ('STD', 'Standard');
            insert into ICITEM values ('I1', ' 9001 ', 'Soap  ', 'PC', 'I-1', 20240105); insert into ICITEM values ('I2', '9002', 'Tea', 'PK', 'I-2', 20230101);
            insert into ICPRIC values ('I1', 130, 20230101, 'STD'); insert into ICPRIC values ('I2', 70, 20230101, 'STD');
            insert into StockForPOS values ('1', 'I1', 'Store', 'ST', 'Soap', '', 'PC', 7, 910)")
        ' An item already holds I1's code, so the import must overwrite it (Old soap at 1 becomes
        ' Soap at 130) rather than add a second row.
        NorvaRix.mSession.ExecuteNonQuery("insert into mf (ItemID, Descp, SRate) values ('9001', 'Old soap', 1)")
        Assert.AreEqual("", Import(Sub(frm)
                                       ' The price-list box is expected to show code and name
                                       ' joined into one prc value.
                                       Assert.AreEqual({"STD Standard"}, CType(frm.lstPriceList.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("prc")).ToArray())
                                       frm.dtpDate.Value = New Date(2024, 1, 1)
                                       frm.dtpDate.Checked = True
                                       frm.chkStock.Checked = True
                                   End Sub))
        ' DiscountPrice is expected to equal SRate (130), and TaxPer to be 10.
        Assert.AreEqual({"9001|Soap|130|130|PC|I-1|10"}, Rows(Pos("select ItemID, Descp, SRate, DiscountPrice, Unit, FMTITEMNO, TaxPer from mf")))
        ' The stock row is expected to come over from StockForPOS unchanged.
        Assert.AreEqual({"1|I1|Store|ST|Soap||PC|7|910"}, Rows(Pos("select * from iciloc")))
    End Sub

    ''' <summary>
    ''' The sale day written by Sale and set on the export form's picker by Export.
    ''' </summary>
    Private Shared ReadOnly Day As New Date(2024, 3, 5)

    ''' <summary>One day's sale: two items, a discount of 20 on 200, a credit slip, an expense, a complaint.</summary>
    Private Shared Sub Sale()
        ' Sale 4 at branch 1 sells 3 of 8001 at 50 = 150 and 1 of 8002 at 50 = 50, a total of 200;
        ' Disc 20 leaves the 180 received.
        NorvaRix.mSession.ExecuteNonQuery("insert into MSale (DocId, BranchId, DocDate, ModeOfPayment, Disc, CashRcvd, UserName) values (4, 1, '2024-03-05', 'CASH', 20, 180, 'admin');
            insert into DSale (DocId, BranchId, ItemId, Qty, Rate, Amount, NetAmount) values (4, 1, '8001', 3, 50, 150, 150);
            insert into DSale (DocId, BranchId, ItemId, Qty, Rate, Amount, NetAmount) values (4, 1, '8002', 1, 50, 50, 50);
            insert into DiscountDetail values (4, 1, 1, 'Eid', 10, 20, 'admin');
            insert into slips (gcode, [type], slipno, [DATE], AMOUNT) values (1, 'C', 1, '2024-03-05', 5);
            insert into Expenses (BranchID, DocID, DocDate, Descp, Amount) values (1, 1, '2024-03-05', 'Tea', 30);
            insert into Complaints (BranchID, DocID, DocDate, Customer) values (1, 1, '2024-03-05', 'Ali')")
    End Sub

    ''' <summary>
    ''' Sets the export day, ticks chkDel when reexport is True, presses Export and returns the
    ''' collected message texts.
    ''' </summary>
    Private Shared Function Export(Optional reexport As Boolean = False) As String
        Using boxes As New MsgBoxes(DialogResult.OK)
            Dim frm As New NorvaRix.frmExport
            frm.Show()
            frm.dtpDate.Value = Day
            frm.chkDel.Checked = reexport
            frm.btnExport.PerformClick()
            frm.Close()
            Return String.Join(vbLf, boxes.Texts)
        End Using
    End Function

    ''' <summary>
    ''' Counts the rows of every copied table in the back office as "name count", so one comparison
    ''' checks all eight tables.
    ''' </summary>
    Private Shared Function Copies(db As String) As String()
        Return {"MSale", "DSale", "DiscountDetail", "SLIPS", "Expenses", "Complaints", "PSSALEH", "PSSALED"}.Select(Function(t) t & " " & Bo(db, "select count(*) from " & t).Rows(0)(0).ToString).ToArray()
    End Function

    <Test>
    Public Sub ExportDaySalesToBackOffice()
        TestDb.Open()
        ' Only 8001 is in the back office's icitem, with unit PC; 8002 is not, which is why its
        ' unit comes out empty below.
        Dim db = BackOffice("DorroLor", "insert into icitem values ('8001', 'PC')")
        Sale()
        Assert.AreEqual("", Export())
        Assert.AreEqual({"MSale 1", "DSale 2", "DiscountDetail 1", "SLIPS 1", "Expenses 1", "Complaints 1", "PSSALEH 1", "PSSALED 2"}, Copies(db))
        ' The header sums the day: TotalQty 3 + 1 = 4, Amount 200, Disc 20 and TotAmt 180, with
        ' type POS.
        Assert.AreEqual({"1|1|2024-03-05 00:00:00|POS|4|200|20|180"},
                        Rows(Bo(db, "select LocID, DocNo, convert(varchar(19), DocDate, 120), TypeID, TotalQty, Amount, Disc, TotAmt from PSSALEH")))
        ' The discount of 20 on 200 is spread by amount: 150 gets 150 * 20 / 200 = 15, leaving
        ' 135, and 50 gets 5, leaving 45.
        Assert.AreEqual({"8001|PC|3|50|150|15|135", "8002||1|50|50|5|45"},
                        Rows(Bo(db, "select ItemID, Unit, Qty, Rate, Amount, Disc, TotAmount from PSSALED order by ItemID")))
    End Sub

    <Test>
    Public Sub ReexportReplacesTheDay()
        TestDb.Open()
        ' Exporting the same day again with chkDel set must leave one copy of each row, not two.
        Dim db = BackOffice("DorroLor")
        Sale()
        Assert.AreEqual("", Export())
        Assert.AreEqual("", Export(True))
        Assert.AreEqual({"MSale 1", "DSale 2", "DiscountDetail 1", "SLIPS 1", "Expenses 1", "Complaints 1", "PSSALEH 1", "PSSALED 2"}, Copies(db))
    End Sub

    ''' <summary>Fills the next file dialog with the path and presses its Open/Save button, as a user does.</summary>
    Private Shared Function FileDialog(path As String) As Timer
        ' A modal file dialog blocks the test thread, so a WinForms timer polls every 100 ms; its
        ' Tick runs on the message loop the dialog keeps pumping.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The dialog form is matched by type name; its non-public owner
                                   ' field leads back to the FileDialog, whose non-public
                                   ' file-name box and Open/Save button are reached by reflection.
                                   If f.GetType().Name = "DialogForm" Then
                                       Dim dlg = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                                       Dim field = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
                                       CType(field("fileNameComboBox"), ComboBox).Text = path
                                       CType(field("openSaveButton"), Button).PerformClick()
                                       ' Stopping after the first match keeps this timer from also
                                       ' filling a later dialog; the caller disposes it when its
                                       ' Using block ends.
                                       t.Stop()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Exports a day to one back office, saves it as XML, then imports that file into a second,
    ''' empty back office, which must end with the same rows.
    ''' </summary>
    <Test>
    Public Sub XmlExportImportsIntoSecondBackOffice()
        TestDb.Open()
        Dim db = BackOffice("DorroLor", "insert into icitem values ('8001', 'PC')")
        Sale()
        Assert.AreEqual("", Export())
        Dim file = IO.Path.Combine(Environment.CurrentDirectory, "day.xml")
        ' Making the second back office also switches the program's connection to it, so the file
        ' import below writes into db2 while db keeps the first export.
        Dim db2 = BackOffice("DorroLor", "insert into icitem values ('8001', 'PC')")
        ' MsgBoxes answers Yes to the import confirmation, and dlg fills the save dialog that
        ' btnExpFiles opens.
        Using boxes As New MsgBoxes(DialogResult.Yes), dlg = FileDialog(file)
            Dim frm As New NorvaRix.frmExport
            frm.Show()
            frm.dtpDate.Value = Day
            frm.btnExpFiles.PerformClick()
            Assert.IsTrue(IO.File.Exists(file))
            ' The file's own day is imported and summed, whatever day the picker shows.
            frm.dtpDate.Value = Day.AddDays(1)
            ' A second timer is needed for the open dialog because the first stopped after filling
            ' the save dialog.
            Using dlg2 = FileDialog(file)
                frm.btnImportDB.PerformClick()
            End Using
            frm.Close()
            ' The confirmation is expected to be the only message box raised by both the export
            ' and the import.
            Assert.AreEqual({"This will import from exported xml file into DorroLor ERP. Are you sure?"}, boxes.Texts.ToArray())
        End Using
        For Each t In {"MSale", "DSale", "DiscountDetail", "SLIPS", "Expenses", "Complaints", "PSSALEH", "PSSALED"}
            Dim query = "select * from " & t
            ' PSSALEH is compared on these columns only; every other table is compared whole.
            If t = "PSSALEH" Then query = "select LocID, DocNo, DocDate, TotalQty, Amount, Disc, TotAmt from PSSALEH"
            Assert.AreEqual(Rows(Bo(db, query)), Rows(Bo(db2, query)), t)
        Next
        Assert.AreEqual({"MSale 1", "DSale 2", "DiscountDetail 1", "SLIPS 1", "Expenses 1", "Complaints 1", "PSSALEH 1", "PSSALED 2"}, Copies(db2))
    End Sub
    ''' <summary>
    ''' Runs xdotool with args and waits for it to exit, so each search, key or click finishes
    ''' before the next starts.
    ''' </summary>
    Private Shared Sub Xdo(args As String)
        Using p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    <Test>
    Public Sub SetupSavesBackOfficeConnectionAndReadsItBack()
        ' pos is kept because it is typed into the setup form as the first connection's database.
        Dim pos = TestDb.Open()
        Dim db = BackOffice("DorroLor")
        ' The new folder gets only settings.xml, so the program started there finds no
        ' connections.xml.
        Dim folder = IO.Path.Combine(Environment.CurrentDirectory, "setup")
        IO.Directory.CreateDirectory(folder)
        IO.File.Copy("settings.xml", IO.Path.Combine(folder, "settings.xml"))
        ' Host and port in SQL Server's "host,port" form, pointing at the test server.
        Dim server = "127.0.0.1," & TestDb.Port
        ' The program started as a user starts it shows frmSetup (no connections.xml); Save ends it.
        ' A failing step still ends the program (it would hold the test run's output open).
        Using p = Process.Start(New ProcessStartInfo("mono", """" & GetType(NorvaRix.frmSetup).Assembly.Location & """") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Try
                ' Waits for a window titled exactly Setup and focuses it before any key is sent.
                Xdo("search --sync --name ^Setup$ windowfocus --sync")
                ' Each value fills one box in Tab order: server, user, password and database of
                ' the first connection, three boxes only tabbed past (Nothing), then server, user,
                ' password and database of the back office; Ctrl+A makes the typed text replace
                ' what is there.
                For Each v In {server, "sa", "sa", pos, Nothing, Nothing, Nothing, server, "bo", "secret", db}
                    If v IsNot Nothing Then Xdo("key ctrl+a type --delay 20 """ & v & """")
                    Xdo("key Tab")
                Next
                ' The Save && Close window is found by name and clicked 5 pixels in from its
                ' corner.
                Xdo("search --name ""^Save && Close$"" mousemove --window %1 5 5 click 1")
                ' Save is given 20 seconds to write its files and end the process.
                Assert.IsTrue(p.WaitForExit(20000), "Save ends the program")
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        ' The settings are read back from the folder where the separate process saved them.
        Environment.CurrentDirectory = folder
        Dim frm As New NorvaRix.frmSetup
        frm.Show()
        ' The saved back-office connection must come back into the form's second set of boxes, and
        ' the group caption must name the DorroLor kind.
        Assert.AreEqual({server, "bo", "secret", db, "SQL Server Database - DorroLor"}, {frm.txtServer1.Text, frm.txtUser1.Text, frm.txtPswd1.Text, frm.cboDatabase1.Text, frm.gb2.Text})
        frm.Close()
        ' PSSALEH read through NorvaRix.ERP is expected to hold 0 rows, the count of the empty
        ' back office.
        Assert.AreEqual(0, NorvaRix.ERP.GetData("select count(*) from PSSALEH").Rows(0)(0))
    End Sub
End Class
