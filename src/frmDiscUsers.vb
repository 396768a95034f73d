''' <summary>
''' Form for assigning users to discounts: on load both combo boxes are bound through
''' Common.AttachCombo, changing the discount reloads the grid with its users, and the add and
''' delete buttons change the selected pairing through DLPOS.DiscountUsers and then reload.
''' </summary>
Public Class frmDiscUsers
    

    Private Sub frmDiscUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Common.AttachCombo(cboDisc, "Discounts", "discount", "discountid")
        Common.AttachCombo(cboUser, "SUsers", "username", "userid")
        grdDiscUsers.AutoGenerateColumns = False


    End Sub

    Private Sub cboDisc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDisc.SelectedIndexChanged
        RefreshData()
    End Sub
    Private Sub RefreshData()
        ' If CInt or the query fails, the error is skipped and the grid keeps its previous rows.
        On Error Resume Next
        grdDiscUsers.DataSource = modMain.mSession.GetData("select a.userid, b.username from discountusers a inner join susers b on a.UserID=b.UserID where DiscountID=" & CInt(cboDisc.SelectedValue))
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            DLPOS.DiscountUsers.Insert(cboDisc.SelectedValue, cboUser.SelectedValue)
            RefreshData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        Try
            ' The pair removed comes from the two combo boxes, not from the grid's selected row.
            DLPOS.DiscountUsers.Delete(cboDisc.SelectedValue, cboUser.SelectedValue)
            RefreshData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
End Class
