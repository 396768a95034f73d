''' <summary>
''' Records a type "T" slip typed into the form as a new row in the slips table, prints it, and
''' clears the form for the next entry. On load, the payment-mode combo is bound and the fields are
''' reset. Save builds one row from the slips schema, fills it from the fields and the session,
''' saves it through MasterData, then tries to print by slip number and resets.
''' </summary>
Public Class frmAdvance

    Private Sub frmAdvance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            'attachcombo

            AttachCombo(cboModeOfPayment, "modes", "stype", "stype")

            'resets the value
            Reset()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            Dim MD As New MasterData(mSession, "slips")
            Dim dt As New DataTable

            ' "top 0" returns the slips columns with no rows, so NewRow gets the table's schema
            ' without loading data.
            dt = mSession.GetData("select top 0 * from slips")

            Dim dr As DataRow
            dr = dt.NewRow


            With dr
                .Item("gcode") = BranchID()
                .Item("type") = "T"
                ' The slip number is taken fresh from NewSlipNo here, not from the number shown in
                ' txtSlipNo.
                .Item("slipno") = NewSlipNo()
                .Item("DATE") = ServerDate()
                .Item("REFNO") = txtRefNo.Text
                .Item("SALMAN") = txtSalMan.Text
                .Item("PERSON") = txtPerson.Text
                .Item("PHONENO") = txtPhone.Text
                .Item("AMOUNT") = txtAmount.Value
                .Item("REMARKS") = txtRemarks.Text
                .Item("USERNAME") = mSession.UserID
                .Item("STYPE") = cboModeOfPayment.SelectedValue
                .Item("APPROVAL") = txtApproval.Text

            End With

            dt.Rows.Add(dr)
            MD.Save(dt)

            ' A print failure is ignored so Reset still runs once the save succeeds. A save error
            ' goes to the outer handler and skips Reset, keeping the entries.
            Try
                Dim dp As New DirectPrint
                dp.PrintSlip(dr.Item("slipno"))
            Catch ex As Exception
            End Try


            Reset()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub Reset()

        txtSlipNo.Text = NewSlipNo()
        ' The displayed date uses the local Today, while the saved row uses ServerDate.
        txtDate.Text = Format(Today.Date, "dd/MM/yyyy")
        txtRefNo.Text = ""
        txtSalMan.Text = ""
        txtPhone.Text = ""
        txtAmount.Text = ""
        txtPerson.Text = ""
        txtRemarks.Text = ""
        txtApproval.Text = ""
    End Sub
End Class
