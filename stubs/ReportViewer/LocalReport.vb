' A stand-in for Microsoft.Reporting.WinForms (the report viewer) for this project: the report
' classes it calls. No .rdlc is read: a report is its name, its parameters and each data source
' as a table, and Render writes that text as EMF pages whose letters are glyph outlines (polygons),
' the only text this machine's libgdiplus draws from an EMF.
Imports System.Drawing.Drawing2D

Public Delegate Function CreateStreamCallback(name As String, extension As String, encoding As System.Text.Encoding, mimeType As String, willSeek As Boolean) As Stream

Public Class ReportDataSource
    Public Property Name As String
    Public Property Value As Object
    Public Sub New(name As String, value As Object)
        Me.Name = name : Me.Value = value
    End Sub
End Class

Public Class ReportParameter
    Public Property Name As String
    Public Property Value As String
    Public Sub New(name As String, value As String)
        Me.Name = name : Me.Value = value
    End Sub
End Class

Public Class Warning
    Public Property Message As String
End Class

Public Class LocalReport
    Public Property ReportEmbeddedResource As String
    Public ReadOnly Property DataSources As New System.Collections.ObjectModel.Collection(Of ReportDataSource)
    Friend ReadOnly Parameters As New List(Of ReportParameter)

    Public Sub SetParameters(parameter As ReportParameter)
        Parameters.RemoveAll(Function(p) p.Name = parameter.Name)
        Parameters.Add(parameter)
    End Sub

    ''' <summary>The report's name ("NorvaRix.rptTax.rdlc" gives "rptTax") and its parameters.</summary>
    Friend Function Heading() As String
        Dim name As String = Path.GetFileNameWithoutExtension(ReportEmbeddedResource)
        Return name.Substring(name.LastIndexOf("."c) + 1) & String.Concat(Parameters.Select(Function(p) vbCrLf & p.Name & ": " & p.Value))
    End Function

    ''' <summary>A data source's table as text (pictures as "[image]"), as the viewer and the pages show it.</summary>
    Friend Shared Function TextTable(value As DataTable) As DataTable
        Dim result As New DataTable
        For Each c As DataColumn In value.Columns
            result.Columns.Add(c.ColumnName)
        Next
        For Each dr As DataRow In value.Rows
            result.Rows.Add(dr.ItemArray.Select(Function(v) If(TypeOf v Is Byte(), "[image]", v.ToString())).ToArray())
        Next
        Return result
    End Function

    ''' <summary>Each data source as a table: its name, a column-name row and its rows, cells split by " | ".</summary>
    Private Function Lines() As List(Of String)
        Dim result As New List(Of String)
        For Each ds As ReportDataSource In DataSources
            Dim dt As DataTable = TextTable(ds.Value)
            result.Add(" ")
            result.Add(ds.Name)
            result.Add(String.Join(" | ", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            result.AddRange(dt.Rows.Cast(Of DataRow).Select(Function(dr) String.Join(" | ", dr.ItemArray)))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Writes one EMF stream per page, in the page size and margins of deviceInfo (inches; 8.5 x 11
    ''' when not given), through createStream.
    ''' </summary>
    Public Sub Render(format As String, deviceInfo As String, createStream As CreateStreamCallback, ByRef warnings As Warning())
        Const Dpi As Integer = 600
        Dim info As XElement = XElement.Parse(deviceInfo)
        Dim inch = Function(tag As String, dflt As Single) If(info.Element(tag) Is Nothing, dflt, CSng(info.Element(tag).Value.Replace("in", ""))) * Dpi
        Dim pageW As Integer = inch("PageWidth", 8.5F), pageH As Integer = inch("PageHeight", 11)
        Dim left As Single = inch("MarginLeft", 0) + Dpi \ 10, top As Single = inch("MarginTop", 0) + Dpi \ 10
        Dim width As Single = pageW - left - inch("MarginRight", 0) - Dpi \ 10, bottom As Single = pageH - inch("MarginBottom", 0) - Dpi \ 10
        Dim family As New FontFamily("Arial")
        Dim size As Single = If(pageW < 4 * Dpi, 8, 10) * Dpi / 72
        Dim measure As Graphics = Graphics.FromImage(New Bitmap(1, 1))
        Dim page As New GraphicsPath, y As Single = top
        Dim text As New List(Of String)(Heading().Split({vbCrLf}, StringSplitOptions.None))
        text.AddRange(Lines())
        For i As Integer = 0 To text.Count - 1
            Dim style As FontStyle = If(i = 0, FontStyle.Bold, FontStyle.Regular)
            Dim h As Single = measure.MeasureString(text(i), New Font(family, size, style, GraphicsUnit.Pixel), CInt(width)).Height
            If y + h > bottom AndAlso y > top Then
                WritePage(createStream("page", "emf", Nothing, "image/emf", True), page, pageW, pageH)
                page = New GraphicsPath : y = top
            End If
            page.AddString(text(i), family, style, size, New RectangleF(left, y, width, h), StringFormat.GenericDefault)
            y += h
        Next
        WritePage(createStream("page", "emf", Nothing, "image/emf", True), page, pageW, pageH)
        warnings = New Warning() {}
    End Sub

    ''' <summary>
    ''' Writes the page as a classic EMF (88-byte header, 600 device units an inch), with no pen:
    ''' the outer glyph contours filled black, then the holes filled white, each as one
    ''' POLYPOLYGON16 record.
    ''' </summary>
    Private Shared Sub WritePage(stream As Stream, page As GraphicsPath, pageW As Integer, pageH As Integer)
        Dim outers As New List(Of PointF()), holes As New List(Of PointF())
        If page.PointCount > 0 Then
            page.Flatten()
            Dim figures As New List(Of PointF()), pts As PointF() = page.PathPoints, types As Byte() = page.PathTypes, start As Integer = 0
            For i As Integer = 1 To pts.Length
                If i = pts.Length OrElse types(i) = 0 Then figures.Add(pts.Skip(start).Take(i - start).ToArray()) : start = i
            Next
            ' Outer contours and holes turn opposite ways; the largest contour is an outer one.
            Dim area = Function(f As PointF()) Enumerable.Range(0, f.Length).Sum(Function(k) CDbl(f(k).X) * f((k + 1) Mod f.Length).Y - CDbl(f((k + 1) Mod f.Length).X) * f(k).Y)
            Dim outerSign As Integer = Math.Sign(area(figures.OrderByDescending(Function(f) Math.Abs(area(f))).First()))
            For Each f As PointF() In figures
                If Math.Sign(area(f)) = outerSign Then outers.Add(f) Else holes.Add(f)
            Next
        End If
        Dim body As New MemoryStream, w As New BinaryWriter(body), records As Integer = 3
        w.Write(37) : w.Write(12) : w.Write(&H80000008UI) ' EMR_SELECTOBJECT: stock null pen (no outlines)
        For Each group In {Tuple.Create(&H80000004UI, outers), Tuple.Create(&H80000000UI, holes)}
            If group.Item2.Count = 0 Then Continue For
            w.Write(37) : w.Write(12) : w.Write(group.Item1) ' EMR_SELECTOBJECT: stock black / white brush
            Dim count As Integer = group.Item2.Sum(Function(f) f.Length)
            w.Write(91) : w.Write(8 + 24 + 4 * group.Item2.Count + 4 * count) ' EMR_POLYPOLYGON16
            w.Write(0) : w.Write(0) : w.Write(pageW - 1) : w.Write(pageH - 1)
            w.Write(group.Item2.Count) : w.Write(count)
            For Each f In group.Item2 : w.Write(f.Length) : Next
            For Each f In group.Item2
                For Each p In f : w.Write(CShort(p.X)) : w.Write(CShort(p.Y)) : Next
            Next
            records += 2
        Next
        w.Write(14) : w.Write(20) : w.Write(0) : w.Write(16) : w.Write(20) ' EMR_EOF
        Dim h As New BinaryWriter(stream)
        For Each v As Integer In {1, 88, 0, 0, pageW - 1, pageH - 1, 0, 0, (pageW - 1) * 254 \ 60, (pageH - 1) * 254 \ 60,
                                  &H464D4520, &H10000, 88 + CInt(body.Length), records, 1, 0, 0, 0, 6000, 6000, 254, 254}
            h.Write(v) ' EMR_HEADER; nHandles 1 (16 bits) and sReserved share one 32-bit word
        Next
        body.WriteTo(stream)
        h.Flush()
    End Sub
End Class
