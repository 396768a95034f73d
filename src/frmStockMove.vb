''' <summary>
''' Records a stock movement document. The user picks source and destination locations and a
''' movement type, then enters item lines in grdDet, either by typing item codes or through a finder
''' dialog. Cell events fill each line's description, cost and price, and work out its amount. Row
''' validation keeps the quantity and amount totals current. The movement type decides whether the
''' destination location or the vendor fields are shown. Saving writes one ReturnMaster row and its
''' ReturnDetail rows in one SQL transaction under a freshly generated document number, then resets
''' the form. A scanner-mode checkbox swaps between two Enter-key navigation schemes.
''' </summary>
Public Class frmStockMove

    Private Sub frmStockMove_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' With Resume Next, any step that fails here is skipped silently, so the form still opens
        ' and Reset still runs.
        On Error Resume Next

        ' Both location combos read the Locations table; their selected values become FromLoc and
        ' ToLoc when the document is saved.
        Common.AttachCombo(cboFromLoc, "Locations", "LocName", "LocID")
        Common.AttachCombo(cboToLoc, "Locations", "LocName", "LocID")
        Common.AttachCombo(cboMvtId, "MovementTypes", "Descp", "id")

        Common.GridColWidthsGet(grdDet)

        Reset()

    End Sub

    Private Sub Reset()

        On Error Resume Next

        ' btnSave calls Common.NewDocID again, so the number stored and reported on save comes
        ' from that second call, not from this text box.
        txtDocID.Text = Common.NewDocID
        ' Only for display; the saved Date column takes Common.ServerDate instead.
        txtDocDate.Text = Format(Today.Date, "dd/MM/yyyy")
        txtRemarks.Text = ""

        grdDet.Rows.Clear()

        ' Called after clearing the rows so the totals read 0.
        Call RefreshTotals()

    End Sub

    Private Sub RefreshTotals()

        On Error Resume Next


        ' Sums every grid row, the new-row placeholder included. For example, rows with qty 2 and
        ' 3 and amounts 10 and 15 give 5 and 25.
        Dim dTotQty As Double = 0
        Dim dTotAmt As Double = 0

        For Each mRow As DataGridViewRow In grdDet.Rows
            dTotQty += mRow.Cells("qty1").Value
            dTotAmt += mRow.Cells("amount1").Value
        Next
        txtTotalQty.Text = dTotQty
        txtTotalAmt.Text = dTotAmt


    End Sub


    Private Sub grdDet_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdDet.CellPainting

        On Error Resume Next

        ' Column 1 is the find-button column, the same index that CellClick opens the item finder
        ' for.
        If e.ColumnIndex = 1 And e.RowIndex > -1 Then


            Dim SearchImage As Image = My.Resources.find
            ' The default content is painted first; the icon is then drawn centred on top. For
            ' example, a 40x20 cell with a 16x16 icon puts it 12 pixels in and 2 down.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim w As Integer = SearchImage.Width
            Dim h As Integer = SearchImage.Height
            Dim x As Integer = e.CellBounds.Left + (e.CellBounds.Width - w) / 2
            Dim y As Integer = e.CellBounds.Top + (e.CellBounds.Height - h) / 2

            e.Graphics.DrawImage(SearchImage, New Rectangle(x, y, w, h))
            SearchImage.Dispose()
            ' Marking the event handled stops the grid from painting the cell again over the icon.
            e.Handled = True

        End If

    End Sub

    Private Sub grdDet_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdDet.CellValueChanged

        On Error Resume Next
        ' Acts on the row that has focus, not on e.RowIndex, so the lookup in CellClick lands on
        ' the row it just wrote into.
        Dim mRow As DataGridViewRow = grdDet.CurrentRow
        Select Case grdDet.Columns(e.ColumnIndex).Name.ToLower
            Case "itemid"
                If String.IsNullOrEmpty(mRow.Cells("itemid").Value.ToString) = True Then

                Else
                    Dim Itm As New iItem
                    ' The item's Cost becomes the line rate and ITEMRATE becomes its price. A
                    ' quantity already entered is kept, and only 0 is turned into 1. For example,
                    ' qty 0 and cost 12.5 give qty 1 and amount 12.5.
                    Itm = Common.FindItemWithCost(mRow.Cells("itemid").Value.ToString)
                    If Itm.ITEMFOUND = True Then
                        mRow.Cells("descp").Value = Itm.ITEMNAME
                        If mRow.Cells("qty1").Value = 0 Then mRow.Cells("qty1").Value = 1
                        mRow.Cells("rate").Value = Itm.Cost
                        mRow.Cells("amount1").Value = mRow.Cells("qty1").Value * mRow.Cells("rate").Value
                        mRow.Cells("price").Value = Itm.ITEMRATE
                        mRow.ErrorText = ""
                    Else
                        ' An unknown code zeroes the line and sets ErrorText. btnSave skips rows
                        ' that carry any error text, so this line is not saved.
                        mRow.Cells("descp").Value = ""
                        mRow.Cells("qty1").Value = 0
                        mRow.Cells("rate").Value = 0
                        mRow.Cells("amount1").Value = 0
                        mRow.Cells("price").Value = 0
                        mRow.ErrorText = "item not found."
                    End If

                End If
            ' A change to the amount column itself falls through to Case Else, so writing amount1
            ' here does not trigger another recalculation.
            Case "qty1", "rate"
                mRow.Cells("amount1").Value = mRow.Cells("qty1").Value * mRow.Cells("rate").Value
            Case Else

        End Select
        mRow = Nothing

    End Sub

    Private Sub grdDet_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdDet.CellClick

        On Error Resume Next

        If e.ColumnIndex = 1 Then   'Find item
            Dim finder As New iFinder
            With finder
                ' The finder lists at most 50 rows from MF and hands back the chosen itemid.
                .SQL = "select top 50 * from MF"
                .Owner = Me
                .ReturnFieldsIDs = {"itemid"}
                .Text = "Items"
                .Finder()
                If .ReturnFieldValues(0).ToString <> "" Then
                    Dim Itm As New iItem
                    Itm = Common.FindItem(.ReturnFieldValues(0))
                    If Itm.ITEMFOUND = True Then
                        ' Moving to column 0 and writing the code between dirty notifications
                        ' raises CellValueChanged, which fills the row. The Enter keystroke then
                        ' commits the edit and moves on.
                        grdDet.CurrentCell = grdDet.CurrentRow.Cells(0)
                        grdDet.NotifyCurrentCellDirty(True)
                        grdDet.CurrentRow.Cells(0).Value = .ReturnFieldValues(0)
                        grdDet.NotifyCurrentCellDirty(False)
                        SendKeys.Send("{Enter}")
                    End If
                End If
            End With
        End If

    End Sub

    Private Sub grdDet_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdDet.CellEndEdit

        On Error Resume Next

        ' Only column 3 is checked. A 0 there sets a message, and only that message is cleared
        ' later, so "item not found." survives. Column 6 becomes column 3 times column 5 rounded
        ' to 3 decimals, for example 2 × 1.2345 = 2.469.
        Select Case e.ColumnIndex
            Case 3
                With grdDet.CurrentRow
                    If .Cells(3).Value = 0 Then
                        .ErrorText = "Qty. must be entered."
                    ElseIf .ErrorText = "Qty. must be entered." Then
                        .ErrorText = ""
                    End If
                    .Cells(6).Value = Math.Round(.Cells(3).Value * .Cells(5).Value, 3)
                End With
        End Select

    End Sub

    Private Sub grdDet_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdDet.RowValidating
        ' Totals are recomputed each time the focus leaves a row.
        Call RefreshTotals()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' A grid holding a single row with a zero total quantity counts as empty.
        If grdDet.RowCount = 1 And txtTotalQty.Value = 0 Then
            MsgBox("Empty document cannot be saved.", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If
        ' A vendor is demanded only while the vendor fields are shown, which
        ' cboMvtId_SelectedIndexChanged decides.
        If txtVendorID.Visible = True And txtVendorID.Value = 0 Then
            MsgBox("Vendor is invalid.", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If

        Dim mConn As New SqlClient.SqlConnection(Common.GetConnectionString)
        Dim mTran As SqlClient.SqlTransaction = Nothing

        Dim mMast As New DataTable
        Dim mDet As New DataTable

        Dim bBegin As Boolean = False

        Try

            ' The top 0 queries return no rows, only the columns, giving empty tables shaped like
            ' the target tables.
            mMast = mSession.GetData("select top 0 * from ReturnMaster")
            mDet = mSession.GetData("select top 0 * from ReturnDetail")

            ' This one number ties the master row to every detail row.
            Dim mDoc As Integer = Common.NewDocID

            Dim mNewRow As DataRow
            mNewRow = mMast.NewRow

            With mNewRow
                .Item("DocId") = mDoc
                .Item("Date") = Common.ServerDate
                .Item("FromLoc") = cboFromLoc.SelectedValue
                .Item("ToLoc") = cboToLoc.SelectedValue
                .Item("MvtId") = cboMvtId.SelectedValue
                .Item("Remarks") = txtRemarks.Text
                .Item("VendorID") = txtVendorID.Value
                .Item("VendorName") = txtVendorName.Text
            End With
            mMast.Rows.Add(mNewRow)

            For Each Row As DataGridViewRow In grdDet.Rows


                ' Rows with any error text and the new-row placeholder are left out of the
                ' document.
                If Row.ErrorText = "" And Row.IsNewRow = False Then
                    Dim mNewDRow As DataRow = mDet.NewRow
                    With mNewDRow
                        .Item("DocId") = mDoc
                        .Item("ItemCode") = Row.Cells("itemid").Value
                        .Item("Qty") = Row.Cells("qty1").Value
                        .Item("Rate") = Row.Cells("rate").Value
                        .Item("Amount") = Row.Cells("amount1").Value
                        .Item("price") = Row.Cells("price").Value
                        .Item("Reference") = Row.Cells("Reference").Value
                        .Item("Remarks") = Row.Cells("Remarks").Value
                    End With
                    mDet.Rows.Add(mNewDRow)


                    ' This runs while the rows are being built, before the connection opens, so it
                    ' sits outside the transaction and a rollback does not reverse it.
                    If Row.Cells("price").Value > 0 And txtVendorID.Visible = True Then
                        Common.UpdateSalePrice(Row.Cells("itemid").Value, Row.Cells("price").Value)    'Update sale price
                    End If
                End If
            Next

            mConn.Open()

            Dim mAdap As New SqlClient.SqlDataAdapter("select * from ReturnMaster", mConn)
            Dim mAdapD As New SqlClient.SqlDataAdapter("select * from ReturnDetail", mConn)

            ' The builders generate INSERT commands from the select statements; Update sends only
            ' the rows added above.
            Dim mBuilder As New SqlClient.SqlCommandBuilder(mAdap)
            Dim mBuilderD As New SqlClient.SqlCommandBuilder(mAdapD)

            mTran = mConn.BeginTransaction()
            bBegin = True

            ' Commands on a connection with an open transaction must be enlisted in it, or the
            ' update fails.
            mAdap.SelectCommand.Transaction = mTran
            mAdapD.SelectCommand.Transaction = mTran

            ' The master row is written before the details that share its DocId.
            mAdap.Update(mMast)
            mAdapD.Update(mDet)

            mTran.Commit()

            MsgBox("Document " & mDoc.ToString & " has been saved successfully.", MsgBoxStyle.Information, "Save")

            Reset()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
            ' bBegin keeps Rollback from being called when the failure came before the transaction
            ' existed.
            If bBegin Then mTran.Rollback()
        End Try

        ' Closing sits in its own Try so that it runs after both success and failure, and a close
        ' error gets its own message.
        Try
            mConn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try

    End Sub

    Private Sub cboMvtId_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMvtId.SelectedIndexChanged

        On Error Resume Next
        Dim mTypes As New DataTable
        Dim bHasVendor As Boolean = False
        ' A ToLoc value of "1" shows the destination combo and "0" shows the vendor fields; any
        ' other value shows neither. With no matching row, cboToLoc keeps its current visibility
        ' and the vendor fields are hidden.
        mTypes = mSession.GetData("select * from MovementTypes where id=" & CInt(cboMvtId.SelectedValue))
        If mTypes.Rows.Count > 0 Then
            cboToLoc.Visible = mTypes.Rows(0).Item("ToLoc").ToString = "1"
            bHasVendor = mTypes.Rows(0).Item("ToLoc").ToString = "0"
        End If

        lblToLoc.Visible = cboToLoc.Visible
        lblVendor.Visible = bHasVendor
        txtVendorID.Visible = bHasVendor
        btnFindVendor.Visible = bHasVendor
        txtVendorName.Visible = bHasVendor

    End Sub

    Private Sub btnFindVendor_Click(sender As Object, e As EventArgs) Handles btnFindVendor.Click

        On Error Resume Next
        Dim finder As New iFinder
        With finder
            .TableOrView = "Vendors"
            .ReturnFieldsIDs = {"VendorID", "VendorName"}
            .Finder()
            If .ReturnFieldValues(0).ToString <> "" Then
                ' The chosen ID and name come back in the order given in ReturnFieldsIDs.
                txtVendorID.Text = .ReturnFieldValues(0)
                txtVendorName.Text = .ReturnFieldValues(1)
                txtVendorID.Focus()
            End If
        End With

    End Sub

    Private Sub txtVendorID_Validating(sender As Object, e As EventArgs) Handles txtVendorID.Validating

        On Error Resume Next
        ' A blank ID leaves the vendor name as it is; otherwise the name is looked up again from
        ' Vendors.
        If txtVendorID.Text = "" Then Exit Sub
        Dim nID As Integer = txtVendorID.Text

        txtVendorName.Text = Common.FindField("Vendors", "VendorID", nID, "VendorName")

    End Sub

    Private Sub txtVendorID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtVendorID.Validating

    End Sub




#Region "scanner Mode"
    ''' <summary>
    ''' True while scanner mode is on. The custom Enter navigation below is then skipped.
    ''' </summary>
    Dim GoToNextRow As Boolean = False

    ''' <summary>
    ''' Enter stays in the same row and jumps from column 0 straight to column 3. From the last
    ''' column it goes to column 0 of the next row, if there is one; otherwise it goes one column
    ''' right. For example, in a 7-column grid, Enter at (6,2) lands on (0,3).
    ''' </summary>
    Private Sub grdDet_KeyDown(sender As Object, e As KeyEventArgs) Handles grdDet.KeyDown
        If GoToNextRow Then Exit Sub


        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Dim nColIndex As Integer = grdDet.CurrentCell.ColumnIndex
            Dim nRowIndex As Integer = grdDet.CurrentCell.RowIndex
            If nColIndex = (grdDet.Columns.Count - 1) Then
                If nRowIndex < (grdDet.Rows.Count - 1) Then
                    grdDet.CurrentCell = grdDet(0, nRowIndex + 1)
                End If
            Else
                If nColIndex = 0 Then
                    grdDet.CurrentCell = grdDet(nColIndex + 3, nRowIndex)
                Else
                    grdDet.CurrentCell = grdDet(nColIndex + 1, nRowIndex)
                End If
            End If
        End If
    End Sub

    Private Sub chkScan_CheckedChanged(sender As Object, e As EventArgs) Handles chkScan.CheckedChanged
        GoToNextRow = chkScan.Checked
        ' Scanner mode also switches off the grid's own NextCellOnEnter, so neither navigation
        ' scheme runs while it is on.
        grdDet.NextCellOnEnter = Not chkScan.Checked
    End Sub
#End Region
End Class
