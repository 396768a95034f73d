''' <summary>
''' Lists stock location rows from iciloc in the grid, built as one SQL string on each Refresh
''' click: a nonzero txtTop adds a TOP limit, txtItemID is matched with LIKE as typed, and txtDescp
''' matches anywhere in itemdesc, with single quotes doubled. mSession.GetData runs it, and any
''' failure shows a message box.
''' </summary>
Public Class frmStocks
    Private Sub btnRef_Click(sender As Object, e As EventArgs) Handles btnRef.Click
        Try
            Dim cmd As String = "select " & IIf(txtTop.Value = 0, "", "top " & txtTop.Value) & " * from iciloc where len(itemno)>0 "

            If txtItemID.Text <> "" Then
                cmd = cmd & " and itemno like '" & Replace(txtItemID.Text, "'", "''") & "' "
            End If


            If txtDescp.Text <> "" Then
                cmd = cmd & " and itemdesc like '%" & Replace(txtDescp.Text, "'", "''") & "%' "
            End If
            Dim tmpTable As New DataTable
            tmpTable = mSession.GetData(cmd)
            grdStock.DataSource = tmpTable
            grdStock.AutoResizeColumns()

            grdStock.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Refresh Error")
        End Try
    End Sub
End Class
