Imports System.Drawing.Printing

''' <summary>
''' Prints a receipt line by line: NewPrint starts it, SetFont sets the font of the lines added
''' after it, each Print adds a line (';' separates columns) or images, and DoPrint prints the
''' lines on Common.PrinterName, 280 hundredths of an inch wide, on as many pages as they need.
''' </summary>
Public Module Printer
    Private Const ReceiptWidth As Integer = 280
    Private mList As PrintDatalist
    Private mFont As Font
    Private mIndex As Integer

    Public Sub NewPrint()
        mList = New PrintDatalist
        mFont = New Font("Arial", 8)
    End Sub

    Public Sub SetFont(ByVal name As String, ByVal size As Single, ByVal style As FontStyle)
        mFont = New Font(name, size, style)
    End Sub

    Public Sub Print(ByVal text As String)
        Print(text, {ReceiptWidth})
    End Sub

    Public Sub Print(ByVal text As String, ByVal widths() As Integer)
        Print(text, widths, 0)
    End Sub

    Public Sub Print(ByVal text As String, ByVal widths() As Integer, ByVal formats() As StringFormat)
        mList.Add(mList.Count, text, mFont, widths, formats)
    End Sub

    Public Sub Print(ByVal text As String, ByVal widths() As Integer, ByVal iLeft As Integer)
        mList.Add(mList.Count, text, mFont, widths, Nothing, iLeft)
    End Sub

    Public Sub Print(ByVal img As Image, ByVal width As Integer, ByVal height As Integer)
        mList.Add(mList.Count, img, width, height)
    End Sub

    Public Sub Print(ByVal img1 As Image, ByVal img2 As Image, ByVal width As Integer, ByVal height As Integer)
        mList.Add(mList.Count, img1, img2, width, height)
    End Sub

    Public Sub DoPrint()
        Dim doc As New PrintDocument
        doc.PrinterSettings.PrinterName = Common.PrinterName
        AddHandler doc.PrintPage, AddressOf PrintPage
        mIndex = 0
        doc.Print()
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Drawn in points (k points to the hundredth of an inch): Mono's printing draws text in
        ' points whatever the page unit.
        Const k As Single = 0.72F
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim y As Single = 10 * k
        Do While mIndex < mList.Count
            Dim line As PrintData = mList(mIndex)
            Dim cells() As String = If(line.StringValue, "").Split(";"c)
            Dim count As Integer = If(line.Images Is Nothing, Math.Min(cells.Length, line.ColumnWidth.Length), 0)
            Dim h As Single = line.Height * k
            For i As Integer = 0 To count - 1
                h = Math.Max(h, e.Graphics.MeasureString(cells(i), line.Fnt, CInt(line.ColumnWidth(i) * k)).Height)
            Next
            If y + h > e.PageBounds.Height * k AndAlso y > 10 * k Then
                e.HasMorePages = True
                Exit Sub
            End If
            Dim x As Single = (10 + line.iLeft) * k
            For i As Integer = 0 To count - 1
                e.Graphics.DrawString(cells(i), line.Fnt, Brushes.Black, New RectangleF(x, y, line.ColumnWidth(i) * k, h), If(line.CAlign Is Nothing, StringFormat.GenericDefault, line.CAlign(i)))
                x += line.ColumnWidth(i) * k
            Next
            If line.Images IsNot Nothing Then
                x += (ReceiptWidth - line.Width * line.Images.Length) / 2 * k
                For Each img As Image In line.Images
                    e.Graphics.DrawImage(img, x, y, line.Width * k, h)
                    x += line.Width * k
                Next
            End If
            y += h
            mIndex += 1
        Loop
    End Sub
End Module

''' <summary>Cell formats for receipt columns: vertical then horizontal alignment.</summary>
Public Class PrintingFormat
    Public MidCenter As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Center}
    Public MidLeft As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Near}
    Public MidRight As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Far}
    Public TopRight As New StringFormat With {.LineAlignment = StringAlignment.Near, .Alignment = StringAlignment.Far}
End Class
