Imports System.Drawing.Printing

''' <summary>
''' Prints a grid's visible columns and rows under a title and a subtitle on the default printer,
''' the columns scaled to the page width, in landscape when asked, on as many pages as needed.
''' </summary>
Public Module GridPrint
    Private mGrid As DataGridView
    Private mTitle As String
    Private mSubTitle As String
    Private mRow As Integer

    Public Sub Print_DataGridView(ByVal grid As DataGridView, ByVal title As String, ByVal subtitle As String, ByVal landscape As Boolean)
        mGrid = grid
        mTitle = title
        mSubTitle = subtitle
        mRow = 0
        Dim doc As New PrintDocument
        doc.DocumentName = title
        doc.DefaultPageSettings.Landscape = landscape
        AddHandler doc.PrintPage, AddressOf PrintPage
        doc.Print()
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Drawn in points (k points to the hundredth of an inch): Mono's printing draws text in
        ' points whatever the page unit.
        Const k As Single = 0.72F
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim m As New RectangleF(e.MarginBounds.X * k, e.MarginBounds.Y * k, e.MarginBounds.Width * k, e.MarginBounds.Height * k)
        Dim cols As List(Of DataGridViewColumn) = mGrid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim scale As Single = m.Width / cols.Sum(Function(c) c.Width)
        Dim rowH As Single = mGrid.Font.GetHeight(e.Graphics) + 3
        Dim y As Single = m.Top
        e.Graphics.DrawString(mTitle, New Font(mGrid.Font.FontFamily, 14, FontStyle.Bold), Brushes.Black, m.Left, y)
        e.Graphics.DrawString(mSubTitle, mGrid.Font, Brushes.Black, m.Left, y + 22)
        y += 22 + rowH * 2
        Dim drawRow = Sub(texts As List(Of String), f As Font)
                          Dim x As Single = m.Left
                          For i As Integer = 0 To cols.Count - 1
                              e.Graphics.DrawString(texts(i), f, Brushes.Black, New RectangleF(x, y, cols(i).Width * scale, rowH))
                              x += cols(i).Width * scale
                          Next
                          y += rowH
                      End Sub
        drawRow(cols.Select(Function(c) c.HeaderText).ToList(), New Font(mGrid.Font, FontStyle.Bold))
        Do While mRow < mGrid.Rows.Count AndAlso y + rowH <= m.Bottom
            If Not mGrid.Rows(mRow).IsNewRow Then drawRow(cols.Select(Function(c) CStr(mGrid.Rows(mRow).Cells(c.Index).FormattedValue)).ToList(), mGrid.Font)
            mRow += 1
        Loop
        e.HasMorePages = mRow < mGrid.Rows.Count
    End Sub
End Module
