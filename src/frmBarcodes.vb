''' <summary>
''' Builds a list of items to label and prints it on a TSC label printer. An item code, typed or
''' picked through the finder, is looked up in MF to fill the description, unit and rate, and Add
''' copies these with a quantity into the form's DataTable, which the grid shows. Reset swaps that
''' table for an empty one, and Print walks its rows.
''' </summary>
Public Class frmBarcodes
    ''' <summary>
    ''' Replaced on every reset, so the grid is rebound there each time.
    ''' </summary>
    Dim dt As New DataTable

    Private Sub frmBarcodes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The table starts with no rows, so this first reset never asks for confirmation.
        Call btnReset_Click(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        On Error Resume Next
        With New iFinder
            .TableOrView = "MF"
            .ReturnFieldsIDs = {"ItemID"}
            .Finder()
            ' An empty first return value means nothing was picked.
            If .ReturnFieldValues(0).ToString <> "" Then
                txtBarcode.Text = .ReturnFieldValues(0)
                Call txtBarcode_Validating(Nothing, Nothing)
            End If
        End With
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        On Error Resume Next
        ' An empty description means the last lookup found no item. Val reads leading digits, so
        ' "3x" gives 3, and the quantity box is kept for the next item.
        If Val(txtQty.Text) > 0 And txtDescp.Text <> "" Then
            Dim r = dt.NewRow
            r("ItemId") = txtBarcode.Text
            r("Descp") = txtDescp.Text
            r("Unit") = txtUnit.Text
            r("SRate") = txtSRate.Text
            r("Qty") = Val(txtQty.Text)
            dt.Rows.Add(r)
            txtBarcode.Text = ""
            txtDescp.Text = ""
            txtUnit.Text = ""
            txtSRate.Text = ""
        End If
    End Sub

    Private Sub txtBarcode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBarcode.Validating
        On Error Resume Next
        Dim dtTmp = New DataTable
        ' Doubling quotes keeps an apostrophe in the code inside the string literal.
        dtTmp = mSession.GetData("select * from mf where itemid='" & Replace(txtBarcode.Text, "'", "''") & "'")
        If dtTmp.Rows.Count > 0 Then
            txtDescp.Text = dtTmp.Rows(0)!descp
            txtUnit.Text = dtTmp.Rows(0)!unit
            txtSRate.Text = dtTmp.Rows(0)!srate
        Else
            txtDescp.Text = ""
            txtUnit.Text = ""
            txtSRate.Text = ""
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintBarcodes()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        On Error Resume Next
        If dt.Rows.Count > 0 Then
            If MsgBox("Sure to reset?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        dt = New DataTable
        ' TOP 0 returns MF's columns with no rows, and "0 Qty" adds the quantity column that Add
        ' fills.
        dt = mSession.GetData("SELECT top 0 ItemID, Descp, SRate, Unit, 0 Qty FROM MF")
        grdBarcodes.AutoGenerateColumns = False
        grdBarcodes.DataSource = dt
    End Sub


    Private Sub PrintBarcodes()
        Dim drv As New TSCSDK.driver
        drv.openport(TSCPrinterName)
        drv.sendcommand("SIZE 50 mm, 25 mm")
        drv.sendcommand("SPEED 4")
        drv.sendcommand("DENSITY 8")
        drv.sendcommand("DIRECTION 1")
        drv.sendcommand("SET TEAR ON")
        drv.sendcommand("CODEPAGE UTF-8")
        For Each r As DataRow In dt.Rows
            ' Clearing each time stops the previous label's content carrying into this one.
            drv.clearbuffer()
            drv.barcode("30", "30", "128", "80", "1", "0", "2", "2", r!itemid.ToString)
            ' 1250 prints as "1,250" and -5 as "(5)".
            drv.printerfont("240", "130", "0", "0", "10", "8", "Price: " & Format(r!SRate, "#,0;(#,0)"))
            drv.windowsfont("30", "165", "18", "0", "0", "0", "Arial", r!descp.ToString)
            ' Prints Qty copies of this label.
            drv.printlabel("1", r!qty.ToString)
        Next
        drv.closeport()
    End Sub

End Class
