''' <summary>
''' Preview passes the date-only values of both pickers to DLPOS.Sales.FBRTaxDetail and binds the
''' returned table to a new frmReport viewer. The viewer loads the embedded rptTax.rdlc report, and
''' the source name "dsTax" must match that report's dataset. Old sources are cleared first, and the
''' report is shown without blocking.
''' </summary>
Public Class frmTaxRpt
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Try
            Dim tmpTable As New DataTable
            tmpTable = DLPOS.Sales.FBRTaxDetail(dtpFDate.Value.Date, dtpTDate.Value.Date)
            Dim DSP1 As New Microsoft.Reporting.WinForms.ReportDataSource("dsTax", tmpTable)
            Dim vfrmReport As New frmReport
            With vfrmReport.rptViewer.LocalReport
                .ReportEmbeddedResource = "NorvaRix.rptTax.rdlc"
                .DataSources.Clear()
                .DataSources.Add(DSP1)

            End With
            vfrmReport.Text = "FBR Tax Detail"
            vfrmReport.rptViewer.RefreshReport()
            vfrmReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
End Class
