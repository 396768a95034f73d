Imports System.Data.SqlClient

' A saved bill reaches each layout family: the EMF pages (Default, through the report
' stand-in and the CUPS PDF printer), the direct print (Printer module) and the preview window.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PrintTests
    Private Shared ReadOnly PdfDir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>A new database with bill 7: Blue Widget 2 x 150 and Red Gadget 1 x 275 (575), settings printing on PDF.</summary>
    Private Shared Sub SaveBill(format As NorvaRix.enum_InvoiceFormat)
        Dim db = TestDb.Open("p")
        Using cn As New SqlConnection(TestDb.ConnectionString(db))
            cn.Open()
            ' Binds the values by position as @p0, @p1 and so on, so each SQL text must name its
            ' parameters in array order; the msale insert passes only the date and uses @p0 twice,
            ' for DocDate and SysDate.
            Dim exec = Sub(sql As String, values As Object())
                           Using cmd As New SqlCommand(sql, cn)
                               For i = 0 To values.Length - 1
                                   cmd.Parameters.AddWithValue("@p" & i, values(i))
                               Next
                               cmd.ExecuteNonQuery()
                           End Using
                       End Sub
            ' The two items give the totals checked later: 2 x 150 = 300 and 1 x 275 = 275, net
            ' 575.
            exec("insert into mf (ItemID, Descp, SRate) values (@p0, @p1, @p2)", {"ITM1", "Blue Widget", 150})
            exec("insert into mf (ItemID, Descp, SRate) values (@p0, @p1, @p2)", {"ITM2", "Red Gadget", 275})
            exec("insert into msale (DocId, BranchId, DocDate, ModeOfPayment, Disc, CashRcvd, Stax, CardNo, CustName, UserName, SysDate, SysTime, TSlipNo, CSlipNo, Approval, DiscID, TillNo, CustID, SalePerson, TimeSpent, FBR_InvoiceNo) values (7, 1, @p0, 'Cash', 0, 1000, 0, '', 'Jane Buyer', 'admin', @p0, '10:11:12', 0, 0, '', 0, 1, '', '', '', '')", {Date.Today})
            ' @p0 to @p3 are ItemId, Qty, Rate and Amount; @p3 fills NetAmount too, so with
            ' Discount 0 each line's net equals its amount.
            For Each line In {New Object() {"ITM1", 2, 150, 300}, New Object() {"ITM2", 1, 275, 275}}
                exec("insert into dsale (DocId, BranchId, ItemId, Qty, Rate, Amount, Discount, NetAmount, CostRate, UserID, BrandID, TaxPer, TaxAmt) values (7, 1, @p0, @p1, @p2, @p3, 0, @p3, 0, 'admin', 0, 0, 0)", line)
            Next
        End Using
        ' Saved after the rows; the format passed in is the only setting that differs between the
        ' Default and Direct tests.
        Call New NorvaRix.MyXml().Save(New NorvaRix.Setup_Info With {.url = "PDF", .InvoiceFormat = format})
    End Sub

    ''' <summary>Runs print, waits for the PDF it leaves in ~/PDF and returns its text (read by OCR when asked).</summary>
    Private Shared Function PrintedText(print As Action, ocr As Boolean) As String
        IO.Directory.CreateDirectory(PdfDir)
        ' Snapshot of the PDFs already present, so output from earlier runs is ignored and only a
        ' file missing from this list counts.
        Dim before = IO.Directory.GetFiles(PdfDir, "*.pdf")
        print()
        For i = 1 To 150
            Dim added = IO.Directory.GetFiles(PdfDir, "*.pdf").Except(before).FirstOrDefault()
            ' A new file is not enough: the loop also waits until no process named gs is running,
            ' so the PDF is read only once that process has ended.
            If added IsNot Nothing AndAlso Not Process.GetProcessesByName("gs").Any() Then
                ' OCR renders the PDF at 300 dpi in grey to PNG files named from the prefix page
                ' and reads page-1.png, the first page, with tesseract; otherwise pdftotext
                ' -layout writes the text, in its columns, to standard output.
                Dim cmd = If(ocr, "pdftoppm -r 300 -gray -png '" & added & "' page && tesseract page-1.png - 2>/dev/null", "pdftotext -layout '" & added & "' -")
                Dim p = Process.Start(New ProcessStartInfo("bash", "-c """ & cmd & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                ' Reading all output before WaitForExit keeps the child from stalling on a full
                ' output pipe.
                Dim text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return text
            End If
            Threading.Thread.Sleep(200)
        Next
        Assert.Fail("no new PDF in " & PdfDir)
        Return Nothing
    End Function

    <Test>
    Public Sub DefaultLayoutPrintsTheBillAsEmfPages()
        SaveBill(NorvaRix.enum_InvoiceFormat.enum_Default)
        Dim text = PrintedText(Sub() Call New NorvaRix.DirectPrint().PrintBill(7), True)
        StringAssert.Contains("Blue Widget", text)
        StringAssert.Contains("Red Gadget", text)
        StringAssert.Contains("575", text)
    End Sub

    <Test>
    Public Sub DirectLayoutPrintsTheBillLineByLine()
        SaveBill(NorvaRix.enum_InvoiceFormat.enum_Direct)
        ' Taxed, with no FBR invoice number: no POS fee line and none in the net.
        NorvaRix.mSession.ExecuteNonQuery("update dsale set TaxAmt = 10 where ItemId = 'ITM1'")
        Dim text = PrintedText(Sub() Call New NorvaRix.DirectPrint().PrintBill(7), False)
        StringAssert.Contains("Blue Widget", text)
        StringAssert.Contains("Red Gadget", text)
        ' The \s+ and the optional paid let the phrase break across spaces or a line; 575 is 300 +
        ' 275, so the TaxAmt of 10 set above leaves the net unchanged.
        StringAssert.IsMatch("Net Amount to be\s+(paid\s+)?575", text)
        StringAssert.DoesNotContain("POS Service Fee", text)
    End Sub

    <Test>
    Public Sub PreviewShowsTheBillAndUnknownBillGivesTheMessage()
        SaveBill(NorvaRix.enum_InvoiceFormat.enum_Default)
        Call New NorvaRix.DirectPrint().Preview(7)
        Dim report = Application.OpenForms.OfType(Of NorvaRix.frmReport).Single()
        ' Flattens every row of every grid inside the viewer's first control into strings, so the
        ' check below can find values in any column.
        Dim cells = report.rptViewer.Controls(0).Controls.OfType(Of DataGridView).
            SelectMany(Function(g) CType(g.DataSource, DataTable).Rows.Cast(Of DataRow).SelectMany(Function(r) r.ItemArray)).Select(Function(v) CStr(v)).ToList()
        report.Close()
        Assert.AreEqual("Duplicate Bill Print", report.Text)
        CollectionAssert.IsSupersetOf(cells, {"Blue Widget", "Red Gadget", "575", "Jane Buyer"})
        Using boxes As New MsgBoxes(DialogResult.OK)
            Call New NorvaRix.DirectPrint().Preview(99)
            ' Bill 99 has no rows, and the message shown is the one .NET gives when row 0 of an
            ' empty DataTable is read.
            Assert.AreEqual({"There is no row at position 0."}, boxes.Texts.ToArray())
        End Using
    End Sub
End Class
