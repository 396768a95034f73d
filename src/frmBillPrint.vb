''' <summary>
''' Lets the user choose a sale document number and a bill format, then print or preview that bill
''' through DirectPrint. The last document number is read from the application settings on load and
''' written back on close, so it carries over between runs. Preview picks its DirectPrint method
''' from the selected format's list position. Printing always calls PrintBill and ignores the chosen
''' format.
''' </summary>
Public Class frmBillPrint
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim obj As New DirectPrint
            ' The text is converted to Integer implicitly, so empty or non-numeric input throws
            ' here and is shown by the message box below.
            Dim DocNo As Integer = txtDocID.Text
            obj.PrintBill(DocNo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Printing")
        End Try
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        On Error Resume Next
        With New iFinder
            .TableOrView = "MSale"
            .ReturnFieldsIDs = {"DocID"}
            .Finder()
            ' An empty first return value means nothing was picked, so the current number is kept.
            If .ReturnFieldValues(0).ToString <> "" Then
                txtDocID.Text = .ReturnFieldValues(0)
            Else
                Exit Sub
            End If
        End With

    End Sub

    Private Sub frmBillPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Falls back to 1 when no number has been saved yet.
        txtDocID.Text = GetSetting("NorvaRix", "Defaults", "DocID", 1)
        With cboInvFormat
            .Items.Clear()
            .Items.Add("Default")
            .Items.Add("Default 2 - FBR")
            .Items.Add("Direct Print")
            .Items.Add("Invoice")
            .Items.Add("Simple Bill")
            .Items.Add("Bill with Remarks")
            .Items.Add("Bill without Header")
            ' Preselects the configured default format by its list position.
            .SelectedIndex = Common.InvoiceFormat
        End With
    End Sub

    Private Sub frmBillPrint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Saves the box's text as it stands, whether or not it is a valid number.
        SaveSetting("NorvaRix", "Defaults", "DocID", txtDocID.Text)
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Try
            Dim obj As New DirectPrint
            Dim DocNo As Integer = txtDocID.Text


            ' The items added in Load follow enum_InvoiceFormat, so reordering the list changes which
            ' preview runs. Default, Direct and -1 (nothing selected) use the default Preview.
            Select Case cboInvFormat.SelectedIndex
                Case enum_InvoiceFormat.enum_Invoice
                    obj.PreviewA4(DocNo)
                Case enum_InvoiceFormat.enum_Default2
                    obj.Preview2(DocNo)
                Case enum_InvoiceFormat.enum_Default3
                    obj.Preview3(DocNo)
                Case enum_InvoiceFormat.enum_BillWithRemarks
                    obj.Preview4(DocNo)
                ' Bills with remarks and bills without a header both go to Preview4.
                Case enum_InvoiceFormat.enum_BillWithoutHeader
                    obj.Preview4(DocNo)
                Case Else
                    obj.Preview(DocNo)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Printing")
        End Try
    End Sub
End Class
