''' <summary>
''' Lets a user view, edit and add complaint records. Loading fills the grid, through a binding
''' source, from the Complaints table and fills the type combo from complaint_types. The save button
''' writes grid edits back through MasterData. The add button builds one new row from the entry
''' fields, saves it the same way, then reloads the grid. Typing a bill number fills the item combo
''' with the distinct sales descriptions for that document id.
''' </summary>
Public Class frmComplaints

    Private Sub frmComplaints_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' On Error Resume Next means a failed query leaves the grid unbound without any message.
        On Error Resume Next
        Dim dt As New DataTable
        dt = mSession.GetData("select * from Complaints")
        ComplaintsBindingSource.DataSource = dt
        ComplaintsBindingNavigator.BindingSource = ComplaintsBindingSource
        ComplaintsDataGridView.DataSource = ComplaintsBindingSource
        Common.AttachCombo(cboType, "complaint_types", "descp", "id")

    End Sub
    Private Sub ComplaintsBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComplaintsBindingNavigatorSaveItem.Click
        Try
            ' Validate and EndEdit commit the cell being edited into the DataTable before saving,
            ' so the last change is not lost.
            Validate()
            Me.ComplaintsBindingSource.EndEdit()
            Dim dt As New DataTable
            dt = ComplaintsBindingSource.DataSource

            Dim md As New MasterData(mSession, "Complaints")
            md.Save(dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try
    End Sub

    Private Sub txtBillNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBillNo.TextChanged
        ' Any failure in the conversion or the query is skipped silently, leaving the item combo
        ' empty.
        On Error Resume Next
        cboItemDesc.Items.Clear()
        Dim dt As New DataTable
        Dim billNo As Decimal = CDec(txtBillNo.Value)
        ' The number is formatted with the invariant culture so a fractional value is written as
        ' 12.5, never 12,5, whatever the user's locale.
        dt = mSession.GetData("select distinct descp from sales where docid=" & billNo.ToString(System.Globalization.CultureInfo.InvariantCulture) & " order by descp")
        For Each r As DataRow In dt.Rows
            cboItemDesc.Items.Add(r(0).ToString)
        Next

        dt.Dispose()
    End Sub
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Try
            Dim dt As New DataTable
            ' Top 0 returns no rows but does return the table's columns, so NewRow gets the
            ' Complaints schema.
            dt = mSession.GetData("select top 0 * from complaints")
            Dim rx = dt.NewRow
            dt.Rows.Add(rx)
            Dim md As MasterData
            With rx
                .Item("BranchID") = Setup.BranchID()
                .Item("DocID") = Common.NewComplaintNo()
                .Item("DocDate") = dtpDate.Value.Date
                .Item("Type") = cboType.SelectedValue
                .Item("Customer") = txtCustomer.Text
                .Item("Contact") = txtContact.Text
                .Item("BillNo") = txtBillNo.Value
                .Item("ItemDesc") = cboItemDesc.Text
                .Item("CustRemarks") = txtCustRemarks.Text
                .Item("MgrRemarks") = txtMgrRemarks.Text
            End With
            md = New MasterData(mSession, "Complaints")
            md.Save(dt)


            ' Reloading re-queries the table so the grid shows the newly added row.
            frmComplaints_Load(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Add Error")
        End Try
    End Sub
End Class
