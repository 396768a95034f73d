' Point-of-sale bill entry screen. Line items are scanned or picked into grdSales, and each cell
' change recomputes that row's amount, discount and tax-inclusive tax. Slip adjustments and
' discounts are added to grdSlips and grdDisc from the side panel. RefreshTotals sums all three
' grids into the total boxes and is called after row validation, row removal and each add.
' btnSave_Click checks the bill, may fetch an FBR invoice number, writes MSale, DSale,
' AdjustedDetail, DiscountDetail and slips rows in one SQL transaction, then prints and calls
' Reset. GoToNextRow is shared state that decides whether a scan moves on to the next row or to
' the quantity cell.
Imports System.Data.SqlClient

Public Class frmSales
    Private Split1Width As Single = 0

    ''' <summary>
    ''' Restores saved column widths and binds the lookup combos before calling Reset, so a bill
    ''' number and today's date are on screen. AskPrint and ConfirmSave are read from the XML setup
    ''' only here, so a setup change is seen only after the form is reopened. Any exception shows
    ''' its message and skips the remaining steps.
    ''' </summary>
    Private Sub frmSales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            GridColWidthsGet(grdSales)
            GridColWidthsGet(grdSlips)
            GridColWidthsGet(grdDisc)

            With cboSalePerson
                ' The display text joins username and userid so txtFindSalePerson can match on
                ' either one; the userid value is saved as SalePerson and as each row's userid.
                .DataSource = mSession.GetData("select username+' - '+userid+' ' uname, userid from users order by username")
                .DisplayMember = "uname"
                .ValueMember = "userid"
                .DropDownStyle = ComboBoxStyle.DropDownList
            End With
            AttachCombo(cboModeOfPayment, "modes", "stype", "stype")

            ' The grids keep only their designer columns, which the code reaches by name (qty1,
            ' amount1, taxamt and so on) and by index (0 barcode, 2 description, 3 quantity), so
            ' reordering columns breaks CellEnter, CellEndEdit, KeyDown and RowValidating.
            grdSales.AutoGenerateColumns = False
            grdDisc.AutoGenerateColumns = False
            grdSlips.AutoGenerateColumns = False

            AttachCombo(cboUser, "susers", "userid", "userid")
            AttachCombo(cboSlipType, "SlipTypes", "SlipDescription", "SlipType")
            AttachCombo(cboDisc, "Discounts", "Discount", "DiscountID")

            ' Only when rate editing is enabled do the rate and per-unit discount columns become
            ' editable and white; otherwise they keep their designer state, and in quantity mode
            ' CellEnter skips read-only columns.
            If IsRateEnabled() Then
                Dim c As DataGridViewColumn
                For Each c In Me.grdSales.Columns
                    Select Case c.Name.ToLower
                        Case "rate", "disc1"
                            c.ReadOnly = False
                            c.CellTemplate.Style.BackColor = Color.White
                    End Select
                Next c
            End If

            ' Panel2 holds the slip and discount adjustment inputs; it starts hidden and the
            ' Show/Hide menu item toggles it.
            SplitContainer1.Panel2Collapsed = True
            Reset()
            Dim objsetup As New Setup_Info
            Dim objMyXml As New MyXml
            objsetup = objMyXml.GetData
            AskPrint = objsetup.AskPrint
            ConfirmSave = objsetup.ConfirmSave

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
       
    End Sub
    ''' <summary>
    ''' Clears the screen for a new bill. The number from NewBillNo is only a preview, because
    ''' btnSave_Click asks NewBillNo again when it saves. Errors are ignored so one failing control
    ''' does not stop the rest, and the closing RefreshTotals zeroes the totals.
    ''' </summary>
    Private Sub Reset()
        On Error Resume Next
       
            txtDocID.Text = NewBillNo()
            txtDocDate.Text = Format(Today.Date, "dd/MM/yyyy")
            txtCustID.Text = ""
            txtCustName.Text = ""
            txtApproval.Text = ""
            txtCash.Text = ""
            ' The logged-in user is the default approver for btnAddDisc_Click.
            cboUser.Text = mSession.UserID
            ' CASH is the default mode, and it is the one mode that needs no approval text at
            ' save.
            cboModeOfPayment.Text = "CASH"
            grdSales.Rows.Clear()
            grdDisc.Rows.Clear()
            grdSlips.Rows.Clear()
            cboSlipType.SelectedIndex = -1
            cboDisc.SelectedIndex = -1
            chkNoHeader.Checked = False
        RefreshTotals()
    End Sub
    ''' <summary>
    ''' Single accumulators across the three grids; an empty cell adds as zero. Item discounts and
    ''' fixed grid discounts both go into ttlDisc, grid percents go into ttlSper, and slip amounts
    ''' go into ttlSamt.
    ''' </summary>
    Private Sub RefreshTotals()
        On Error Resume Next
            Dim ttlQty As Single = 0
            Dim ttlAmt As Single = 0
            Dim ttlDisc As Single = 0
            Dim ttlSper As Single = 0
            Dim ttlSamt As Single = 0
            Dim ttlTax As Single = 0

            Dim r As DataGridViewRow
            For Each r In Me.grdSales.Rows
                ttlQty += r.Cells("qty1").Value
                ttlAmt += r.Cells("amount1").Value
                ttlDisc += r.Cells("discamt1").Value
                ttlTax += r.Cells("taxamt").Value
            Next r

            For Each r In Me.grdSlips.Rows
                ttlSamt += r.Cells("amount").Value
            Next r

            For Each r In Me.grdDisc.Rows
                ttlDisc += r.Cells("discamt").Value
                ttlSper += r.Cells("per").Value
            Next r

            ' Percent discounts apply to what is left after advances and fixed discounts. Example:
            ' amount 1000, slips 200, fixed discounts 50, percent 10 gives round(750*10/100)=75,
            ' so ttlDisc becomes 125.
            If (ttlAmt <> 0) And (ttlSper <> 0) Then
                ttlDisc += Math.Round(((ttlAmt - ttlSamt - ttlDisc) * ttlSper) / 100, 0)
            End If

        'Calculate the tax share of the discount
        Dim DiscTax As Single = 0
        If ttlDisc <> 0 Then
            ' DiscTax is the tax share inside the tax-inclusive discount. With tax 17 and discount
            ' 117: 117 - round(117/117*100) = 17. It is taken off total tax below, so tax follows
            ' the discounted amount.
            DiscTax = ttlDisc - Math.Round(ttlDisc / (100 + GetSalesTax) * 100, 0)
        End If


        ' These text boxes are the values btnSave_Click and the FBR call read back through .Value,
        ' so they must be refreshed before saving.
        txtTotalQty.Text = ttlQty
            txtTotalAmt.Text = ttlAmt
            txtTotalDisc.Text = ttlDisc

            txtTotalAdv.Text = ttlSamt
            ' Net is amount minus discount minus slip advances, plus 1 when Common.IsFBRCheck is
            ' on. Example: 1000-125-200+1=676. A negative net means the slips exceed the bill.
            txtNetAmt.Text = ttlAmt - ttlDisc - ttlSamt + IIf(Common.IsFBRCheck, 1, 0)

            ' For one particular company name the tax shown is the plain sum of row taxes, with no
            ' DiscTax deduction.
            If mSession.CompanyName.ToLower.Contains("elrotor") Then
                txtTotalTax.Text = ttlTax
            Else
                txtTotalTax.Text = ttlTax - DiscTax
            End If

            ' Cash and balance are blanked on every refresh, so the cashier must type cash again
            ' after any change. btnSave_Click refuses to save when cash is less than net.
            txtCash.Text = ""
            txtBalance.Text = ""
        
    End Sub
    ''' <summary>
    ''' Balance is the change due. Any failure leaves the balance as it was.
    ''' </summary>
    Private Sub txtCash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCash.TextChanged
        Try
            txtBalance.Text = txtCash.Value - txtNetAmt.Value
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when a bill total is on screen. Column widths are saved even when
    ''' the close is then cancelled.
    ''' </summary>
    Private Sub frmSales_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If txtTotalAmt.Value <> 0 Then
                If MsgBox("Billing is in progress. Are you sure to leave?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Close") = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
            Common.GridColWidthsSave(grdSales)
            Common.GridColWidthsSave(grdSlips)
            Common.GridColWidthsSave(grdDisc)
        Catch ex As Exception

        End Try
       
    End Sub
    ''' <summary>
    ''' The customer id returned by the finder is written to txtCustID and focus goes there, so
    ''' leaving the box runs the LostFocus lookup that fills the name.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        On Error Resume Next
       
            Dim fObj As New iFinder

            With fObj
                .TableOrView = "Customers"
                .ReturnFieldsIDs = New String() {"CustID"}
                .Finder()
                If .ReturnFieldValues(0).ToString <> "" Then
                    txtCustID.Text = .ReturnFieldValues(0)
                    txtCustID.Focus()
                End If
            End With
       
    End Sub

    ''' <summary>
    ''' An empty id exits and leaves the name as it was. Quotes are doubled to keep the SQL literal
    ''' intact. An unknown id blanks the name, and btnSave_Click relies on that blank name to refuse
    ''' a large credit slip.
    ''' </summary>
    Private Sub txtCustID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustID.LostFocus
        On Error Resume Next
        If txtCustID.Text = "" Then Exit Sub
        Dim CustTable As New DataTable
        CustTable = mSession.GetData("select custname from customers where custid='" & txtCustID.Text.Replace("'", "''") & "'")
        If CustTable.Rows.Count > 0 Then
            txtCustName.Text = CustTable.Rows(0)(0).ToString()
        Else
            txtCustName.Text = ""
        End If
        CustTable.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the find icon centred in column 1 of data rows only (row -1 is the header). Setting
    ''' Handled stops default painting from covering the icon; clicking this column opens the item
    ''' finder in CellClick.
    ''' </summary>
    Private Sub grdSales_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdSales.CellPainting
        On Error Resume Next
       
            If e.ColumnIndex = 1 And e.RowIndex > -1 Then
                Dim img As Image = My.Resources.find
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                Dim w As Integer = img.Width
                Dim h As Integer = img.Height
                ' Centring example: a cell 40 wide with a 16-pixel image gives an offset of
                ' (40-16)/2=12 from the left edge.
                Dim x As Integer = e.CellBounds.Left + (e.CellBounds.Width - w) / 2
                Dim y As Integer = e.CellBounds.Top + (e.CellBounds.Height - h) / 2
                e.Graphics.DrawImage(My.Resources.find, New Rectangle(x, y, w, h))
                e.Handled = True
            End If
       
    End Sub
    ''' <summary>
    ''' Works on CurrentRow rather than e.RowIndex, so the changed cell is expected to be in the
    ''' current row, as it is for typed edits and for the CellClick path.
    ''' </summary>
    Private Sub grdSales_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSales.CellValueChanged
        On Error Resume Next
        Dim dr As DataGridViewRow = grdSales.CurrentRow
        Select Case grdSales.Columns(e.ColumnIndex).Name.ToLower
            Case "itemid"
                ' An empty code leaves the row untouched.
                If String.IsNullOrEmpty(dr.Cells("itemid").Value.ToString) Then Exit Sub
                Dim IT As New iItem
                IT = Common.FindItem(dr.Cells("itemid").Value.ToString)
                If IT.ITEMFOUND Then
                    dr.Cells("descp").Value = IT.ITEMNAME
                    ' Quantity becomes 1 only when it is zero or empty, so scanning a code again
                    ' keeps a quantity already typed.
                    If dr.Cells("qty1").Value = 0 Then dr.Cells("qty1").Value = 1
                    dr.Cells("rate").Value = IT.ITEMRATE
                    dr.Cells("amount1").Value = dr.Cells("qty1").Value * dr.Cells("rate").Value
                    dr.Cells("disc1").Value = IT.DISC
                    ' disc1 is a per-unit discount amount. Example: rate 250, qty 2, disc 10 gives
                    ' amount 500, discamt 20, net 480.
                    dr.Cells("discamt1").Value = dr.Cells("disc1").Value * dr.Cells("qty1").Value
                    dr.Cells("netamount1").Value = dr.Cells("amount1").Value - dr.Cells("discamt1").Value
                    dr.Cells("userid").Value = cboSalePerson.SelectedValue
                    dr.Cells("brandid").Value = IT.BRANDID

                    ' With fixed tax on, the one setup-wide percent replaces the item's own
                    ' percent.
                    If IsFixTax() Then
                        dr.Cells("taxper").Value = GetSalesTax()
                    Else
                        dr.Cells("taxper").Value = IT.TaxPer
                    End If
                    ' Rates include tax, so tax is taken out of the gross amount before discount.
                    ' Example: amount 500 at 17 gives 500-round(500/117*100)=500-427=73.
                    dr.Cells("taxamt").Value = dr.Cells("amount1").Value - Math.Round((dr.Cells("amount1").Value / (100 + dr.Cells("taxper").Value)) * 100, 0)
                    dr.ErrorText = ""
                Else
                    dr.Cells("descp").Value = ""
                    dr.Cells("qty1").Value = 0
                    dr.Cells("rate").Value = 0
                    dr.Cells("amount1").Value = 0
                    dr.Cells("disc1").Value = 0
                    dr.Cells("discamt1").Value = 0
                    dr.Cells("netamount1").Value = 0
                    dr.Cells("userid").Value = ""
                    dr.Cells("brandid").Value = ""
                    dr.Cells("taxper").Value = 0
                    dr.ErrorText = "item not found."
                End If
            ' Editing quantity, rate or unit discount reruns the same formulas as the lookup,
            ' using the taxper already stored on the row.
            Case "qty1", "rate", "disc1"
                dr.Cells("amount1").Value = dr.Cells("qty1").Value * dr.Cells("rate").Value
                dr.Cells("discamt1").Value = dr.Cells("qty1").Value * dr.Cells("disc1").Value
                dr.Cells("netamount1").Value = dr.Cells("amount1").Value - dr.Cells("discamt1").Value
                dr.Cells("taxamt").Value = dr.Cells("amount1").Value - Math.Round((dr.Cells("amount1").Value / (100 + dr.Cells("taxper").Value)) * 100, 0)

        End Select
        dr = Nothing
    End Sub
    ''' <summary>
    ''' Clicking column 1 opens the item finder over the first 50 MF rows. A valid pick is written
    ''' into column 0 of the current row, which raises CellValueChanged for itemid and fills the row
    ''' as a scan would; the sent Enter then moves the cursor on.
    ''' </summary>
    Private Sub grdSales_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSales.CellClick
        On Error Resume Next
        If e.ColumnIndex = 1 Then
            Dim fObj As New iFinder
            With fObj
                .SQL = "select top 50 * from MF"
                .Owner = Me
                .ReturnFieldsIDs = New String() {"itemid"}
                .Text = "Items"
                .Finder()
                If .ReturnFieldValues(0).ToString <> "" Then
                    Dim IT As New iItem
                    IT = Common.FindItem(.ReturnFieldValues(0))
                    If IT.ITEMFOUND Then
                        grdSales.CurrentCell = grdSales.CurrentRow.Cells(0)
                        grdSales.NotifyCurrentCellDirty(True)
                        grdSales.CurrentRow.Cells(0).Value = .ReturnFieldValues(0)
                        grdSales.NotifyCurrentCellDirty(False)
                        SendKeys.Send("{Enter}")
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' True means scan mode: after quantity the cursor goes to the next row, and CellEnter and
    ''' KeyDown do nothing. False means quantity mode, with Enter-driven navigation.
    ''' ScanQtyToolStripMenuItem_Click toggles it.
    ''' </summary>
    Private GoToNextRow As Boolean = True
    ''' <summary>
    ''' In quantity mode, entering column 2, column 9 or any read-only column sends Enter so the
    ''' cursor passes straight over it.
    ''' </summary>
    Private Sub grdSales_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSales.CellEnter
        On Error Resume Next
        If GoToNextRow = True Then Exit Sub
        Select Case e.ColumnIndex
            Case 2, 9
                SendKeys.Send("{Enter}")
            Case Else
                If grdSales.Columns(e.ColumnIndex).ReadOnly Then SendKeys.Send("{Enter}")
        End Select

    End Sub
    ''' <summary>
    ''' In quantity mode, finishing the barcode cell sends Enter to move on. Finishing column 3 with
    ''' zero quantity flags the row, and in scan mode it jumps to column 0 of the next row.
    ''' </summary>
    Private Sub grdSales_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSales.CellEndEdit
        On Error Resume Next
        Select Case e.ColumnIndex
            Case 0
                If GoToNextRow = False Then
                    SendKeys.Send("{Enter}")
                End If
            Case 3
                Dim dr As DataGridViewRow = grdSales.CurrentRow
                If dr.Cells("qty1").Value = 0 Then
                    dr.ErrorText = "Qty. must be entered."
                End If
                dr = Nothing
        End Select

        If e.ColumnIndex = 3 And GoToNextRow Then
            grdSales.CurrentCell = grdSales(0, e.RowIndex + 1)
        End If
    End Sub
    ''' <summary>
    ''' Stops the user leaving a real row that has a code but no description (failed lookup) or a
    ''' zero quantity, and puts the cursor back on the cell at fault. Only a row that passes
    ''' refreshes the totals.
    ''' </summary>
    Private Sub grdSales_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdSales.RowValidating
        On Error Resume Next
        If grdSales.CurrentRow.IsNewRow = False Then
            If grdSales.CurrentRow.Cells(0).Value.ToString.Trim <> "" And grdSales.CurrentRow.Cells(2).Value.ToString.Trim = "" Then
                MsgBox("Invalid barcode scanned/entered.", MsgBoxStyle.Exclamation, "Error")
                grdSales.CurrentCell = grdSales(0, e.RowIndex)
                e.Cancel = True
                Exit Sub
            End If
            If grdSales.CurrentRow.Cells("qty1").Value = 0 Then
                MsgBox("Invalid quanty.", MsgBoxStyle.Exclamation, "Error")
                grdSales.CurrentCell = grdSales(3, e.RowIndex)
                e.Cancel = True
                Exit Sub
            End If
        End If
      
        RefreshTotals()
       
    End Sub
    ''' <summary>
    ''' Slip and discount rows refresh the totals on row leave; failures are ignored.
    ''' </summary>
    Private Sub grdSlips_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdSlips.RowValidating
        Try
            RefreshTotals()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub grdDisc_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdDisc.RowValidating
        Try
            RefreshTotals()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' These defaults hold only until frmSales_Load reads the setup values.
    ''' </summary>
    Private AskPrint As Boolean = False
    Private ConfirmSave As Boolean = True
    ''' <summary>
    ''' Checks run in order (empty bill, enough cash, customer for a credit slip, approval for
    ''' non-cash) and the optional FBR call follows, all before any database write. An FBR failure
    ''' therefore stops the save without leaving partial rows.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' One row with zero quantity means only the grid's new-row placeholder is present.
        If grdSales.RowCount = 1 And txtTotalQty.Value = 0 Then
            MsgBox("Empty bill cannot be saved.", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If
        If txtCash.Value < txtNetAmt.Value Then
            MsgBox("You are receiving less amount.", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If
        ' A negative net above CreditPolicy means a credit slip will be issued, which needs a
        ' customer name. Example: net -600 with a policy of 500 needs a name, while -300 does not.
        If txtNetAmt.Value < 0 Then
            If Math.Abs(txtNetAmt.Value) > Setup.CreditPolicy And txtCustName.Text = "" Then
                MsgBox("Customer must be entered for credit slip issuing.", MsgBoxStyle.Exclamation, "Save")
                Exit Sub
            End If
        End If
        ' Any mode whose value is not CASH needs approval text, for example a card reference.
        If cboModeOfPayment.SelectedValue.ToString.ToUpper <> "CASH" And txtApproval.Text = "" Then
            MsgBox("Approval must be entered for other than cash.", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If

        ' A single setup-wide percent is saved as the header's Stax, separate from each row's own
        ' taxper.
        Dim SaleTaxPer As Single = GetSalesTax()

        Dim FBRInvNo As String = ""

        ' The payment mode passed is always Cash; the invoice type becomes Debit_Invoice when the
        ' mode text contains "credit". The number sent comes from its own NewBillNo call, separate
        ' from BillNo below.
        If IsFBRCheck() Then
            Dim FBRObj As New FBR
            Dim InvType As FBR.enumInvoiceType = FBR.enumInvoiceType.New_Invoice
            Dim PayMode As FBR.enumPaymentMode = FBR.enumPaymentMode.Cash

            If cboModeOfPayment.Text.ToLower.Contains("credit") Then
                InvType = FBR.enumInvoiceType.Debit_Invoice
            End If
            FBRInvNo = FBRObj.GetFBRInvoiceNo(NewBillNo(), txtCustName.Text, txtTotalAmt.Value, txtTotalQty.Value, txtTotalDisc.Value, PayMode, InvType, txtTotalTax.Value, grdSales)

            If FBRInvNo.Trim = "" Or FBRInvNo.Trim = "Not Available" Then
                MsgBox("FBR invoice not generated and must FBR generation invoice check is on in Setup." & vbCrLf & vbCrLf & FBRObj.GetLastError(), MsgBoxStyle.Information, "Error")
                Exit Sub
            End If


        End If

        ' A separate connection is used for the write transaction; the lookups above go through
        ' mSession.
        Dim cn As New SqlConnection(GetConnectionString)
        Dim tn As SqlTransaction = Nothing

        Dim t As New DataTable    ' MSale
        Dim d As New DataTable    ' DSale
        Dim a As New DataTable    ' Adjusted
        Dim pd As New DataTable   ' Discountdetail
        Dim sls As New DataTable

        Dim PrintSlips As Boolean = False
        Dim SlipNo As Integer = 0
        Dim TransactionBegin As Boolean = False

        Try

            ' A top 0 query returns empty tables with each table's columns, so NewRow yields rows
            ' whose columns match the adapters' select * commands below.
            t = mSession.GetData("select top 0 * from MSale")
            d = mSession.GetData("select top 0 * from DSale")
            a = mSession.GetData("select top 0 * from AdjustedDetail")
            pd = mSession.GetData("select top 0 * from DiscountDetail")
            sls = mSession.GetData("select top 0 * from slips")

            ' The bill number is fetched again at save time and is not taken from txtDocID.
            Dim BillNo As Integer = NewBillNo()
            Dim BranchID As Integer = Setup.BranchID
            Dim nR As DataRow = t.NewRow
            With nR
                .Item("DocId") = BillNo
                .Item("BranchId") = BranchID
                ' DocDate comes from the server, while SysDate and SysTime come from this
                ' machine's clock.
                .Item("DocDate") = ServerDate()
                .Item("ModeOfPayment") = Me.cboModeOfPayment.SelectedValue
                .Item("Disc") = Me.txtTotalDisc.Value
                .Item("CashRcvd") = Me.txtCash.Value
                .Item("Stax") = SaleTaxPer
                .Item("CardNo") = ""
                .Item("CustName") = Me.txtCustName.Text
                .Item("UserName") = mSession.UserID
                .Item("SysDate") = Now.Date
                .Item("SysTime") = Format(Now, "HH:mm:ss")
                .Item("TSlipNo") = 0
                .Item("CSlipNo") = 0
                .Item("Approval") = Me.txtApproval.Text
                .Item("DiscID") = 0
                .Item("TillNo") = 1
                .Item("CustID") = Me.txtCustID.Value
                .Item("SalePerson") = Me.cboSalePerson.SelectedValue
                .Item("TimeSpent") = ""
                .Item("FBR_InvoiceNo") = FBRInvNo
            End With
            t.Rows.Add(nR)

            ' Detail
            Dim dR As DataRow
            ' Only rows with no ErrorText that are not the placeholder row become DSale details.
            For Each r As DataGridViewRow In Me.grdSales.Rows
                If r.ErrorText = "" And r.IsNewRow = False Then
                    dR = d.NewRow
                    With dR
                        .Item("DocId") = BillNo
                        .Item("BranchId") = BranchID
                        .Item("ItemId") = r.Cells("itemid").Value
                        .Item("Qty") = r.Cells("qty1").Value
                        .Item("Rate") = r.Cells("rate").Value
                        .Item("Amount") = r.Cells("amount1").Value
                        .Item("Discount") = r.Cells("discamt1").Value
                        .Item("NetAmount") = r.Cells("netamount1").Value
                        .Item("UserID") = r.Cells("userid").Value
                        .Item("BrandID") = r.Cells("brandid").Value

                        .Item("TaxPer") = r.Cells("TaxPer").Value
                        .Item("TaxAmt") = r.Cells("TaxAmt").Value

                        .Item("Remarks") = r.Cells("DRemarks").Value

                    End With
                    d.Rows.Add(dR)
                End If
            Next

            ' Adjusted
            Dim adjR As DataRow
            ' Each slip used as payment becomes an AdjustedDetail row tied to this bill.
            If Me.grdSlips.RowCount > 0 Then
                For Each r As DataGridViewRow In Me.grdSlips.Rows
                    If r.ErrorText = "" And r.IsNewRow = False Then
                        adjR = a.NewRow
                        With adjR
                            .Item("DocID") = BillNo
                            .Item("BranchID") = BranchID
                            .Item("SlipType") = r.Cells("sliptype").Value
                            .Item("SlipNo") = r.Cells("slipno").Value
                            .Item("Amount") = r.Cells("amount").Value
                        End With
                        a.Rows.Add(adjR)
                    End If
                Next
            End If

            ' Discount Detail
            Dim discR As DataRow
            ' The discount percent is stored in the Qty column and the fixed amount in Amount.
            If Me.grdDisc.RowCount > 0 Then
                For Each r As DataGridViewRow In Me.grdDisc.Rows
                    If r.ErrorText = "" And r.IsNewRow = False Then
                        discR = pd.NewRow
                        With discR
                            .Item("DocId") = BillNo
                            .Item("BranchId") = BranchID
                            .Item("DiscountID") = r.Cells("DiscType").Value
                            .Item("Remarks") = r.Cells("remarks").Value
                            .Item("Qty") = r.Cells("per").Value
                            .Item("Amount") = r.Cells("discamt").Value
                            .Item("UserID") = r.Cells("userid1").Value
                        End With
                        pd.Rows.Add(discR)
                    End If
                Next
            End If

            ' Slips
            If txtNetAmt.Value < 0 Then
                ' Only a negative net above CreditPolicy creates a type "C" slip for the absolute
                ' amount, with a new slip number that is printed after commit; smaller negatives
                ' create no slip.
                If Math.Abs(txtNetAmt.Value) > Setup.CreditPolicy Then
                    PrintSlips = True
                    SlipNo = NewSlipNo()
                    Dim slipR As DataRow = sls.NewRow
                    With slipR
                        .Item("gcode") = BranchID
                        .Item("type") = "C"
                        .Item("slipno") = SlipNo
                        .Item("DATE") = ServerDate()
                        .Item("DNO") = BillNo
                        .Item("REFNO") = ""
                        .Item("SALMAN") = cboSalePerson.SelectedValue
                        .Item("PERSON") = txtCustName.Text
                        .Item("PHONENO") = ""
                        .Item("AMOUNT") = Math.Abs(txtNetAmt.Value)
                        .Item("REMARKS") = ""
                        .Item("USERNAME") = mSession.UserID
                        .Item("STYPE") = Me.cboModeOfPayment.SelectedValue
                        .Item("APPROVAL") = Me.txtApproval.Text
                    End With
                    sls.Rows.Add(slipR)
                End If
            End If

            ' The connection opens only after all rows are built, so building errors never reach
            ' the database.
            cn.Open()
            Dim adp As New SqlDataAdapter("select * from MSale", cn)
            Dim adp1 As New SqlDataAdapter("select * from DSale", cn)
            Dim adp2 As New SqlDataAdapter("select * from DiscountDetail", cn)
            Dim adpAdj As New SqlDataAdapter("select * from AdjustedDetail", cn)
            Dim adpSlip As New SqlDataAdapter("select * from slips", cn)

            ' Each builder derives an INSERT from its adapter's select; all prepared rows are in
            ' Added state, so Update only inserts.
            Dim cb As New SqlCommandBuilder(adp)
            Dim cb1 As New SqlCommandBuilder(adp1)
            Dim cb2 As New SqlCommandBuilder(adp2)
            Dim cb3 As New SqlCommandBuilder(adpAdj)
            Dim cb4 As New SqlCommandBuilder(adpSlip)

            tn = cn.BeginTransaction
            TransactionBegin = True

            ' Commands on a connection with an open transaction must join it; the
            ' builder-generated commands take their transaction from the select command.
            adp.SelectCommand.Transaction = tn
            adp1.SelectCommand.Transaction = tn
            adp2.SelectCommand.Transaction = tn
            adpAdj.SelectCommand.Transaction = tn
            adpSlip.SelectCommand.Transaction = tn

            ' Header, details, discounts, adjustments and the new slip all go in the same
            ' transaction; an exception at any point sends control to the rollback.
            adp.Update(t)
            adp1.Update(d)
            adp2.Update(pd)
            adpAdj.Update(a)
            adpSlip.Update(sls)

            ' Update adjusted slips
            For Each r As DataGridViewRow In grdSlips.Rows
                If r.ErrorText = "" And r.IsNewRow = False Then
                    ' Stamps each used slip with today's date, the time removed by the style 111
                    ' conversion, and with this bill number, matched on slip type and number. This
                    ' runs in the same transaction as the inserts.
                    Dim qry As String = "update slips set adjdate=cast(CONVERT(VARCHAR(10), getdate(), 111) as datetime)," & vbNewLine & _
                                        vbTab & "adjdno=@adjdno where [type]=@type " & _
                                        " and slipno=@slipno"
                    Using cmd As New SqlCommand("NewCmd", cn)
                        cmd.CommandType = CommandType.Text
                        cmd.CommandText = qry
                        cmd.Parameters.AddWithValue("@adjdno", BillNo)
                        cmd.Parameters.AddWithValue("@type", r.Cells("sliptype").Value.ToString)
                        cmd.Parameters.AddWithValue("@slipno", r.Cells("slipno").Value.ToString)
                        cmd.CommandTimeout = 30
                        cmd.Transaction = tn
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next

            ' The commit comes before printing, so a print failure cannot undo the sale; the print
            ' routines look the bill up by its number.
            tn.Commit()

            Dim AllowPrint As Boolean = True
            If AskPrint Then
                If MsgBox("Do you want to print bill?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Print") = MsgBoxResult.No Then
                    AllowPrint = False
                End If
            End If
            ' Print errors are swallowed because the sale is already committed.
            If AllowPrint Then
                Try

                   
                    Dim rd As New DirectPrint

                    ' The no-header checkbox overrides the configured format and uses the same
                    ' Run5 as the BillWithoutHeader format.
                    If chkNoHeader.Checked Then
                        rd.Run5(BillNo)
                    Else

                        Select Case InvoiceFormat()
                            Case enum_InvoiceFormat.enum_Invoice : rd.RunPrintA4(BillNo)
                            Case enum_InvoiceFormat.enum_Default2 : rd.Run2(BillNo)
                            Case enum_InvoiceFormat.enum_Direct : rd.RunDirectPrint(BillNo, False)
                            Case enum_InvoiceFormat.enum_Default3 : rd.Run3(BillNo)
                            Case enum_InvoiceFormat.enum_BillWithRemarks : rd.Run4(BillNo)
                            Case enum_InvoiceFormat.enum_BillWithoutHeader : rd.Run5(BillNo)
                            Case Else : rd.Run(BillNo)
                        End Select
                    End If

                    If PrintSlips = True Then
                        rd.PrintSlip(SlipNo)
                    End If
                Catch ex As Exception

                End Try
            End If
            If ConfirmSave Then
                MsgBox("Document " & BillNo.ToString & " has been saved successfully.", MsgBoxStyle.Information, "Save")
            End If
            ' Reset runs only after success; on an error the entries stay on screen so the user
            ' can try again.
            Reset()
            grdSales.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
            ' Rollback only when BeginTransaction succeeded; an earlier failure has written
            ' nothing.
            If TransactionBegin Then
                tn.Rollback()
            End If
        End Try
        Try
            ' The connection is closed on both paths.
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try


    End Sub
    ''' <summary>
    ''' An unfound slip shows amount 0, which btnAddAdj_Click treats as nothing to add.
    ''' </summary>
    Private Sub txtSlipNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlipNo.LostFocus
        On Error Resume Next

        Dim ss As New iSlip
        ss = FindSlip(txtSlipNo.Value, cboSlipType.SelectedValue)
        If ss.SlipFound Then
            txtSlipAmt.Text = ss.Amount
        Else
            txtSlipAmt.Text = 0
        End If
      
    End Sub
    ''' <summary>
    ''' Changing the slip type repeats the lookup for the number already typed.
    ''' </summary>
    Private Sub cboSliType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSlipType.SelectedIndexChanged
        txtSlipNo_LostFocus(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Fills the preset amount and percent of the chosen discount, or zeros when none is found.
    ''' </summary>
    Private Sub cboDisc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisc.SelectedIndexChanged
        On Error Resume Next
        Dim dd As New iDisc
        dd = FindDisc(cboDisc.SelectedValue)
        If dd.DiscFound Then
            txtDiscAmt.Text = dd.Amount
            txtPer.Text = dd.Per
        Else
            txtDiscAmt.Text = 0
            txtPer.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' A zero amount adds nothing. A slip with the same type and number is rejected so it cannot be
    ''' used twice on one bill; values are added in grid column order: type, number, amount.
    ''' </summary>
    Private Sub btnAddAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAdj.Click
        If txtSlipAmt.Value = 0 Then Exit Sub
        ' 1. Check for duplicate
        If grdSlips.RowCount > 0 Then
            For Each r As DataGridViewRow In grdSlips.Rows
                If r.Cells("sliptype").Value = cboSlipType.SelectedValue And r.Cells("slipno").Value = txtSlipNo.Value Then
                    MsgBox(cboSlipType.Text & "-" & txtSlipNo.Text & " has already adjusted.", MsgBoxStyle.Information, "Add")
                    Exit Sub
                End If
            Next
        End If
        ' 2. Add
        Dim s() As String = {cboSlipType.SelectedValue.ToString, txtSlipNo.Value.ToString, txtSlipAmt.Value.ToString}
        grdSlips.Rows.Add(s)
        txtSlipNo.Text = ""
        txtSlipAmt.Text = ""
        cboSlipType.SelectedIndex = -1

        ' 3. Redraw Totals
        RefreshTotals()

    End Sub
    ''' <summary>
    ''' The password must be valid for the chosen user, and that user must be allowed this discount,
    ''' before anything is added.
    ''' </summary>
    Private Sub btnAddDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDisc.Click
        ' 1. Check for User validation

        If IsUserValid(cboUser.SelectedValue, txtPswd.Text) = False Then Exit Sub
        If IsDiscAllowedToUser(cboDisc.SelectedValue, cboUser.SelectedValue) = False Then
            MsgBox("User [" & cboUser.SelectedValue & "] is not allowed to eligible this discount.", MsgBoxStyle.Information, "Discount")
            Exit Sub
        End If

        ' A discount is accepted when it has a preset percent or amount, or when both are zero and
        ' remarks holds a nonzero number that becomes a manual amount. Example: preset 0/0 with
        ' remarks 150 adds (id, "Manual", 0, 150, user).
        If (txtPer.Value + txtDiscAmt.Value = 0) = False Or (txtPer.Value = 0 And txtDiscAmt.Value = 0 And txtRemarks.Value <> 0) Then

            ' 2. Check for duplicate
            If grdDisc.RowCount > 0 Then
                For Each r As DataGridViewRow In grdDisc.Rows
                    ' Each discount type may appear only once per bill.
                    If r.Cells("DiscType").Value = cboDisc.SelectedValue Then
                        MsgBox(cboDisc.Text & " has already adjusted.", MsgBoxStyle.Information, "Add")
                        Exit Sub
                    End If
                Next
            End If
            ' 3. Add
            Dim s() As String = Nothing
            ' For a preset discount the remarks text is kept as the row's remarks.
            If (txtPer.Value + txtDiscAmt.Value = 0) = False Then
                s = {cboDisc.SelectedValue, txtRemarks.Text, txtPer.Value, txtDiscAmt.Value, cboUser.SelectedValue}
            Else
                s = {cboDisc.SelectedValue, "Manual", txtPer.Value, txtRemarks.Value, cboUser.SelectedValue}
            End If
            grdDisc.Rows.Add(s)
            txtRemarks.Text = ""
            txtPer.Text = ""
            txtDiscAmt.Text = ""
            txtPswd.Text = ""
            cboDisc.SelectedIndex = -1
            ' 4. Redraw totals
            RefreshTotals()
        End If
    End Sub

    ''' <summary>
    ''' Deleting a row from any grid refreshes the totals at once.
    ''' </summary>
    Private Sub grdSlips_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdSlips.RowsRemoved
        RefreshTotals()
    End Sub

    Private Sub grdDisc_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdDisc.RowsRemoved
        RefreshTotals()
    End Sub

    ''' <summary>
    ''' Case-insensitive match against the "name - id" display text; the first match is selected,
    ''' and empty text leaves the selection alone.
    ''' </summary>
    Private Sub txtFindSalePerson_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindSalePerson.TextChanged
        On Error Resume Next
        If txtFindSalePerson.Text = "" Then Exit Sub
        For i As Integer = 0 To cboSalePerson.Items.Count - 1
            Dim drv As DataRowView = cboSalePerson.Items(i)
            Dim itm As String = drv.Item(0).ToString.ToLower
            If itm.Contains(txtFindSalePerson.Text.ToLower) Then
                cboSalePerson.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' These menu items work as keyboard shortcuts that move focus to a field: customer, sale
    ''' person, barcode grid, cash and save.
    ''' </summary>
    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click
        On Error Resume Next
        txtCustID.Focus()
    End Sub
    Private Sub SalesPersonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesPersonToolStripMenuItem.Click
        On Error Resume Next
        txtFindSalePerson.Focus()
    End Sub

    Private Sub BarcodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarcodeToolStripMenuItem.Click
        On Error Resume Next
        grdSales.Focus()
    End Sub

    Private Sub PaymentModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentModeToolStripMenuItem.Click
        On Error Resume Next
        txtCash.Focus()
    End Sub

    Private Sub SalePrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalePrintToolStripMenuItem.Click
        On Error Resume Next
        btnSave.Focus()
    End Sub

    Private Sub grdSales_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSales.CellContentClick

    End Sub

    ''' <summary>
    ''' Shows or hides the slip and discount panel.
    ''' </summary>
    Private Sub ShowHideDiscountAdjustmentOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHideDiscountAdjustmentOptionsToolStripMenuItem.Click
        On Error Resume Next
        If SplitContainer1.Panel2Collapsed Then
            SplitContainer1.Panel2Collapsed = False
        Else
            SplitContainer1.Panel2Collapsed = True
        End If
    End Sub

    Private Sub grdSales_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdSales.RowsRemoved
        RefreshTotals()
    End Sub

    ''' <summary>
    ''' Minimises this form and calls OpenTCode with "S01"; the bill being entered stays in this
    ''' form.
    ''' </summary>
    Private Sub tsmHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHold.Click
        Me.WindowState = FormWindowState.Minimized
        OpenTCode("S01")
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        OpenTCode("R10")
    End Sub

    ''' <summary>
    ''' Quantity mode only. Enter and Tab are suppressed and navigation is done here: columns 0 to 2
    ''' jump to quantity (3); from quantity or the last column the cursor moves to column 0 of the
    ''' next row if one exists; otherwise it moves one column right, e.g. 5 to 6.
    ''' </summary>
    Private Sub grdSales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSales.KeyDown
        If GoToNextRow = True Then Exit Sub
        Dim N As Integer = grdSales.Columns.Count - 1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            Dim col As Integer = grdSales.CurrentCell.ColumnIndex
            Dim row As Integer = grdSales.CurrentCell.RowIndex

            If col = N Then
                If row < grdSales.Rows.Count - 1 Then
                    grdSales.CurrentCell = grdSales.Item(0, row + 1)
                End If
            ElseIf col >= 0 And col <= 2 Then
                grdSales.CurrentCell = grdSales.Item(3, row)
            ElseIf col = 3 Then
                If row < grdSales.Rows.Count - 1 Then grdSales.CurrentCell = grdSales.Item(0, row + 1)
            Else
                grdSales.CurrentCell = grdSales.Item(col + 1, row)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches between scan mode and quantity mode, updates the menu text to the new mode, and
    ''' sets the grid's NextCellOnEnter to match.
    ''' </summary>
    Private Sub ScanQtyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanQtyToolStripMenuItem.Click
        On Error Resume Next
        If GoToNextRow Then
            GoToNextRow = False
            ScanQtyToolStripMenuItem.Text = "Scan -> &Qty."
            grdSales.NextCellOnEnter = True
        Else
            GoToNextRow = True
            ScanQtyToolStripMenuItem.Text = "Scan -> Next &Row"
            grdSales.NextCellOnEnter = False

        End If

    End Sub

    ''' <summary>
    ''' Handling the event stops the default error dialog, and Cancel keeps a value that cannot be
    ''' converted out of the slip grid.
    ''' </summary>
    Private Sub grdSlips_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdSlips.DataError
        e.Cancel = True
    End Sub
End Class
