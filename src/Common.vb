' Shared helpers for a Windows Forms point-of-sale program. They read connection and setup values
' from an XML configuration through MyXml. They move grid data between the clipboard,
' DataGridView, DataTable, text files and Excel, and copy values between form controls and the
' first row of a DataTable by control name. They also run SQL through mSession for lookups, next
' document numbers, column widths and licence rows. Licensing works in two steps: Activate writes
' encrypted drive-serial and company rows into the license table, and IsValidLicense later
' decrypts and compares those rows. Most database helpers assume mSession is already connected,
' and GetConnectionString may open a setup dialog first.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Public Class Common
    ''' <summary>
    ''' Builds the main connection string from the XML connection settings and passes the stored
    ''' value through mSession.Dycrypt. When the POS entry is empty, the setup form is shown
    ''' modally, and ShowDialog blocks until the user closes it.
    ''' </summary>
    Public Shared Function GetConnectionString() As String
        Dim objConnection As New NorvaRix.POS_Connections
        Dim objMyXml As New MyXml
        objConnection = objMyXml.GetConnections
        ' An empty POS connection is treated as "not configured yet", which is what triggers the
        ' setup dialog.
        If objConnection.POS_Connection = "" Then
            Dim frm As New NorvaRix.frmSetup
            With frm
                .StartPosition = FormStartPosition.CenterScreen
                .ShowDialog()
                .Focus()
            End With
        End If
        ' The stored connection text is kept encoded, so every caller receives the decoded form
        ' from here rather than reading the XML itself.
        GetConnectionString = mSession.Dycrypt(objConnection.POS_Connection)
    End Function
    ''' <summary>
    ''' Same XML source as GetConnectionString, but reads the back-office entry and never prompts
    ''' when that entry is empty.
    ''' </summary>
    Public Shared Function GetDorroLorConnectionString() As String
        Dim objConnection As New NorvaRix.POS_Connections
        Dim objMyXml As New MyXml
        objConnection = objMyXml.GetConnections
        GetDorroLorConnectionString = mSession.Dycrypt(objConnection.BackOffice_Connection)
    End Function
    Public Shared Function Version() As String
        ' Joins the assembly major and minor numbers with a fixed third part, so an assembly
        ' version 3.2 is reported as "3.2.161" whatever its build number.
        Version = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & ".161"
    End Function
    ''' <summary>
    ''' Parses the main connection string and joins server and catalog. For example, "Data
    ''' Source=SRV1;Initial Catalog=POS" gives "SRV1-POS".
    ''' </summary>
    Public Shared Function DatabaseName() As String
        Dim builder As New System.Data.SqlClient.SqlConnectionStringBuilder
        builder.ConnectionString = GetConnectionString()
        DatabaseName = builder.DataSource & "-" & builder.InitialCatalog
    End Function
    ''' <summary>
    ''' Returns an optional text line: blank or whitespace-only input gives "", otherwise title +
    ''' trimmed text + newline. For example, NVL(" 12 Main ", "Addr: ") gives "Addr: 12 Main"
    ''' followed by a line break, so callers can concatenate several optional lines without leaving
    ''' gaps.
    ''' </summary>
    Public Shared Function NVL(ByVal s As String, Optional ByVal title As String = "") As String
        On Error Resume Next
        NVL = ""
        If s.ToString.Trim <> "" Then
            NVL = title & s.ToString.Trim & vbNewLine
        End If
    End Function
    ''' <summary>
    ''' The url field of the setup info is what this program uses as the receipt printer name. Each
    ''' call builds a fresh Setup_Info through GetSetupInfo, and nothing is cached.
    ''' </summary>
    Public Shared Function PrinterName() As String
        On Error Resume Next
        Dim objsetup As New Setup_Info
        objsetup = GetSetupInfo()
        PrinterName = objsetup.url
    End Function
    ''' <summary>
    ''' Reads the ConsolidateItems flag from the XML setup on every call. Under On Error Resume Next
    ''' a failed read returns False.
    ''' </summary>
    Public Shared Function IsConsolidatedBillItems() As Boolean
        On Error Resume Next
        Dim objsetup As New Setup_Info
        objsetup = GetSetupInfo()
        IsConsolidatedBillItems = objsetup.ConsolidateItems
    End Function
    ''' <summary>
    ''' Label printer name from the XML setup, read again on every call.
    ''' </summary>
    Public Shared Function TSCPrinterName() As String
        On Error Resume Next
        Dim objsetup As New Setup_Info
        objsetup = GetSetupInfo()
        TSCPrinterName = objsetup.TSCPrinter
    End Function
    ''' <summary>
    ''' Pastes tab- and newline-separated clipboard text into the grid, starting at the cell that
    ''' SelectedCells(0) reports. CR and LF both split rows and empty entries are removed, so CRLF
    ''' line endings and blank lines do not create empty rows. Any error, such as no selected cell
    ''' or no text on the clipboard, is shown in a message box. Rows already written before the
    ''' error stay written.
    ''' </summary>
    Public Shared Sub PasteData(dgv As DataGridView)
        Try
            Dim RowSplitter As Char() = New [Char]() {ControlChars.Cr, ControlChars.Lf}
            Dim ColumnSplitter As Char() = New [Char]() {ControlChars.Tab}
            'get the text from clipboard
            Dim dataInClipboard As IDataObject = Clipboard.GetDataObject()
            Dim stringInClipboard As String = CStr(dataInClipboard.GetData(DataFormats.Text))
            Dim rowsInClipboard As String() = stringInClipboard.Split(RowSplitter, StringSplitOptions.RemoveEmptyEntries)
            ' SelectedCells(0) is the anchor for the paste. When several cells are selected, this
            ' is the first cell in the collection, which need not be the top-left one.
            Dim r As Integer = dgv.SelectedCells(0).RowIndex
            Dim c As Integer = dgv.SelectedCells(0).ColumnIndex
            'add rows into grid to fit clipboard lines
            If (dgv.Rows.Count < (r + rowsInClipboard.Length)) Then
                dgv.Rows.Add(r + rowsInClipboard.Length - dgv.Rows.Count)
            End If
            ' loop through the lines, split them into cells and place the values in the corresponding cell.
            Dim iRow As Integer = 0
            While iRow < rowsInClipboard.Length
                'split row into cell values
                Dim valuesInRow As String() = rowsInClipboard(iRow).Split(ColumnSplitter)
                'cycle through cell values
                Dim iCol As Integer = 0
                While iCol < valuesInRow.Length
                    'assign cell value, only if it within columns of the grid

                    If (dgv.ColumnCount - 1 >= c + iCol) Then
                        dgv.Rows(r + iRow).Cells(c + iCol).Value = valuesInRow(iCol)
                    End If
                    iCol += 1
                End While
                iRow += 1
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends each clipboard line as a new DataRow in dt rather than writing into grid cells.
    ''' Field i of a line goes to the DataPropertyName of grid column i by index, so hidden columns
    ''' still count. A line with more fields than the grid has columns raises an error, which is
    ''' shown in a message box. Rows added before that point remain in dt.
    ''' </summary>
    Public Shared Sub AppendRows(ByVal dt As DataTable, ByVal dgv As DataGridView)
        Try
            Dim RowSplitter As Char() = New [Char]() {ControlChars.Cr, ControlChars.Lf}
            Dim ColumnSplitter As Char() = New [Char]() {ControlChars.Tab}
            'get the text from clipboard
            Dim dataInClipboard As IDataObject = Clipboard.GetDataObject()
            Dim stringInClipboard As String = CStr(dataInClipboard.GetData(DataFormats.Text))
            Dim rowsInClipboard As String() = stringInClipboard.Split(RowSplitter, StringSplitOptions.RemoveEmptyEntries)
            Dim dr As DataRow
            For Each r As String In rowsInClipboard
                dr = dt.NewRow
                Dim values As String() = r.Split(ColumnSplitter)
                Dim ctr As Integer = 0
                While ctr < values.Length
                    ' The target field is found through the grid column's binding name, so the
                    ' grid must be bound to dt for the names to match.
                    dr(dgv.Columns(ctr).DataPropertyName) = values(ctr)
                    ctr += 1
                End While
                dt.Rows.Add(dr)
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts from the computer name and replaces it with the first address DNS returns for this
    ''' host. That address can be IPv4 or IPv6 depending on the order of the address list. Any DNS
    ''' failure leaves the computer name as the result.
    ''' </summary>
    Public Shared Function GetIPAddress() As String
        GetIPAddress = My.Computer.Name
        Try
            Dim strHostName As String
            Dim strIPAddress As String

            strHostName = System.Net.Dns.GetHostName()
            strIPAddress = System.Net.Dns.GetHostEntry(strHostName).AddressList(0).ToString
            GetIPAddress = strIPAddress

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Copies the whole grid, header text included, onto the clipboard. This replaces whatever the
    ''' user had copied before. It then opens a new Excel workbook through late-bound COM and pastes
    ''' the grid at A1. Excel is left open and visible for the user, and the Finally block only
    ''' drops this method's references to it.
    ''' </summary>
    Public Shared Sub ExportToExcel(ByVal grd As DataGridView)
        grd.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        grd.SelectAll()
        Clipboard.SetDataObject(grd.GetClipboardContent())

        Dim oXL, oWB, oSheet As Object

        Try
            'Open MS Excel
            oXL = CreateObject("Excel.Application")

            'Create new workbook
            oWB = oXL.Workbooks.Add
            ' Depends on a new workbook containing a sheet with the default name Sheet1; if that
            ' name is missing, the error goes to the message box.
            oSheet = oWB.Worksheets("Sheet1")
            oXL.Visible = True
            oXL.UserControl = True

            'paste clip board
            oSheet.Range("A1").Select()
            oSheet.Paste()

            'select first cell
            oSheet.Range("A1").Select()
            ' When row headers are visible, the copied content begins with an extra row-header
            ' column. Deleting column A removes it, so the data starts in the first column.
            If grd.RowHeadersVisible Then oXL.Selection.EntireColumn.Delete()
            ' Selects every cell so wrapping can be turned off sheet-wide before the rows and
            ' columns are autofitted.
            oSheet.cells.select
            oXL.selection.WrapText = False

            'Auto size column and row
            oXL.Selection.CurrentRegion.Columns.AutoFit()
            oXL.Selection.CurrentRegion.Rows.AutoFit()
            oSheet.Range("A1").Select()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Exporting")
        Finally
            oSheet = Nothing
            oWB = Nothing
            oXL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Parses the text with Convert.ToDateTime under the current culture and rewrites it as
    ''' day/month/year. Text that does not parse is returned unchanged.
    ''' </summary>
    Public Shared Function FormatDate(ByVal strDate As String) As String
        Dim newStrDate As String = strDate
        Try
            Dim newDate As Date
            newDate = Convert.ToDateTime(newStrDate)
            newStrDate = Format(newDate, "dd/MM/yyyy")
        Catch ex As Exception

        End Try
        Return newStrDate
    End Function
    ''' <summary>
    ''' Formats numeric text with digit grouping and keeps as many decimals as were typed, but only
    ''' when the fractional part is non-zero. Under a comma-grouping culture, "1234.50" has fraction
    ''' "50" &gt; 0, which gives 2 places and "1,234.50". "1234.00" has fraction 0, which gives 0
    ''' places and "1,234". Empty input, or any conversion error, returns "".
    ''' </summary>
    Public Shared Function FormatNumber(ByVal strText As String) As String
        Dim strValue As String = ""

        Try
            If strText = String.Empty Then
                FormatNumber = ""
                Exit Function
            End If

            Dim iDecPlaces As Integer = 0
            Dim iDecPos As Integer

            iDecPos = strText.IndexOf(".")
            ' The InStr test also catches a leading point, where IndexOf returns 0. For example,
            ' ".5" gives iDecPos 0 and InStr 1, then fraction "5" and 1 decimal place.
            If iDecPos > 0 Or InStr(strText, ".") > 0 Then
                ' The fraction text is converted to Double implicitly. A trailing point such as
                ' "12." leaves an empty fraction, the conversion throws, and the result is "".
                Dim dblAmount As Double = strText.Substring(iDecPos + 1)
                If dblAmount > 0 Then iDecPlaces = strText.Substring(iDecPos + 1).Length
            End If

            strValue = Strings.FormatNumber(strText, iDecPlaces, TriState.UseDefault, TriState.UseDefault, TriState.True)
        Catch ex As Exception
        End Try
        Return strValue
    End Function
    Public Shared Function ApplicationPath() As String
        ' CodeBase is a URI, not a plain path, so GetDirectoryName returns the directory with the
        ' URI prefix still in front.
        Dim strPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
        ' Mid from position 7 keeps everything from the seventh character onward. This removes the
        ' first six characters that the URI form leaves in front of the drive path.
        ApplicationPath = Mid(strPath, 7)
    End Function
    ''' <summary>
    ''' Loads the first row of dt into the controls by name. The first three letters, checked
    ''' case-insensitively, choose the property: txt for Text, dtp for Value, chk for Checked. The
    ''' rest of the name, up to 50 characters, is the column name. For example, txtCustomerName
    ''' reads column CustomerName. Child controls are visited recursively. Under On Error Resume
    ''' Next, a missing column or an unassignable value only skips that control. An empty table
    ''' changes nothing.
    ''' </summary>
    Public Shared Sub FillData(ByRef ctl As Object, ByVal dt As DataTable)
        On Error Resume Next
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        For Each c In ctl.controls
            ' Recursion runs before the prefix test, so a container's own name is still checked
            ' after its children are filled.
            If c.controls.count > 0 Then
                FillData(c, dt)
            End If
            Select Case Microsoft.VisualBasic.Left(c.name.ToString.ToLower, 3)
                Case "txt" : c.text = dr(Mid(c.name, 4, 50)).ToString
                Case "dtp" : c.value = dr(Mid(c.name, 4, 50))
                Case "chk" : c.checked = dr(Mid(c.name, 4, 50))
            End Select
        Next
        dr = Nothing
    End Sub
    ''' <summary>
    ''' Writes control values back into row 0 of dt, creating that row first when the table is empty
    ''' so there is always a row to write. Unlike the loading overload, the type of each control
    ''' decides the property, and the first three characters of the name are dropped without being
    ''' checked. Controls of other types are skipped. The two overloads differ only in the order of
    ''' their parameters.
    ''' </summary>
    Public Shared Sub FillData(ByRef dt As DataTable, ByVal ctl As Object)
        On Error Resume Next
        Dim dr As DataRow
        If dt.Rows.Count = 0 Then
            dr = dt.NewRow
            dt.Rows.Add(dr)
        End If
        dr = dt.Rows(0)
        For Each c In ctl.controls
            If c.controls.count > 0 Then
                FillData(dt, c)
            End If
            If TypeOf (c) Is iTextBox Then
                Dim txt As iTextBox = CType(c, iTextBox)
                ' Numeric-only text boxes store their numeric value instead of the displayed text,
                ' so numeric columns receive a number.
                If txt.NumericOnly Then
                    dr(Mid(c.name, 4, 50)) = txt.value
                Else
                    dr(Mid(c.name, 4, 50)) = txt.Text
                End If
            Else
                If TypeOf (c) Is iDateTimePicker Then
                    Dim dt1 As iDateTimePicker = CType(c, iDateTimePicker)
                    ' Only the date part is stored, and the picker's time of day is discarded.
                    dr(Mid(c.name, 4, 50)) = dt1.Value.Date
                Else
                    If TypeOf (c) Is CheckBox Then
                        Dim chk As CheckBox = CType(c, CheckBox)
                        dr(Mid(c.name, 4, 50)) = chk.Checked
                    End If
                End If
            End If
        Next
        dr = Nothing
    End Sub
    ''' <summary>
    ''' Creates an unbound text column. Read-only columns get a light-yellow background so users can
    ''' see which cells they cannot edit.
    ''' </summary>
    Public Shared Function GridTextColumn(ByVal name As String, ByVal headertext As String, ByVal width As Integer, ByVal isreadonly As Boolean) As DataGridViewTextBoxColumn
        Dim gc As New DataGridViewTextBoxColumn
        With gc
            .Name = name
            .HeaderText = headertext
            .Width = width
            .ReadOnly = isreadonly
            If .ReadOnly Then .DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
        End With
        Return gc
    End Function
    ''' <summary>
    ''' Same as GridTextColumn, but uses the numeric column type and right-aligns its values.
    ''' </summary>
    Public Shared Function GridNumColumn(ByVal name As String, ByVal headertext As String, ByVal width As Integer, ByVal isreadonly As Boolean) As xGridNumCol
        Dim gc As New xGridNumCol
        With gc
            .Name = name
            .HeaderText = headertext
            .Width = width
            .ReadOnly = isreadonly
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If .ReadOnly Then .DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
        End With
        Return gc
    End Function
    ''' <summary>
    ''' Returns the company logo from the first appsetup row, scaled to exactly retWidth by
    ''' retHeight. An empty or DBNull logo, or an empty table, returns Nothing. Under On Error
    ''' Resume Next a failed query also ends with Nothing.
    ''' </summary>
    Public Shared Function GetCompanyLogo(ByVal retWidth As Integer, ByVal retHeight As Integer) As System.Drawing.Image
        On Error Resume Next
        Dim img As System.Drawing.Image = Nothing
        Dim dt As New DataTable
        dt = mSession.GetData("select * from appsetup")
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                If .Item("companylogo").ToString <> "" Then
                    img = BytesToImage(.Item("companylogo"), retWidth, retHeight)
                End If
            End With
        End If

        Return img
    End Function
    ''' <summary>
    ''' Creates a narrow button column with a fixed width of 20 pixels.
    ''' </summary>
    Public Shared Function GridButtonColumn(ByVal name As String, ByVal headertext As String) As DataGridViewButtonColumn
        Dim gc As New DataGridViewButtonColumn
        gc.Name = name
        gc.HeaderText = headertext
        gc.Width = 20

        Return gc
    End Function
    ''' <summary>
    ''' Opens the menu report for one menu id in a non-modal form. The three data source names must
    ''' match the dataset names inside the embedded report definition, or those datasets receive no
    ''' data. Single quotes in the id are doubled before the id is put into the queries. Any error
    ''' is shown in a message box.
    ''' </summary>
    Public Shared Sub PrintMenu(ByVal MenuID As String)
        Try
            Dim dt As New DataTable
            Dim dth As New DataTable
            dt = mSession.GetData("select * from vwMenuDetail where menuid='" & Replace(MenuID, "'", "''") & "'")
            Dim rds1 As New ReportDataSource("dtMenuDetail", dt)
            dth = mSession.GetData("select * from MenuHeader where menuid='" & Replace(MenuID, "'", "''") & "'")
            Dim rds2 As New ReportDataSource("dtMenuHeader", dth)
            Dim rds3 As New ReportDataSource("dtSetup", mSession.GetData("select * from appsetup"))
            Dim frm As New frmReport
            With frm.rptViewer.LocalReport
                .ReportEmbeddedResource = "NORNEVIO.MenuReport.rdlc"
                .DataSources.Clear()
                .DataSources.Add(rds1)
                .DataSources.Add(rds2)
                .DataSources.Add(rds3)
            End With
            frm.Text = "Menu Report"
            frm.rptViewer.RefreshReport()
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new table holding copies of the rows in srcdt that match a DataTable.Select
    ''' filter, such as "qty &gt; 0". Clone copies only the schema, so the values are copied column
    ''' by column. On a bad expression the error is shown and an empty table is returned.
    ''' </summary>
    Public Shared Function DataTableFilter(ByVal srcdt As DataTable, ByVal expression As String) As DataTable
        Dim dtNew As New DataTable
        Try
            dtNew = srcdt.Clone
            Dim drs As DataRow() = srcdt.Select(expression)
            Dim dr As DataRow
            Dim newdr As DataRow
            Dim i As Integer
            For Each dr In drs
                newdr = dtNew.NewRow
                For i = 0 To srcdt.Columns.Count - 1
                    newdr(i) = dr(i)
                Next
                dtNew.Rows.Add(newdr)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return dtNew
    End Function
    ''' <summary>
    ''' Encodes the image as BMP bytes. If bmp is Nothing, Save fails, On Error Resume Next
    ''' continues, and a zero-length array is returned.
    ''' </summary>
    Public Shared Function ImageToBytes(ByVal bmp As Image) As Byte()
        On Error Resume Next
        Dim strm As New MemoryStream
        bmp.Save(strm, System.Drawing.Imaging.ImageFormat.Bmp)
        Return strm.ToArray()
    End Function
    ''' <summary>
    ''' Reads a whole file into a byte array. An empty path returns Nothing, and so does a path that
    ''' Dir cannot find. Because of that existence check, OpenOrCreate only ever opens an existing
    ''' file here. FileShare.ReadWrite lets other programs keep the file open while it is read.
    ''' </summary>
    Public Shared Function ImageToBytes(ByVal imageFile As String) As Byte()
        On Error Resume Next
        If imageFile = "" Then
            Return Nothing
        End If
        'First Check that file exist, otherwise return blank array
        If Dir(imageFile) = "" Then
            Return Nothing
        End If
        Dim fs As FileStream
        fs = New FileStream(imageFile, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
        ' The array size comes from the file length converted to Integer, so the file must fit in
        ' an Integer-sized array.
        Dim b(CType(fs.Length, Integer) - 1) As Byte ' this Array holds the data
        fs.Read(b, 0, CType(fs.Length, Integer))
        fs.Close()
        ImageToBytes = b
    End Function
    ''' <summary>
    ''' Decodes bytes in any format Bitmap can read and scales them to exactly Width by Height. The
    ''' aspect ratio is not kept. Nothing, or undecodable bytes, return Nothing.
    ''' </summary>
    Public Shared Function BytesToImage(ByVal content As Byte(), ByVal Width As Integer, ByVal Height As Integer) As Image
        Dim ret As Image = Nothing
        Try
            Dim mstream As New MemoryStream(content)
            Dim bm As New Bitmap(mstream)
            ret = bm.GetThumbnailImage(Width, Height, Nothing, System.IntPtr.Zero)
        Catch ex As Exception
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Ends every process named excel on the machine, including ones the user opened separately,
    ''' and waits for each to exit. Errors are skipped under On Error Resume Next.
    ''' </summary>
    Public Shared Sub KillExcelProcesses()
        On Error Resume Next
        Dim myProcesses As Process() = Process.GetProcessesByName("excel")
        For x = 0 To myProcesses.Count - 1
            myProcesses(x).Kill()
            myProcesses(x).WaitForExit()
        Next
    End Sub
    ''' <summary>
    ''' Opens a visible new workbook for the user to fill in. Sheet1 and Sheet2 are renamed to
    ''' header and detail, and row 1 of each gets the bold column captions from arHeader and
    ''' arDetail. Sheet3 is then deleted. The method depends on the default sheet names of a new
    ''' workbook, and a missing name ends in the error message box.
    ''' </summary>
    Public Shared Sub CreateTemplate(ByVal header As String, ByVal detail As String, ByVal arHeader As String(), ByVal arDetail As String())
        Dim oApp As Object = Nothing
        Dim oBook, oSheet, oSheet2 As Object
        Dim row, col As Integer

        Try
            'Create EXCEL
            oApp = CreateObject("Excel.Application")

            'Create new workbook
            oBook = oApp.Workbooks.Add
            oSheet = oBook.Worksheets("Sheet1")
            oSheet2 = oBook.Worksheets("Sheet2")
            oSheet.name = header
            oSheet2.name = detail
            oApp.Visible = True
            oApp.UserControl = True
            col = 1
            For Each s As String In arHeader
                With oSheet.cells(1, col)
                    .value = s
                    .Font.Bold = True
                End With
                col += 1
            Next
            col = 1
            For Each s As String In arDetail
                With oSheet2.cells(1, col)
                    .value = s
                    .Font.Bold = True
                End With
                col += 1
            Next
            oBook.sheets("Sheet3").delete

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            oSheet = Nothing
            oSheet2 = Nothing
            oBook = Nothing
            oApp = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Reads one sheet of a workbook into a DataTable of strings through Excel COM. The first row
    ''' of the used range gives the column names, and each later row becomes a DataRow. Cells are
    ''' read through .text, so values arrive as the text Excel displays. For a 5-row by 3-column
    ''' range, the table gets 3 columns and 4 data rows, and the progress bar counts up to 5.
    ''' </summary>
    Public Shared Function ExcelToTable(ByVal filename As String, ByVal sheetname As String, ByVal pbar As ToolStripProgressBar) As DataTable
        Dim dt As New DataTable

        Dim oApp As Object = CreateObject("Excel.Application")
        Dim oBook As Object = oApp.Workbooks.Open(filename)
        Dim oSheet As Object
        Dim oRange As Object
        Dim r, c As Integer

        Dim colcount As Integer
        Dim rowcount As Integer

        Try
            oSheet = oBook.Worksheets(sheetname)
            ' UsedRange may not begin at A1, so row and column numbers below are relative to the
            ' range, not the sheet.
            oRange = oSheet.UsedRange
            If oRange.Columns.Count > 0 Then
                If oRange.Rows.Count > 0 Then
                    pbar.Value = 0
                    pbar.Visible = True
                    pbar.Maximum = oRange.rows.count
                    colcount = oRange.Columns.Count
                    For r = 1 To colcount
                        ' Header text becomes the column names, and header cells with the same
                        ' text make Columns.Add fail, which sends the error to the message box.
                        dt.Columns.Add(oRange.Cells(1, r).text)
                    Next
                    Dim dr As DataRow
                    If oRange.rows.count > 1 Then
                        rowcount = oRange.Rows.Count
                        For r = 2 To rowcount
                            dr = dt.NewRow
                            colcount = oRange.Columns.Count
                            For c = 1 To colcount
                                dr(c - 1) = oRange.Cells(r, c).text
                            Next
                            dt.Rows.Add(dr)
                            pbar.Value += 1
                        Next
                    End If
                End If
                ' Fills the bar and then hides it, so the bar ends at its maximum even though its
                ' count started at zero.
                pbar.Value = pbar.Maximum
                pbar.Visible = False
            End If
            oBook.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs whether or not the read succeeded. It closes the Excel instance opened here,
            ' and also any other Excel process on the machine.
            KillExcelProcesses()
        End Try

        Return dt
    End Function
    ''' <summary>
    ''' True when the given table has a row whose code column equals value. Any error, such as an
    ''' unknown table name, returns False. Quotes are doubled only in value; tablename is inserted
    ''' as given.
    ''' </summary>
    Public Shared Function IsValidCode(ByVal tablename As String, ByVal value As String) As Boolean
        IsValidCode = False
        Dim dt As New DataTable
        Try
            dt = mSession.GetData("select code from " & tablename & " where code='" & Replace(value, "'", "''") & "'")
            If dt.Rows.Count > 0 Then IsValidCode = True
        Catch ex As Exception
        End Try
        Return IsValidCode
    End Function
    ''' <summary>
    ''' True when menuheader contains the given menu id. A query error returns False.
    ''' </summary>
    Public Shared Function IsMenuValid(ByVal menuid As String) As Boolean
        IsMenuValid = False
        Dim dt As New DataTable
        Try
            dt = mSession.GetData("select menuid from menuheader where menuid='" & Replace(menuid, "'", "''") & "'")
            If dt.Rows.Count > 0 Then IsMenuValid = True
        Catch ex As Exception
        End Try
        Return IsMenuValid
    End Function
    ' The visible column after index i (-1: the first); Mono's GetFirstColumn/GetNextColumn return Nothing.
    Private Shared Function NextVisibleColumn(dgv As DataGridView, i As Integer) As DataGridViewColumn
        ' Scans columns in Index order, not the on-screen DisplayIndex order, so reordered columns
        ' are copied in their original order.
        Return dgv.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Visible And c.Index > i)
    End Function
    ''' <summary>
    ''' Puts the grid on the clipboard as tab-separated text. It writes one header line and then one
    ''' line per grid row, using only visible columns. The trailing tab of each line is cut before
    ''' the newline is added.
    ''' </summary>
    Public Shared Sub CopyDataGridViewToClipboard(ByRef dgv As DataGridView)
        On Error Resume Next
        'String to hold the final formatted string
        Dim sDataToCopy As String = ""
        'Get the first visible column
        Dim firstColumn As System.Windows.Forms.DataGridViewColumn = NextVisibleColumn(dgv, -1)
        'Loop through the Columns of DataGridView
        Do
            'Add each column name to a tab delimited string
            sDataToCopy = sDataToCopy + firstColumn.HeaderText + vbTab
            'Get Next Column
            firstColumn = NextVisibleColumn(dgv, firstColumn.Index)
        Loop While Not firstColumn Is Nothing

        'Remove the last tab from the header string
        sDataToCopy = sDataToCopy.Substring(0, sDataToCopy.Length - 1)
        'Add a line break at the end
        sDataToCopy = sDataToCopy + Environment.NewLine
        ' Loop through each row in the DataGridView
        For Each dataGridViewRow As DataGridViewRow In dgv.Rows
            ' Get the first column again
            firstColumn = NextVisibleColumn(dgv, -1)
            ' Do a loop on each visible columns and add the row data to the previously added column names.
            Do
                ' A Nothing cell becomes an empty field, so every line keeps the same number of
                ' tabs. dgv.Rows also includes the new-row placeholder when users may add rows,
                ' which adds an empty last line.
                If Not dataGridViewRow.Cells(firstColumn.Index).Value Is Nothing Then
                    sDataToCopy = sDataToCopy + dataGridViewRow.Cells(firstColumn.Index).Value.ToString()
                End If
                'Add a tab at the end of each cell
                sDataToCopy = sDataToCopy + vbTab
                'Get next column
                firstColumn = NextVisibleColumn(dgv, firstColumn.Index)
            Loop While Not firstColumn Is Nothing
            'Remove the last tab from the row string
            sDataToCopy = sDataToCopy.Substring(0, sDataToCopy.Length - 1)
            'Add a line break at the end
            sDataToCopy = sDataToCopy + Environment.NewLine
        Next
        'Create the DataObject and add the formatted string to the DataObject
        Dim dataObj As New DataObject
        dataObj.SetText(sDataToCopy)
        ' Passing True keeps the text on the clipboard after the program exits.
        Clipboard.SetDataObject(dataObj, True)
    End Sub
    ''' <summary>
    ''' Reads the system drive's volume serial number through Scripting.FileSystemObject. This
    ''' number is what the per-machine licence is encrypted from. The raw serial can be negative, so
    ''' Math.Abs is applied: -123456 becomes "123456". "-1" is returned when the drive is not ready
    ''' or the COM call fails.
    ''' </summary>
    Public Shared Function GetDriveSerialNumber() As String
        GetDriveSerialNumber = "-1"
        Try
            Dim FSO
            FSO = CreateObject("Scripting.FileSystemObject")
            Dim objDrive
            objDrive = FSO.getdrive(Environ("systemdrive"))
            With objDrive
                If .isready Then
                    GetDriveSerialNumber = CStr(Math.Abs(.serialnumber))
                Else
                    GetDriveSerialNumber = "-1"
                End If
            End With
        Catch ex As Exception
        End Try
        Return GetDriveSerialNumber
    End Function
    ''' <summary>
    ''' Requires both licence rows. The machine row must decrypt to this drive's serial number, and
    ''' the server row must decrypt to the session company name. The second check can only clear the
    ''' result: if the server row is missing or does not match, the answer is False even when the
    ''' machine row matched.
    ''' </summary>
    Public Shared Function IsValidLicense() As Boolean
        IsValidLicense = False
        Try
            Dim objDES As New NorvaRix.Simple3Des(Setup.EncryptionKey)
            Dim strLicense As String = GetLicense()
            If strLicense <> "" Then
                If objDES.DecryptData(strLicense) = GetDriveSerialNumber() Then IsValidLicense = True
            End If
            strLicense = GetCompanyLicense()
            If strLicense = "" Then
                IsValidLicense = False
            Else
                If objDES.DecryptData(strLicense) <> mSession.CompanyName Then IsValidLicense = False
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Checks only the server row, which must decrypt to the current company name.
    ''' </summary>
    Public Shared Function IsValidCompanyLicense() As Boolean
        IsValidCompanyLicense = False
        Try
            Dim objDES As New NorvaRix.Simple3Des(Setup.EncryptionKey)
            Dim strLicense As String = GetCompanyLicense()
            If strLicense <> "" Then
                If objDES.DecryptData(strLicense) = mSession.CompanyName Then IsValidCompanyLicense = True
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The per-machine licence row is keyed by this computer's name. The method returns "" when no
    ''' row exists or the query fails.
    ''' </summary>
    Public Shared Function GetLicense() As String
        GetLicense = ""
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select * from license where hostname='" & My.Computer.Name & "'")
            If dt.Rows.Count > 0 Then
                GetLicense = dt.Rows(0).Item("ActivationKey").ToString
            End If
            Return GetLicense
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Server rows share the license table with machine rows and are told apart by the "SRV:"
    ''' prefix on the server name in hostname.
    ''' </summary>
    Public Shared Function GetCompanyLicense() As String
        GetCompanyLicense = ""
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select * from license where hostname='SRV:" & mSession.GetServerName & "'")
            If dt.Rows.Count > 0 Then
                GetCompanyLicense = dt.Rows(0).Item("ActivationKey").ToString
            End If
            Return GetCompanyLicense
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Downloads a page from a public IP-echo service and keeps the first dotted-quad pattern in
    ''' it. Having no network, or finding no match, returns Nothing.
    ''' </summary>
    Public Shared Function GetPublicIP() As String
        Try
            Dim external_ip As String = New Net.WebClient().DownloadString("http://checkip.dyndns.org/")
            external_ip = (New Regex("\d{1,3}\.\d{1,3}\.\d{1,3}\.\d{1,3}")).Matches(external_ip)(0).ToString()
            GetPublicIP = external_ip
        Catch
            GetPublicIP = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes licence rows for this machine and reports the result of IsValidLicense. If the
    ''' company licence already checks out, only this computer's row is replaced with its encrypted
    ''' drive serial. Otherwise the LA service must recognise the drive serial, the public IP or the
    ''' company name. Both the machine row and the server row are then rewritten. Under On Error
    ''' Resume Next a failed step is skipped and the later steps still run.
    ''' </summary>
    Public Shared Sub Activate()
        On Error Resume Next
        If IsValidCompanyLicense() Then 'company licensed
            mSession.ExecuteNonQuery("delete from license where hostname='" & My.Computer.Name & "'")
            Dim objDES As New NorvaRix.Simple3Des(Setup.EncryptionKey)
            Dim strEncoded As String = objDES.EncryptData(GetDriveSerialNumber).ToString
            Dim strCmd As String = "insert into license (hostname, activationkey) values ('" & My.Computer.Name & "','" & strEncoded & "')"
            mSession.ExecuteNonQuery(strCmd)
            strEncoded = objDES.EncryptData(mSession.CompanyName).ToString
            LA.LogActivation(mSession.CompanyName, GetPublicIP, GetDriveSerialNumber, My.Computer.Name, mSession.GetServerName)
        Else
            ' Or does not short-circuit, so all three FindSerial lookups run, and the serial and
            ' public IP are fetched again for each call.
            If LA.FindSerial(GetDriveSerialNumber) Or LA.FindSerial(GetPublicIP) Or LA.FindSerial(mSession.CompanyName) Then
                mSession.ExecuteNonQuery("delete from license where hostname='" & My.Computer.Name & "'")
                mSession.ExecuteNonQuery("delete from license where hostname='SRV:" & mSession.GetServerName & "'")
                Dim objDES As New NorvaRix.Simple3Des(Setup.EncryptionKey)
                Dim strEncoded As String = objDES.EncryptData(GetDriveSerialNumber).ToString
                Dim strCmd As String = "insert into license (hostname, activationkey) values ('" & My.Computer.Name & "','" & strEncoded & "')"
                mSession.ExecuteNonQuery(strCmd)
                strEncoded = objDES.EncryptData(mSession.CompanyName).ToString
                ' An encoded company name longer than 100 characters makes the ActivationKey
                ' column grow to varchar(1000) before the insert, so the longer key can be stored.
                If strEncoded.Length > 100 Then
                    mSession.ExecuteNonQuery("alter table license alter column ActivationKey varchar(1000)")
                End If
                strCmd = "insert into license (hostname, activationkey) values ('SRV:" & mSession.GetServerName & "','" & strEncoded & "')"
                mSession.ExecuteNonQuery(strCmd)
                'send activation log
                LA.LogActivation(mSession.CompanyName, GetPublicIP, GetDriveSerialNumber, My.Computer.Name, mSession.GetServerName)
            End If
        End If

        ' The message reflects a fresh IsValidLicense check, so any step that failed silently
        ' above shows up here as an unsuccessful activation.
        If Common.IsValidLicense Then
            MsgBox("Activation successfull.", MsgBoxStyle.Information, "Activation")
        Else
            MsgBox("Activation not successfull.", MsgBoxStyle.Critical, "Activation")
        End If
    End Sub
    ''' <summary>
    ''' Accepts an activation key supplied from outside. It is stored for this computer only when it
    ''' decrypts to this drive's serial number, and the comparison trims both sides. A key that
    ''' cannot be decrypted goes to the error message box.
    ''' </summary>
    Public Shared Sub Activate(ByVal data As String)
        Try
            Dim objDES As New NorvaRix.Simple3Des(Setup.EncryptionKey)
            Dim strSerial As String = objDES.DecryptData(data).ToString.Trim
            If strSerial = Common.GetDriveSerialNumber.ToString.Trim Then
                'get name of computer
                Dim strCmd As String = "insert into license (hostname, activationkey) values ('" & My.Computer.Name & "','" & data & "')"
                mSession.ExecuteNonQuery(strCmd)
            End If
            If Common.IsValidLicense Then
                MsgBox("Activation successfull.", MsgBoxStyle.Information, "Activation")
            Else
                MsgBox("Activation not successfull.", MsgBoxStyle.Exclamation, "Activation")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Activation")
        End Try
    End Sub
    ''' <summary>
    ''' Refuses to send a request until a company name is set. It then sends the same identifiers
    ''' that the activation log uses.
    ''' </summary>
    Public Shared Sub RequestActivation()
        If mSession.CompanyName.Trim = "" Then
            MsgBox("Invalid company name. Setup comapny name in the application setup first.", MsgBoxStyle.Critical, "Activation Request")
            Exit Sub
        End If
        Try
            'send request
            LA.SendRequest(mSession.CompanyName, GetPublicIP, GetDriveSerialNumber, My.Computer.Name, mSession.GetServerName)
            MsgBox("Activation request has sent successfully.", MsgBoxStyle.Information, "Activation Request")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Activation Request")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the creation date of the oldest user table in the database as the install date. If the
    ''' query fails, or returns NULL because there are no user tables, the default of 60 days before
    ''' today is kept.
    ''' </summary>
    Public Shared Function InstallDateMin() As DateTime
        InstallDateMin = DateAdd(DateInterval.Day, -60, Today.Date)
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select min(crdate) as crdate from sysobjects where xtype='u'")
            If dt.Rows.Count > 0 Then
                InstallDateMin = dt.Rows(0).Item(0)
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Counts the trial as expired after more than 30 days from InstallDateMin. With the 60-day
    ''' fallback, 60 &gt; 30, so a failed install-date query always counts as expired.
    ''' </summary>
    Public Shared Function IsTrialExpired() As Boolean
        IsTrialExpired = False
        Try
            If DateDiff(DateInterval.Day, InstallDateMin, Today.Date) > 30 Then
                IsTrialExpired = True
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Runs the complete database script on one open connection, one batch at a time. Split cuts at
    ''' every occurrence of the uppercase text GO, so the script must not contain it anywhere except
    ''' as a batch separator. Under On Error Resume Next a failing batch is skipped and the next one
    ''' still runs.
    ''' </summary>
    Public Shared Sub ExecuteScriptComplete(ByVal DBConnectionString As String)
        On Error Resume Next
        Dim dbScript As String = My.Resources.db_script_complete
        Dim cn As New SqlConnection
        cn.ConnectionString = DBConnectionString
        cn.Open()

        Dim Sql As String
        For Each Sql In Split(dbScript, "GO")
            Dim cmd As New SqlCommand(Sql, cn)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Next Sql
        cn.Close()
    End Sub
    ''' <summary>
    ''' Same batch runner as ExecuteScriptComplete, but against the main connection string.
    ''' VerifyDatabase is what calls it.
    ''' </summary>
    Private Shared Sub ExecuteScript(ByVal dbScript As String)
        On Error Resume Next
        Dim cn As New SqlConnection
        cn.ConnectionString = Common.GetConnectionString
        cn.Open()

        Dim Sql As String
        For Each Sql In Split(dbScript, "GO")
            Dim cmd As New SqlCommand(Sql, cn)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Next Sql
        cn.Close()
    End Sub
    ''' <summary>
    ''' Returns the decimals setting from appsetup, or 0 when there is no row or the query fails.
    ''' </summary>
    Public Shared Function GetDecimals() As Integer
        GetDecimals = 0
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select decimals from appsetup")
            If dt.Rows.Count > 0 Then
                GetDecimals = dt.Rows(0).Item(0)
            End If
        Catch
            GetDecimals = 0
        End Try
    End Function
    ''' <summary>
    ''' Returns 1 when setup has no row but 0 when the query fails, so callers can see two different
    ''' fallbacks.
    ''' </summary>
    Public Shared Function GetSetupNewDocID() As Integer
        GetSetupNewDocID = 1
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select NewDocID from setup")
            If dt.Rows.Count > 0 Then
                GetSetupNewDocID = dt.Rows(0).Item(0)
            End If
        Catch
            GetSetupNewDocID = 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored caption for a column, falling back to the column name itself.
    ''' </summary>
    Public Shared Function GetColDesc(ByVal colName As String) As String
        GetColDesc = colName
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select column_desc from colsdesc where column_name='" & Replace(colName, "'", "''") & "'")
            If dt.Rows.Count > 0 Then
                GetColDesc = dt.Rows(0).Item(0).ToString
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Returns the saved width, or the given default when there is no row. The value passes through
    ''' ToString, so a DBNull width gives "", the Integer conversion fails, and the default is kept.
    ''' </summary>
    Public Shared Function GetColWidth(ByVal colName As String, Optional ByVal colwidth As Integer = 100) As Integer
        GetColWidth = colwidth
        Try
            Dim dt As New DataTable
            dt = mSession.GetData("select column_width from colsdesc where column_name='" & Replace(colName, "'", "''") & "'")
            If dt.Rows.Count > 0 Then
                GetColWidth = dt.Rows(0).Item(0).ToString
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Saves one column width in colsdesc through MasterData. A missing column first gets a row
    ''' whose description is its own name. This is why GetColDesc returns the plain name until
    ''' someone edits that description.
    ''' </summary>
    Public Shared Sub SaveColWidth(ByVal colName As String, ByVal colWidth As Integer)
        On Error Resume Next
        Dim ds As New MasterData(mSession, "colsdesc")
        Dim dt As New DataTable
        dt = ds.Find("column_name='" & Replace(colName, "'", "''") & "'")
        Dim dr As DataRow = Nothing
        If dt.Rows.Count = 0 Then
            dr = dt.NewRow
            dr.Item("column_name") = colName
            dr.Item("column_desc") = colName
            dt.Rows.Add(dr)
        Else
            dr = dt.Rows(0)
        End If
        dr.Item("column_width") = colWidth
        ds.Save(dt)
    End Sub
    ''' <summary>
    ''' Next bill number for the branch named in the first setup row: the highest docid + 1, or 1
    ''' when there are none. The result is never below mSession.NewDocID. For example, a highest
    ''' docid of 41 gives 42, but a NewDocID of 100 gives 100.
    ''' </summary>
    Public Shared Function NewBillNo() As Integer
        NewBillNo = mSession.GetData("select isnull(max(docid),0)+1 as nBillNo from msale where branchid=(select top 1 branchid from setup)").Rows(0).Item(0)
        If NewBillNo < mSession.NewDocID Then NewBillNo = mSession.NewDocID
    End Function
    ''' <summary>
    ''' Next slip number, computed the same way as bills, with the slips gcode matched against the
    ''' setup branch.
    ''' </summary>
    Public Shared Function NewSlipNo() As Integer
        NewSlipNo = mSession.GetData("select isnull(max(slipno),0)+1 as nSlipNo from slips where gcode=(select top 1 branchid from setup)").Rows(0).Item(0)
    End Function
    Public Shared Function NewComplaintNo() As Integer
        NewComplaintNo = mSession.GetData("select isnull(max(docid),0)+1 as id from complaints where branchid=(select top 1 branchid from setup)").Rows(0).Item(0)
    End Function
    ''' <summary>
    ''' Unlike the other numbering helpers, this one takes the highest docid across all of
    ''' ReturnMaster, with no branch filter.
    ''' </summary>
    Public Shared Function NewDocID() As Integer
        NewDocID = mSession.GetData("select isnull(max(docid),0)+1 as id from [ReturnMaster]").Rows(0).Item(0)
    End Function
    Public Shared Function NewExpenseID() As Integer
        NewExpenseID = mSession.GetData("select isnull(max(docid),0)+1 as id from [Expenses] where branchid=(select top 1 branchid from setup)").Rows(0).Item(0)
    End Function
    ''' <summary>
    ''' Latest current reading for a brand, ordered by billdate. Returns 0 when the brand has no
    ''' bills.
    ''' </summary>
    Public Shared Function GetPreviousReading(ByVal BrandID As Integer) As Integer
        GetPreviousReading = 0
        Dim dt As New DataTable
        dt = mSession.GetData("select top 1 currentreading as cr from billing where brandid=" & BrandID & " order by billdate desc")
        If dt.Rows.Count > 0 Then
            GetPreviousReading = dt.Rows(0).Item(0)
        End If
    End Function
    ''' <summary>
    ''' Sums the unpaid balances from the brand's most recent bill before the current billing month.
    ''' The bill type chooses the table: "B" means billingothers, "R" means billingrent, and
    ''' anything else means billing.
    ''' </summary>
    Public Shared Function GetArrearsN(ByVal BrandID As Integer, ByVal BillDate As Date, ByVal BillType As String) As Integer
        Dim BalAmount As Single = 0

        ' Subtracting the day-of-month gives the last day of the previous month. Day 15 minus 15
        ' days lands on the last day of the month before, so only bills dated earlier than that
        ' are considered.
        Dim PrevBillDate As DateTime = DateAdd(DateInterval.Day, -BillDate.Day, BillDate)
        Dim dt As New DataTable
        Dim StrSQL As String
        'get previous bill date
        'get previous bill items
        Dim strbillingtable As String = "billing"
        Select Case BillType.ToUpper
            Case "B" : strbillingtable = "billingothers"
            Case "R" : strbillingtable = "billingrent"
        End Select
        StrSQL = "select * from BillingLedger 
            where billtype=@billtype and billno in 
            (select top 1 billno from " & strbillingtable & " where brandid=@brandid and billdate<@date order by billdate desc)"


        Using objConnection As New SqlClient.SqlConnection(Common.GetConnectionString)
            Using objAdapter As New SqlClient.SqlDataAdapter("sp_GetArrears", objConnection)
                ' The adapter is built with a procedure name, but the command is then switched to
                ' text and replaced with the parameterised query above.
                objAdapter.SelectCommand.CommandType = CommandType.Text
                objAdapter.SelectCommand.CommandText = StrSQL
                objAdapter.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@brandid", BrandID))
                objAdapter.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@date", PrevBillDate))
                objAdapter.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@billtype", BillType))
                objAdapter.Fill(dt)
            End Using
        End Using
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' A line counts only while total - received - discount > 0, but what it adds uses
                ' the after-due-date amount. For example, total 1000, after-due 1100, received 300
                ' and discount 0 give 700 > 0, so 800 is added. The Single total is converted to
                ' Integer on return.
                If dr("totalamount") - dr("received") - dr("discount") > 0 Then BalAmount += dr("AmountAfterDueDate") - dr("received") - dr("discount")
            Next
        End If
        Return BalAmount
    End Function

    ''' <summary>
    ''' Takes the time from the database server, so all stations share one clock.
    ''' </summary>
    Public Shared Function CurrentDateTime() As Date
        Return CDate(mSession.GetData("select getdate() as dt").Rows(0).Item(0))
    End Function
    Public Shared Function GetPostingData(ByVal Year As Integer, ByVal Month As Integer) As DataTable
        Dim dt As New DataTable

        Using objConnection As New SqlClient.SqlConnection(Common.GetConnectionString)
            Using objAdapter As New SqlClient.SqlDataAdapter("sp_Posting", objConnection)
                objAdapter.SelectCommand.CommandType = CommandType.Text
                objAdapter.SelectCommand.CommandText = ""
                objAdapter.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@year", Year))
                objAdapter.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@month", Month))
                objAdapter.Fill(dt)
            End Using
        End Using
        Return dt
    End Function
    Public Shared Sub VerifyDatabase()
        ExecuteScript(My.Resources.db_script)
    End Sub
    ''' <summary>
    ''' Registers every menu entry from the AppMenu resource as a security object, skipping any that
    ''' already exist. Entries are separated by "|" and fields by ",", and only 4-field entries are
    ''' used. An entry with an empty first field sets the current parent form and caption. Other
    ''' entries are child items whose parent caption is the current one when their first field names
    ''' the current form. For example, ",frmMain,Main,x" followed by "frmMain,frmSales,Sales,y"
    ''' registers frmSales with parent "Main".
    ''' </summary>
    Public Shared Sub ValidateUserObjects()
        On Error Resume Next
        Dim curForm As String = ""
        Dim curCap As String = ""
        For Each s As String In Split(My.Resources.AppMenu, "|")
            Dim ar() As String = Split(s.Replace(vbNewLine, ""), ",")
            If ar.Count = 4 Then
                If ar(0).ToString = "" Then
                    curForm = ar(1)
                    curCap = ar(2)
                Else
                    Dim newForm As String
                    Dim newCaption As String
                    Dim parentForm As String = ""
                    newForm = ar(1)
                    newCaption = ar(2)
                    If curForm = ar(0) Then
                        parentForm = curCap
                    Else
                        For Each sar As String In ar
                            Dim dtar() As String = Split(sar.Replace(vbNewLine, ""), ",")
                            If dtar(1) = ar(1) Then
                                parentForm = ar(2)
                                Exit For
                            End If
                        Next
                    End If
                    If Not mSecurity.UserObjectExists(newForm) Then mSecurity.InsertObject(newForm, newCaption, parentForm)
                End If
            End If
        Next
    End Sub
    Public Shared Function LoadSalesDoc(ByVal DocID As Integer) As DataTable
        Return Sales.GetSalesByDocID(DocID)
    End Function
    Public Shared Function LoadSetup() As DataTable
        Return GetSetup()
    End Function
    Public Shared Function LoadAppSetup() As DataTable
        Return AppSetup()
    End Function
    Public Shared Function LoadSales(ByVal DocDate As Date) As DataTable
        Return Sales.GetData(DocDate)
    End Function
    Public Shared Function LoadSalesLast15(ByVal DocDate As Date) As DataTable
        Return Sales.GetSalesLast15(DocDate)
    End Function
    ''' <summary>
    ''' Saves each column width under its column name. grd is late-bound, and the first failure
    ''' silently ends the loop.
    ''' </summary>
    Public Shared Sub GridColWidthsSave(grd As Object)
        Try
            For Each col As DataGridViewColumn In grd.Columns
                SaveColWidth(col.Name, col.Width)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies saved widths by column name, keeping each column's current width when nothing is
    ''' stored.
    ''' </summary>
    Public Shared Sub GridColWidthsGet(grd As Object)
        Try
            For Each col As DataGridViewColumn In grd.Columns
                col.Width = GetColWidth(col.Name, col.Width)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds the combo to a table query ordered by the display field. The value field is added only
    ''' when it differs from the display field, ignoring case, so the same column is not selected
    ''' twice. DropDownList allows only listed values to be picked.
    ''' </summary>
    Public Shared Sub AttachCombo(ByVal cbo As ComboBox, ByVal tablename As String, ByVal displayfield As String, ByVal valuefield As String)
        On Error Resume Next
        Dim dt As New DataTable
        Dim fields As String = displayfield
        If displayfield.ToLower <> valuefield.ToLower Then
            fields &= "," & valuefield
        End If
        dt = mSession.GetData("select " & fields & " from " & tablename & " order by " & displayfield)
        With cbo
            .DataSource = dt
            .DisplayMember = displayfield
            .ValueMember = valuefield
            .DropDownStyle = ComboBoxStyle.DropDownList
        End With
    End Sub
    ''' <summary>
    ''' Looks up an item in mfv by item id and fills an iItem, with ITEMFOUND False when there is no
    ''' row. Items with a non-zero brand id ask the user for the rate, starting at 0, and have their
    ''' tax percentage cleared. Errors are skipped under On Error Resume Next.
    ''' </summary>
    Public Shared Function FindItem(ByVal ItemNo As String) As iItem
        On Error Resume Next
        Dim objItem As New iItem
        objItem.ITEMFOUND = False
        Dim strSQL As String = "select * from mfv where itemid='" & Replace(ItemNo, "'", "''") & "'"
        Dim dt As New DataTable
        dt = mSession.GetData(strSQL)
        If dt.Rows.Count > 0 Then
            With objItem
                .ITEMFOUND = True
                .ITEMNO = dt.Rows(0).Item("itemid").ToString
                .ITEMNAME = dt.Rows(0).Item("descp").ToString
                .ITEMRATE = dt.Rows(0).Item("srate")
                .UOM = dt.Rows(0).Item("unit").ToString
                .BRANDID = dt.Rows(0).Item("brandid").ToString
                .DISC = dt.Rows(0).Item("disc")
                .TaxPer = dt.Rows(0).Item("taxper")
                If .BRANDID <> 0 Then
                    .ITEMRATE = InputBox("Enter Brand Rate", "Rate", 0)
                    .TaxPer = 0
                End If
            End With
        End If
        Return objItem
    End Function
    ''' <summary>
    ''' Adds to FindItem the rate from the latest return line for the item, ordered by return date,
    ''' as its cost. Cost is left unchanged when there are no returns.
    ''' </summary>
    Public Shared Function FindItemWithCost(ByVal ItemNo As String) As iItem
        On Error Resume Next
        Dim objItem As New iItem
        objItem = FindItem(ItemNo)
        'find item cost
        Dim dt As New DataTable

        dt = mSession.GetData("select top 1 [date], ItemCode, Rate from ReturnDetail a inner join ReturnMaster b 
            on a.DocId=b.DocId where ItemCode='" & Replace(ItemNo, "'", "''") & "' order by [date] desc")
        If dt.Rows.Count > 0 Then
            objItem.Cost = dt.Rows(0).Item("Rate")
        End If
        Return objItem
    End Function
    ''' <summary>
    ''' The srate&lt;&gt; condition makes the update touch no rows when the price has not changed.
    ''' </summary>
    Public Shared Sub UpdateSalePrice(ByVal ItemID As String, ByVal SRate As Single)
        Dim strsql As String = "update mf set srate=" & SRate & " where itemid='" & Replace(ItemID, "'", "''") & "' and srate<>" & SRate
        mSession.ExecuteNonQuery(strsql)
    End Sub
    ''' <summary>
    ''' Finds a slip that is not yet adjusted, meaning adjdno is NULL or 0. Val reads only the
    ''' leading digits of SlipNo, so non-numeric text searches for slip 0.
    ''' </summary>
    Public Shared Function FindSlip(ByVal SlipNo As String, ByVal SlipType As String) As iSlip
        On Error Resume Next
        Dim objSlip As New iSlip
        objSlip.SlipFound = False
        Dim strSQL As String = "select * from slips where slipno=" & Val(SlipNo) & " and [type]='" & Replace(SlipType, "'", "''") & "' and isnull(adjdno,0)=0"
        Dim dt As New DataTable
        dt = mSession.GetData(strSQL)
        If dt.Rows.Count > 0 Then
            With objSlip
                .SlipFound = True
                .Amount = dt.Rows(0).Item("amount")
            End With
        End If
        Return objSlip
    End Function
    ''' <summary>
    ''' A discount is found only while the server's current time lies between its begin and end
    ''' dates, both ends included.
    ''' </summary>
    Public Shared Function FindDisc(ByVal DiscID As Integer) As iDisc
        On Error Resume Next
        Dim objDisc As New iDisc
        objDisc.DiscFound = False
        Dim strSQL As String = "select * from discounts where getdate() between begindate and enddate and discountid=" & DiscID
        Dim dt As New DataTable
        dt = mSession.GetData(strSQL)
        If dt.Rows.Count > 0 Then
            With objDisc
                .DiscFound = True
                .id = DiscID
                .Amount = dt.Rows(0).Item("amount")
                .Per = dt.Rows(0).Item("per")
            End With
        End If
        Return objDisc
    End Function
    ''' <summary>
    ''' Generic single-value lookup that returns the first column of the first match, or "". This
    ''' overload quotes the value as text and doubles its quotes; the table and field names are
    ''' inserted as given.
    ''' </summary>
    Public Shared Function FindField(ByVal TableName As String, ByVal FieldToFind As String, ByVal ValueToFind As String, ByVal ReturnField As String) As String
        On Error Resume Next
        Dim strReturn As String = ""
        Dim strSQL As String = "select " & ReturnField & " from " & TableName & " where " & FieldToFind & " ='" & Replace(ValueToFind, "'", "''") & "'"
        Dim dt As New DataTable
        dt = mSession.GetData(strSQL)
        If dt.Rows.Count > 0 Then
            strReturn = dt.Rows(0).Item(0).ToString
        End If
        Return strReturn
    End Function
    ''' <summary>
    ''' Integer overload: the value goes into the SQL unquoted, so FieldToFind must be a numeric
    ''' column.
    ''' </summary>
    Public Shared Function FindField(ByVal TableName As String, ByVal FieldToFind As String, ByVal ValueToFind As Integer, ByVal ReturnField As String) As String
        On Error Resume Next
        Dim strReturn As String = ""
        Dim strSQL As String = "select " & ReturnField & " from " & TableName & " where " & FieldToFind & " =" & ValueToFind
        Dim dt As New DataTable
        dt = mSession.GetData(strSQL)
        If dt.Rows.Count > 0 Then
            strReturn = dt.Rows(0).Item(0).ToString
        End If
        Return strReturn
    End Function
    Public Shared Function IsUserValid(ByVal userid As String, ByVal password As String) As Boolean
        Dim objUser As New NorvaRix.User
        IsUserValid = objUser.Login(userid, password)
    End Function
    ''' <summary>
    ''' True when discountusers holds a row pairing this discount with this user.
    ''' </summary>
    Public Shared Function IsDiscAllowedToUser(ByVal DiscountID As Integer, ByVal UserID As String) As Boolean
        IsDiscAllowedToUser = False
        Dim strSQL As String = "select * from discountusers where discountid=" & DiscountID & " and userid='" & Replace(UserID, "'", "''") & "'"
        If mSession.GetData(strSQL).Rows.Count > 0 Then IsDiscAllowedToUser = True
    End Function
    ''' <summary>
    ''' Server date with the time removed: the getdate value is formatted as yyyy-MM-dd and
    ''' converted back to Date. If the query fails, the local date is kept.
    ''' </summary>
    Public Shared Function ServerDate() As Date
        On Error Resume Next
        ServerDate = Now.Date

        Dim dt As New DataTable
        dt = mSession.GetData("Select getdate()")
        If dt.Rows.Count > 0 Then ServerDate = Format(dt.Rows(0).Item(0), "yyyy-MM-dd")
        dt.Dispose()
        Return ServerDate
    End Function
    ''' <summary>
    ''' Returns a one-row table with the QR image as BMP bytes in a byte-array column, a shape a
    ''' report image field can bind to. The QR encodes the sale's FBR_InvoiceNo with error
    ''' correction level Q at 5 pixels per module. An unknown docid makes Rows(0) throw to the
    ''' caller.
    ''' </summary>
    Public Shared Function GetQRCode(ByVal docid As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Image", GetType(Byte()))
        Dim strInvoiceNumberForQr As String
        strInvoiceNumberForQr = mSession.GetData("select FBR_InvoiceNo from msale where docid=" & docid).Rows(0).Item(0).ToString
        Dim qr As New QRCoder.QRCodeGenerator()
        Dim qrData As QRCoder.QRCodeData = qr.CreateQrCode(strInvoiceNumberForQr, QRCoder.QRCodeGenerator.ECCLevel.Q)
        Dim qrCode As New QRCoder.QRCode(qrData)
        Dim bitMap As System.Drawing.Bitmap = qrCode.GetGraphic(5)
        Using stream As New System.IO.MemoryStream()
            bitMap.Save(stream, Imaging.ImageFormat.Bmp)
            Dim dr As DataRow = dt.NewRow
            dr.Item("Image") = stream.ToArray()
            dt.Rows.Add(dr)
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Same QR code as GetQRCode, but returns the Bitmap object itself for direct display.
    ''' </summary>
    Public Shared Function GetQRCodeImage(ByVal docid As Integer) As System.Drawing.Image
        Dim strInvoiceNumberForQr As String
        strInvoiceNumberForQr = mSession.GetData("select FBR_InvoiceNo from msale where docid=" & docid).Rows(0).Item(0).ToString
        Dim qr As New QRCoder.QRCodeGenerator()
        Dim qrData As QRCoder.QRCodeData = qr.CreateQrCode(strInvoiceNumberForQr, QRCoder.QRCodeGenerator.ECCLevel.Q)
        Dim qrCode As New QRCoder.QRCode(qrData)
        Dim bitMap As System.Drawing.Bitmap = qrCode.GetGraphic(5)
        Using stream As New System.IO.MemoryStream()
            bitMap.Save(stream, Imaging.ImageFormat.Bmp)
        End Using
        Return bitMap
    End Function

    ''' <summary>
    ''' Sales tax from the setup table, with NULL read as 0. An empty setup table makes Rows(0)
    ''' throw to the caller.
    ''' </summary>
    Public Shared Function GetSalesTax() As Single
        Return mSession.GetData("select isnull(salestax,0) SalesTax from Setup").Rows(0).Item(0)
    End Function
    ''' <summary>
    ''' Writes every row as pipe-separated field text with no header line, and replaces any existing
    ''' file. Values that contain "|" are written as they are.
    ''' </summary>
    Public Shared Sub ExportToTextFile(ByVal dt As DataTable, ByVal filename As String)
        On Error Resume Next
        ' Create a StringBuilder object to store the data rows
        Dim sb As New System.Text.StringBuilder()

        ' Loop through DataTable rows
        For Each row As DataRow In dt.Rows
            ' Add the values of each row to the StringBuilder
            Dim fieldValues As IEnumerable(Of String) = row.ItemArray.Select(Function(element) element.ToString())

            ' Append the field values with the specified delimiter and a line break
            sb.AppendLine(String.Join("|", fieldValues))

        Next

        ' Write the contents of the StringBuilder to a text file
        System.IO.File.WriteAllText(filename, sb.ToString())
    End Sub
    ''' <summary>
    ''' Each of these setup getters builds a new MyXml and calls GetData again, so a change to the
    ''' configuration shows up on the next call.
    ''' </summary>
    Public Shared Function BackOffice() As String

        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.BackOffice
    End Function

    Public Shared Function Get_FBR_POSID() As String
        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.FBR_POSID
    End Function
    Public Shared Function Get_FBR_PCTCode() As String
        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.FBR_PCTCode
    End Function
    Public Shared Function Get_FBR_REST_Uri() As String
        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.FBR_REST_Uri
    End Function
    Public Shared Function IsFixTax() As Boolean

        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.FixTax
    End Function
    Public Shared Function IsFBRCheck() As Boolean

        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.FBR_Check
    End Function
    Public Shared Function InvoiceFormat() As enum_InvoiceFormat
        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.InvoiceFormat
    End Function
    Public Shared Function IsRateEnabled() As Boolean
        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup.EnableRateEditing
    End Function
    ''' <summary>
    ''' Shared source for the printer and consolidation settings above. It returns whatever
    ''' MyXml.GetData produces, with no extra checks.
    ''' </summary>
    Public Shared Function GetSetupInfo() As Setup_Info

        Dim objsetup As New Setup_Info
        Dim objMyXml As New MyXml
        objsetup = objMyXml.GetData()
        Return objsetup
    End Function
End Class
