Public Class frmActivation
    Private Sub frmActivation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' These are what the licence key is made from; the user sends them to get a key.
        txtComputer.Text = My.Computer.Name
        txtSerial.Text = GetDriveSerialNumber()
        txtCompany.Text = mSession.CompanyName
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Common.Activate(txtKey.Text.Trim)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
