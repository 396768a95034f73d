''' <summary>
''' An about box showing the application's title and version; OK closes it.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblName.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & Common.Version()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
