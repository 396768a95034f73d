' Prints and previews sales bills and advance slips, either through RDLC local reports or by
' composing a receipt line by line with the Printer helper. On the report path, a Run-style method
' binds data tables to the data source names the report expects. Export then renders each page to
' an EMF kept in a memory stream collected by CreateStream. Print feeds those streams one page at
' a time to a PrintDocument through PrintPage, so Export must run before Print, and the two share
' m_streams, m_currentPageIndex and the page size fields. Option Strict Off is what lets the
' receipt code add and subtract DataRow fields, which are typed Object, without casts.
Option Strict Off
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO


Public Class DirectPrint
    Implements IDisposable

    ''' <summary>
    ''' Index of the next page stream to draw: Print resets it to 0 before printing and PrintPage
    ''' advances it once per page.
    ''' </summary>
    Private m_currentPageIndex As Integer
    ''' <summary>
    ''' One MemoryStream per rendered page, in page order; each Export replaces the list and Dispose
    ''' closes its streams.
    ''' </summary>
    Private m_streams As IList(Of Stream)
    ''' <summary>
    ''' Holds the viewer built by PrintA4 so SalesDocRenderingComplete can open its print dialog;
    ''' each PrintA4 call overwrites it.
    ''' </summary>
    Dim instance As ReportViewer
    ''' <summary>
    ''' Page size in inches, set by Export; Print and PrintPage multiply it by 100 to get hundredths
    ''' of an inch, so 3.15 by 11 becomes 315 by 1100.
    ''' </summary>
    Private mPageWidth As Single = 3.15F
    Private mPageHeight As Single = 11.0F

    ''' <summary>
    ''' Reads a DataSet from a path relative to the working directory and returns its first table; a
    ''' missing file or a file with no tables throws.
    ''' </summary>
    Private Function LoadSalesData() As DataTable
        Dim ds As New DataSet()
        ds.ReadXml("..\..\data.xml")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Has the shape of the callback LocalReport.Render calls once per rendered page; it ignores
    ''' the name, extension, encoding and MIME type and appends a fresh MemoryStream, so list order
    ''' matches page order.
    ''' </summary>
    Private Function CreateStream(name As String, fileNameExtension As String, encoding As System.Text.Encoding, mimeType As String, willSeek As Boolean) As Stream
        Dim stream As Stream = New MemoryStream()
        m_streams.Add(stream)
        Return stream
    End Function

    ''' <summary>
    ''' Renders the whole report to EMF page images using the given page size and margins in inches,
    ''' and stores the size so Print can build a matching paper size.
    ''' </summary>
    Private Sub Export(report As LocalReport, page_width As Single, page_height As Single, margin_top As Single, marging_bottom As Single, margin_left As Single, margin_right As Single)
        mPageWidth = page_width
        mPageHeight = page_height

        ' Each number is followed by the unit, e.g. a page_width of 3.15 produces
        ' <PageWidth>3.15in</PageWidth>; the fifth parameter is the bottom margin even though it
        ' is written last.
        Dim deviceInfo As String = "<DeviceInfo>" & _
            "<OutputFormat>EMF</OutputFormat>" & _
            "<PageWidth>" & page_width & "in</PageWidth>" & _
            "<PageHeight>" & page_height & "in</PageHeight>" & _
            "<MarginTop>" & margin_top & "in</MarginTop>" & _
            "<MarginLeft>" & margin_left & "in</MarginLeft>" & _
            "<MarginRight>" & margin_right & "in</MarginRight>" & _
            "<MarginBottom>" & marging_bottom & "in</MarginBottom>" & _
            "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        ' A new list per export, so pages from an earlier export are never printed again.
        m_streams = New List(Of Stream)
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        ' Rendering leaves each stream positioned at its end; rewinding lets the Metafile in
        ' PrintPage read each page from the start.
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub

    ''' <summary>
    ''' PrintDocument calls this once per page. It loads the current page's metafile, paints a white
    ''' background and stretches the image over a rectangle sized in hundredths of an inch.
    ''' HasMorePages stays true while pages remain, so three streams give three calls.
    ''' </summary>
    Private Sub PrintPage(sender As Object, ev As PrintPageEventArgs)
        Dim pageImage As New Metafile(m_streams(m_currentPageIndex))
        Dim adjustedRect As New Rectangle(0, 0, CInt(mPageWidth * 100), CInt(mPageHeight * 100))

        ev.Graphics.FillRectangle(Brushes.White, adjustedRect)
        ev.Graphics.DrawImage(pageImage, adjustedRect)
        ' Only the Metafile is disposed here; its stream stays open in m_streams until Dispose.
        pageImage.Dispose()
        m_currentPageIndex += 1
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub

    ''' <summary>
    ''' Throws when nothing has been exported. Otherwise it prints to the printer named in
    ''' Common.PrinterName, using a custom paper size equal to the exported page, zero margins and
    ''' portrait orientation.
    ''' </summary>
    Private Sub Print()
        If m_streams Is Nothing OrElse m_streams.Count = 0 Then
            Throw New Exception("Error: no stream to print.")
        End If
        Dim printDoc As New PrintDocument
        printDoc.PrinterSettings.PrinterName = Common.PrinterName

        ' A separate settings object is built and then assigned, so the custom paper size and
        ' margins apply to this document.
        Dim ps As New System.Drawing.Printing.PrinterSettings()
        ps.PrinterName = printDoc.PrinterSettings.PrinterName
        ' PaperSize takes hundredths of an inch: an 8.5 by 11 export gives 850 by 1100.
        ps.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(mPageWidth * 100), CInt(mPageHeight * 100))
        ps.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
        ps.DefaultPageSettings.Landscape = False 'False for portrait, True for landscape.
        printDoc.PrinterSettings = ps
        ' IsValid is false when the name does not match an installed printer, and in that case
        ' nothing is printed.
        If Not printDoc.PrinterSettings.IsValid Then
            Throw New Exception("Error: cannot find the default printer.")
        Else
            AddHandler printDoc.PrintPage, AddressOf PrintPage
            ' Starts from the first page, so a second Print of the same export prints every page
            ' again.
            m_currentPageIndex = 0
            printDoc.Print()
        End If
    End Sub

    ''' <summary>
    ''' These loaders pass the id straight to the data layer and return its table unchanged.
    ''' </summary>
    Private Function LoadMSales(DocID As Integer) As DataTable
        Return DLPOS.Sales.MSalesV(DocID)
    End Function

    Private Function LoadDSales(DocID As Integer) As DataTable
        Return DLPOS.Sales.DSalesV(DocID)
    End Function

    Private Function LoadDSales3(DocID As Integer) As DataTable
        Return DLPOS.Sales.DSalesV3(DocID)
    End Function

    Private Function LoadSlip(SlipNo As Integer) As DataTable
        Return DLPOS.Slips.GetDataByID(SlipNo)
    End Function

    ''' <summary>
    ''' Prints the default roll bill at 3.15 by 11 inches with no margins. The five data source
    ''' names must match those in the embedded report, and exceptions reach the caller.
    ''' </summary>
    Public Sub Run(DocID As Integer)
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSalesDoc.rdlc"
        mReport.DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        mReport.DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
        Export(mReport, 3.15F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    ''' <summary>
    ''' Same data as Run with a different report. Because of On Error Resume Next, a failing load,
    ''' render or print step is skipped without notice, and the caller never sees an exception.
    ''' </summary>
    Public Sub Run2(DocID As Integer)
        On Error Resume Next
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSalesDoc2.rdlc"
        mReport.DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        mReport.DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
        Export(mReport, 3.15F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    ''' <summary>
    ''' Uses the third detail query, the same one LoadDSales3 wraps, in place of the standard detail
    ''' table; errors are skipped silently.
    ''' </summary>
    Public Sub Run3(DocID As Integer)
        On Error Resume Next
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSalesDoc0.rdlc"
        Dim dtD As New DataTable
        dtD = LoadDSales3(DocID)
        mReport.DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsDSale", dtD))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        mReport.DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
        Export(mReport, 3.15F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    ''' <summary>
    ''' Binds the fourth detail query; Run5 uses the same query with a different report. Both skip
    ''' errors silently.
    ''' </summary>
    Public Sub Run4(DocID As Integer)
        On Error Resume Next
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSalesDoc4.rdlc"
        Dim dtD As New DataTable
        dtD = DLPOS.Sales.DSalesV4(DocID)
        mReport.DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsDSale", dtD))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        mReport.DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
        Export(mReport, 3.15F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    Public Sub Run5(DocID As Integer)
        On Error Resume Next
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSalesDocNH.rdlc"
        Dim dtD As New DataTable
        dtD = DLPOS.Sales.DSalesV4(DocID)
        mReport.DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsDSale", dtD))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        mReport.DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
        Export(mReport, 3.15F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    ''' <summary>
    ''' Renders at 8.5 by 11 inches, so Print sets an 850 by 1100 custom paper size; exceptions
    ''' reach the caller.
    ''' </summary>
    Public Sub RunPrintA4(DocID As Integer)
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSalesDocA4.rdlc"
        mReport.DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        mReport.DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
        Export(mReport, 8.5F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    ''' <summary>
    ''' Does not print directly. It builds an off-screen ReportViewer, refreshes it, keeps it in
    ''' instance and subscribes to RenderingComplete so the print dialog opens once rendering
    ''' finishes. Setup errors appear in a message box.
    ''' </summary>
    Public Sub PrintA4(DocID As Integer)
        Try
            Dim mView As New ReportViewer
            With mView.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSalesDocA4.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
                .DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
            End With
            mView.RefreshReport()
            instance = mView
            AddHandler mView.RenderingComplete, New RenderingCompleteEventHandler(AddressOf SalesDocRenderingComplete)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the print dialog for the viewer stored by PrintA4; any error from it is ignored.
    ''' </summary>
    Private Sub SalesDocRenderingComplete(ByVal sender As Object, ByVal e As RenderingCompleteEventArgs)
        On Error Resume Next
        instance.PrintDialog()
    End Sub

    ''' <summary>
    ''' Builds the receipt row by row instead of through a report. Strings passed to Printer.Print
    ''' are split on semicolons into cells that match the width and StringFormat arrays, e.g. four
    ''' headings with the four widths 90, 40, 50 and 70. Under On Error Resume Next any failing line
    ''' is skipped, and the receipt still goes to DoPrint.
    ''' </summary>
    Public Sub RunDirectPrint(DocID As Integer, duplicate As Boolean)
        On Error Resume Next
        Dim print_format As New PrintingFormat
        ' Assumes the master query returns at least one row; with none, drMain stays Nothing and
        ' every line that reads it is skipped.
        Dim drMain As DataRow = LoadMSales(DocID).Rows(0)
        Dim dtD As New DataTable
        ' The consolidated setting chooses the third detail query; otherwise the standard per-line
        ' details are used.
        If Common.IsConsolidatedBillItems Then
            dtD = LoadDSales3(DocID)
        Else
            dtD = LoadDSales(DocID)
        End If
        Dim drSetup As DataRow = Common.LoadSetup.Rows(0)
        Dim drAppSetup As DataRow = Common.LoadAppSetup.Rows(0)
        Dim qr_code As Image = Common.GetQRCodeImage(DocID)
        Dim company_logo As Image = Common.GetCompanyLogo(100, 100)

        ' NewPrint starts an empty receipt before anything is added; DoPrint at the end sends it.
        Printer.NewPrint()


        ' A single 280-wide centred column is used for the heading lines.
        Dim sWidth() As Integer = {280}
        Dim StrForm() As StringFormat = {print_format.MidCenter}

        If company_logo IsNot Nothing Then
            Printer.Print(company_logo, 100, 100)
        End If


        Printer.SetFont("Arial", 14, FontStyle.Bold)

        If duplicate Then
            Printer.Print("*** DUPLICATE ***", sWidth, StrForm)
        End If


        Printer.Print(drAppSetup("CompanyName"), sWidth, StrForm)

        Printer.SetFont("Arial", 9, FontStyle.Regular)
        ' The trailing semicolon keeps the text as one cell in the 280 column.
        Printer.Print(drSetup("HeaderText").ToString() + ";", New Integer() {280}, 0)

        If drMain("CustName").ToString().Trim() <> "" Then
            Printer.Print("Customer: " + drMain("CustName").ToString().Trim() + ";", New Integer() {280}, 0)
        End If


        ' A blank line, then the bill number zero-padded to ten digits, e.g. DocID 42 prints as
        ' 0000000042.
        Printer.Print(" ")

        'Bill Details
        Printer.Print("Bill #: " & Right("0000000000" & DocID.ToString, 10))
        ' Two 140-wide cells put the date and the time side by side.
        Printer.Print("Date: " + Format(drMain("DocDate"), "dd/MM/yyyy") + ";" + "Time: " + drMain("SysTime").ToString(), New Integer() {140, 140})

        Printer.Print(" ")


        'Adding Items
        Printer.SetFont("Arial", 8, FontStyle.Bold)
        ' Four item columns that together span 250.
        sWidth = {90, 40, 50, 70}
        StrForm = {print_format.MidLeft, print_format.TopRight, print_format.TopRight, print_format.TopRight}
        Printer.Print("Product;Qty;Price;Amount", sWidth, StrForm)
        Printer.SetFont("Arial", 8, FontStyle.Regular)
        Printer.Print("------------------------------------")
        ' Totals are accumulated as Single from the detail rows. A DBNull in Qty, Amount or TaxAmt
        ' makes that addition fail, and the failed addition is skipped.
        Dim dAmount As Single = 0
        Dim dQty As Single = 0
        Dim dTaxAmt As Single = 0
        For Each dr As DataRow In dtD.Rows
            ' Format "N0" shows quantity, rate and amount with group separators and no decimals.
            Printer.Print(dr("Descp").ToString.Trim + ";" + Format(dr("Qty"), "N0") + ";" + Format(dr("Rate"), "N0") + ";" + Format(dr("Amount"), "N0"), sWidth, StrForm)
            dQty += dr("Qty")
            dAmount += dr("Amount")
            dTaxAmt += dr("TaxAmt")
        Next

        Printer.Print("------------------------------------")
        sWidth = {130, 120}
        StrForm = {print_format.MidLeft, print_format.MidRight}
        ' A non-blank invoice reference drives three things below: the fee line, the +1 to the net
        ' amount and the invoice number with QR block.
        Dim fiscalize_ref As String = drMain("FBR_InvoiceNo").ToString().Trim()
        Printer.Print("Item Qty:;" & dQty, sWidth, StrForm)
        Printer.Print("Total Amount:;" & dAmount, sWidth, StrForm)
        ' The master row's NAmt is printed as stored.
        Printer.Print("Total value (excl. of sales tax):;" & drMain("NAmt"), sWidth, StrForm)
        ' Subtracts the tax contained in a tax-inclusive discount: Disc minus Disc/(100+Stax)*100.
        ' For example, Disc 117 with Stax 17 gives 117 - 100 = 17, so a TaxAmt of 170 prints as
        ' 153.
        Dim dSalesTaxAmt As Single = drMain("TaxAmt") - (drMain("Disc") - ((drMain("Disc") / (100 + drMain("Stax"))) * 100))
        Printer.Print("Sales Tax:;" & dSalesTaxAmt, sWidth, StrForm)
        If fiscalize_ref.Trim() <> "" Then
            ' A fixed fee of 1, the same amount added to netAmt below.
            Printer.Print("POS Service Fee:;" & 1, sWidth, StrForm)
        End If

        ' Discount and slip adjustment are shown as one figure, e.g. Disc 20 plus adjAmt 50 gives
        ' 70; the line is left out when the sum is zero.
        Dim dDiscAmt As Single = drMain("Disc") + drMain("adjAmt")
        If dDiscAmt <> 0 Then
            Printer.Print("Disc. / Slips Adjusted:;" & dDiscAmt, sWidth, StrForm)
        End If

        ' Net = totalAmt - adjAmt - Disc, plus the 1 of the POS Service Fee line printed above when
        ' the bill carries an FBR invoice number. For example, 1000 - 50 - 20 = 930, which
        ' becomes 931 with the fee.
        Dim netAmt As Single = (drMain("totalAmt") - drMain("adjAmt")) - drMain("Disc")
        If fiscalize_ref.Trim() <> "" Then netAmt += 1 'account for POS Service charges

        ' CashRcvd minus the net, e.g. 1000 received against a net of 931 gives 69; underpayment
        ' gives a negative value.
        Dim change As Single = drMain("CashRcvd") - netAmt
        Printer.Print("Net Amount to be paid;" & netAmt, sWidth, StrForm)
        Printer.Print("Mode of Payment;" + drMain("ModeOfPayment").ToString(), sWidth, StrForm)
        Printer.Print("------------------------------------")
        Printer.Print("Cash Received;" + drMain("CashRcvd").ToString(), sWidth, StrForm)
        Printer.Print("Change;" & change, sWidth, StrForm)
        Printer.Print(" ")

        ' Prints the invoice reference centred, then the resource logo and the QR code image at
        ' 100 by 100.
        If fiscalize_ref.Trim() <> "" Then
            Printer.SetFont("Arial", 9, FontStyle.Bold)
            Printer.Print("FBR Invoice # " + fiscalize_ref + ";", New Integer() {280}, {print_format.MidCenter})
            Printer.Print(My.Resources.fbr_pos_logo, qr_code, 100, 100)
        End If

        Printer.Print(" ")
        Printer.Print(" ")
        Printer.SetFont("Arial", 8, FontStyle.Regular)
        ' The footer text from setup is printed as a single full-width cell.
        Printer.Print(drSetup("FooterText").ToString() + ";", New Integer() {280}, 0)


        ' Sends the assembled receipt; this also runs when earlier lines were skipped.
        Printer.DoPrint()
    End Sub

    ''' <summary>
    ''' Binds the same data as Run into an frmReport viewer and shows it without waiting; errors
    ''' appear in a message box. Preview2, Preview3, Preview4 and PreviewA4 follow this pattern with
    ''' their own report and detail table.
    ''' </summary>
    Public Sub Preview(DocID As Integer)
        Try
            Dim mView As New frmReport
            With mView.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSalesDoc.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
                .DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
            End With
            mView.Text = "Duplicate Bill Print"
            mView.rptViewer.RefreshReport()
            mView.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub Preview2(DocID As Integer)
        Try
            Dim mView As New frmReport
            With mView.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSalesDoc2.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
                .DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
            End With
            mView.Text = "Duplicate Bill Print"
            mView.rptViewer.RefreshReport()
            mView.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub Preview3(DocID As Integer)
        Try
            Dim mView As New frmReport
            With mView.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSalesDoc0.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsDSale", LoadDSales3(DocID)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
                .DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
            End With
            mView.Text = "Duplicate Bill Print"
            mView.rptViewer.RefreshReport()
            mView.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Matches Run5, using the same report and the fourth detail query, rather than Run4.
    ''' </summary>
    Public Sub Preview4(DocID As Integer)
        Try
            Dim mView As New frmReport
            With mView.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSalesDocNH.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsDSale", DLPOS.Sales.DSalesV4(DocID)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
                .DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
            End With
            mView.Text = "Duplicate Bill Print 4"
            mView.rptViewer.RefreshReport()
            mView.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub PreviewA4(DocID As Integer)
        Try
            Dim mView As New frmReport
            With mView.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSalesDocA4.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsMSale", LoadMSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsDSale", LoadDSales(DocID)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
                .DataSources.Add(New ReportDataSource("dsQRC", Common.GetQRCode(DocID)))
            End With
            mView.Text = "Duplicate Bill Print"
            mView.rptViewer.RefreshReport()
            mView.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Prints an advance slip at roll size with three data sources; exceptions reach the caller.
    ''' </summary>
    Public Sub PrintSlip(SlipNo As Integer)
        Dim mReport As New LocalReport
        mReport.ReportEmbeddedResource = "NorvaRix.rptSlip.rdlc"
        mReport.DataSources.Add(New ReportDataSource("dsSlip", LoadSlip(SlipNo)))
        mReport.DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
        mReport.DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
        Export(mReport, 3.15F, 11.0F, 0, 0, 0, 0)
        Print()
    End Sub

    Public Sub PreviewSlip(SlipNo As Integer)
        Try
            Dim mView As New frmReport
            With mView.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptSlip.rdlc"
                .DataSources.Clear()
                .DataSources.Add(New ReportDataSource("dsSlip", LoadSlip(SlipNo)))
                .DataSources.Add(New ReportDataSource("dsSetup", Common.LoadSetup))
                .DataSources.Add(New ReportDataSource("dsAppSetup", Common.LoadAppSetup))
            End With
            mView.Text = "Duplicate Advance Slip"
            mView.rptViewer.RefreshReport()
            mView.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Closes every page stream and drops the list, so a later Print throws "no stream" until
    ''' another Export runs; a second call does nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If (Not m_streams Is Nothing) Then
            For Each stream As Stream In m_streams
                stream.Close()
            Next
            m_streams = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Picks the bill layout from the configured invoice format. Any value not listed falls to Run,
    ''' and only the Direct format uses the line-by-line receipt, always as an original copy.
    ''' </summary>
    Public Sub PrintBill(docid As Integer)
        Select Case Common.InvoiceFormat()
            Case enum_InvoiceFormat.enum_Invoice
                RunPrintA4(docid)
            Case enum_InvoiceFormat.enum_Default2
                Run2(docid)
            Case enum_InvoiceFormat.enum_Direct
                RunDirectPrint(docid, False)
            Case enum_InvoiceFormat.enum_Default3
                Run3(docid)
            Case enum_InvoiceFormat.enum_BillWithRemarks
                Run4(docid)
            Case enum_InvoiceFormat.enum_BillWithoutHeader
                Run5(docid)
            Case Else
                Run(docid)
        End Select

    End Sub

End Class
