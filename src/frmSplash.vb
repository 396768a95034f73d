Public Class frmSplash
    ' The start: with no connections.xml the database setup comes first, and its Save
    ' ends the program; otherwise the login.
    Private Sub frmSplash_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblVersion.Text = "Version " & Common.Version()
        Application.DoEvents()
        If Not IO.File.Exists("connections.xml") Then
            frmSetup.ShowDialog()
            Me.Close()
        Else
            Me.Hide()
            frmLogin.Show()
        End If
    End Sub
End Class
