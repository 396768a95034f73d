' A stand-in for Microsoft.Reporting.WinForms (the report viewer) for this project: the viewer
' control. It shows its report's name and parameters and each data source as a table, and prints
' the pages LocalReport.Render writes.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Public Class RenderingCompleteEventArgs
    Inherits EventArgs
End Class

Public Delegate Sub RenderingCompleteEventHandler(sender As Object, e As RenderingCompleteEventArgs)

Public Class ReportViewer
    Inherits UserControl

    Public ReadOnly Property LocalReport As New LocalReport
    Public Event RenderingComplete As RenderingCompleteEventHandler

    Public Sub RefreshReport()
        Controls.Clear()
        Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
        flow.Controls.Add(New Label With {.AutoSize = True, .Font = New Font(Font.FontFamily, 12, FontStyle.Bold), .Text = LocalReport.Heading()})
        For Each ds As ReportDataSource In LocalReport.DataSources
            flow.Controls.Add(New Label With {.AutoSize = True, .Text = ds.Name})
            Dim grid As New DataGridView With {.DataSource = LocalReport.TextTable(ds.Value), .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                .Width = Math.Max(Width - 30, 300), .Height = 45 + 22 * CType(ds.Value, DataTable).Rows.Count}
            grid.RowTemplate.Height = 22
            flow.Controls.Add(grid)
        Next
        Controls.Add(flow)
        ' The event is raised here before RefreshReport returns, with the tables already built;
        ' the real report viewer processes the report in the background and raises
        ' RenderingComplete afterwards.
        RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
    End Sub

    ''' <summary>Asks for a printer, then prints the report's pages (8.5 x 11 in) on it.</summary>
    Public Function PrintDialog() As DialogResult
        Dim pages As New List(Of Stream), index As Integer = 0
        Dim doc As New PrintDocument With {.DocumentName = LocalReport.ReportEmbeddedResource}
        LocalReport.Render("Image", "<DeviceInfo/>", Function(n, ext, enc, mime, seek)
                                                          pages.Add(New MemoryStream)
                                                          Return pages.Last()
                                                      End Function, Nothing)
        AddHandler doc.PrintPage, Sub(sender, e)
                                      pages(index).Position = 0
                                      e.Graphics.DrawImage(New Metafile(pages(index)), New Rectangle(0, 0, 850, 1100))
                                      index += 1
                                      e.HasMorePages = index < pages.Count
                                  End Sub
        Dim dlg As New System.Windows.Forms.PrintDialog With {.Document = doc, .UseEXDialog = True}
        PrintDialog = dlg.ShowDialog()
        If PrintDialog = DialogResult.OK Then doc.Print()
    End Function
End Class
