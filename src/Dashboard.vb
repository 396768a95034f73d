Public Class Dashboard
    Private Sub Dashboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The 15 latest days with sales up to the server's date, newest first.
        grdSales.DataSource = LoadSalesLast15(ServerDate)
    End Sub
End Class
