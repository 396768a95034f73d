''' <summary>
''' Lets the user edit rows of a DataTable through a grid and a group of bound text boxes that share
''' one BindingSource. Each load button fetches a table from DLPOS.MF and hands it to BindMyDt: the
''' first 100 rows, every row after a confirmation, or rows matching a search text. BindMyDt rebinds
''' the source, grid, navigator and every box to that table. The navigator's save button commits
''' pending edits and passes the whole bound table to DLPOS.MF.Save. Two helper buttons fill the
''' category box through iFinder and derive a tax percentage.
''' </summary>
Public Class frmItems

    Private Sub MFBindingNavigatorSaveItem_Click(sender As System.Object, e As System.EventArgs) Handles MFBindingNavigatorSaveItem.Click
        Try
            ' Validate and then EndEdit push a half-typed value and the open row edit into the
            ' table; without them the last change would miss the save.
            Me.Validate()
            Me.MFBindingSource.EndEdit()
            Dim dt As New DataTable
            dt = MFBindingSource.DataSource
            DLPOS.MF.Save(dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try
    End Sub

    Private Sub MFBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles MFBindingSource.ListChanged
        ' Mono's BindingSource.AddNew leaves the position on the old row: the boxes go to the new one.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then MFBindingSource.Position = e.NewIndex
    End Sub

    Private Sub frmItems_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        btnTop100_Click(Nothing, Nothing)

    End Sub

    Private Sub BindMyDt(dt As DataTable)
        MFBindingSource.MoveFirst() ' Mono keeps the old position over the new table (its grid then fails)
        MFBindingSource.DataSource = dt
        MFDataGridView.DataSource = MFBindingSource
        MFBindingNavigator.BindingSource = MFBindingSource

        For Each ctl As Control In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                Dim tb As TextBox = DirectCast(ctl, TextBox)
                ' Each box must be named after its column plus "TextBox": for "SRateTextBox",
                ' InStr gives 6, so Left keeps 5 characters, "SRate".
                Dim colName As String = Strings.Left(tb.Name, InStr(tb.Name, "TextBox") - 1)
                ' Clearing first matters because BindMyDt runs on every load, and adding a second
                ' Text binding to the same box throws.
                tb.DataBindings.Clear()
                ' Mono writes a box's text into the row only when the box is left, and its Binding
                ' constructor drops formattingEnabled (without it a new row's empty number throws).
                tb.DataBindings.Add(New Binding("Text", MFBindingSource, colName) With {.FormattingEnabled = True, .DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged})
            End If
        Next
        MFDataGridView.AutoResizeColumns()
    End Sub

    Private Sub btnTop100_Click(sender As Object, e As EventArgs) Handles btnTop100.Click
        On Error Resume Next
        Dim dt As New DataTable
        dt = DLPOS.MF.GetTop100
        BindMyDt(dt)
    End Sub

    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click
        On Error Resume Next

        If MsgBox("Are you sure you want to load all items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "All Items Load") = MsgBoxResult.Yes Then
            Dim dt As New DataTable
            dt = DLPOS.MF.GetData
            BindMyDt(dt)
        End If
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        On Error Resume Next
        Dim dt As New DataTable
        ' Wrapping the text in % makes the lookup match it anywhere, so "cola" is sent as
        ' "%cola%".
        dt = DLPOS.MF.GetDataByText("%" & txtFind.Text & "%")
        BindMyDt(dt)
    End Sub

    Private Sub btnAutoResize_Click(sender As Object, e As EventArgs) Handles btnAutoResize.Click
        MFDataGridView.AutoResizeColumns()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim f As New iFinder
        With f
            .TableOrView = "MFCAT"
            .ReturnFieldsIDs = New String() {"Category"}
            .Finder()
            ' The category box changes only when a non-empty value comes back.
            If .ReturnFieldValues(0).ToString <> "" Then
                DepttTextBox.Text = .ReturnFieldValues(0)
                DepttTextBox.Focus()
            End If
        End With
    End Sub

    Private Sub ButtonCalcPer_Click(sender As Object, e As EventArgs) Handles ButtonCalcPer.Click
        On Error Resume Next
        If FixedTaxTextBox.Text = "" Then Exit Sub
        ' The tax share is taken as part of SRate. With FixedTax 15 and SRate 115, 100 * 15 / (115
        ' - 15) gives 15.
        If Val(FixedTaxTextBox.Text) <> 0 And Val(SRateTextBox.Text) <> 0 Then TaxPerTextBox.Text = Math.Round(100 * Val(FixedTaxTextBox.Text) / (Val(SRateTextBox.Text) - Val(FixedTaxTextBox.Text)), 6)
    End Sub
End Class
