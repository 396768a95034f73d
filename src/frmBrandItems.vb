' Edits brand-item rows in a form whose grid, navigator, text boxes and brand combo all bind to
' one BindingSource over the table returned by DLPOS.BrandItems.GetData. Load fills the combo from
' the brands table, sets up the bindings and restores grid column widths; closing saves those
' widths. Find copies a looked-up item into the text boxes, and Save hands the whole table to
' DLPOS.BrandItems.Save.
Imports System.Windows.Forms

Public Class frmBrandItems

    Private Sub BrandItemsBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles BrandItemsBindingNavigatorSaveItem.Click
        Try
            ' Validate and EndEdit push pending control values into the current row first, so the
            ' save includes the row being edited.
            Me.Validate()
            Me.BrandItemsBindingSource.EndEdit()
            Dim MyTable As New DataTable
            MyTable = BrandItemsBindingSource.DataSource
            DLPOS.BrandItems.Save(MyTable)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Save Error")
        End Try
    End Sub

    Private Sub BrandItemsBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BrandItemsBindingSource.ListChanged
        ' Mono's BindingSource.AddNew leaves the position on the old row: the boxes go to the new one.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then BrandItemsBindingSource.Position = e.NewIndex
    End Sub

    Private Sub frmBrandItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing step is skipped and loading continues with the next one.
        On Error Resume Next

        Dim mydt As New DataTable
        With cboBrandID
            .DataSource = mSession.GetData("select * from brands")
            .DisplayMember = "BrandName"
            .ValueMember = "BrandID"
        End With

        mydt = DLPOS.BrandItems.GetData()
        BrandItemsBindingSource.DataSource = mydt
        Me.grdBItems.DataSource = BrandItemsBindingSource
        BrandItemsBindingNavigator.BindingSource = BrandItemsBindingSource

        Dim ctl As Control
        For Each ctl In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                Dim txt As TextBox = CType(ctl, TextBox)
                ' The column is the name before "TextBox": for "DescpTextBox", InStr gives 6, so
                ' Left takes 5 characters, "Descp".
                Dim nm As String = Strings.Left(txt.Name, InStr(txt.Name, "TextBox") - 1)
                ' Written on each change, as in frmItems (Mono).
                txt.DataBindings.Add(New Binding("Text", Me.BrandItemsBindingSource, nm) With {.FormattingEnabled = True, .DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged})
            End If
        Next

        ' SelectedValue comes from BrandID (ValueMember), so picking a brand writes its ID into
        ' the current row.
        cboBrandID.DataBindings.Add(New Binding("SelectedValue", Me.BrandItemsBindingSource, "BrandID") With {.DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged})
        Common.GridColWidthsGet(grdBItems)

    End Sub

    Private Sub frmBrandItems_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        Common.GridColWidthsSave(grdBItems)
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        On Error Resume Next

        Dim mFinder As New iFinder
        With mFinder
            .TableOrView = "MF"
            .ReturnFieldsIDs = New String() {"ItemID", "Descp", "Unit", "ArticleNo", "Deptt"}
            .Finder()
            ' An empty first value means nothing was picked, and the boxes are left unchanged.
            If .ReturnFieldValues(0).ToString = "" Then Exit Sub
            ' These boxes are bound with OnPropertyChanged, so each assignment is written straight
            ' into the current row.
            ItemIDTextBox.Text = .ReturnFieldValues(0)
            DescpTextBox.Text = .ReturnFieldValues(1)
            UnitTextBox.Text = .ReturnFieldValues(2)
            ArticleNoTextBox.Text = .ReturnFieldValues(3)
            DepttTextBox.Text = .ReturnFieldValues(4)
        End With
    End Sub
End Class
