''' <summary>
''' A grid column for numbers: its cells accept digits, and the date separator "/", the decimal
''' point and the minus sign only where allowed.
''' </summary>
Public Class xGridNumCol
    Inherits DataGridViewTextBoxColumn
    Public Property AllowDateSep As Boolean
    Public Property AllowDecimal As Boolean
    Public Property AllowMinus As Boolean

    Public Function IsAllowed(ByVal c As Char) As Boolean
        Return Char.IsDigit(c) Or Char.IsControl(c) Or (AllowDateSep And c = "/") Or (AllowDecimal And c = ".") Or (AllowMinus And c = "-")
    End Function

    Protected Overrides Sub OnDataGridViewChanged()
        MyBase.OnDataGridViewChanged()
        If DataGridView IsNot Nothing Then AddHandler DataGridView.EditingControlShowing, AddressOf Grid_EditingControlShowing
    End Sub

    ' The grid's text box editor serves every text column, so each number column hooks it once and
    ' filters only while one of its own cells is edited.
    Private Sub Grid_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        RemoveHandler e.Control.KeyPress, AddressOf Editor_KeyPress
        AddHandler e.Control.KeyPress, AddressOf Editor_KeyPress
    End Sub

    Private Sub Editor_KeyPress(sender As Object, e As KeyPressEventArgs)
        If DataGridView IsNot Nothing AndAlso DataGridView.CurrentCell.OwningColumn Is Me AndAlso Not IsAllowed(e.KeyChar) Then e.Handled = True
    End Sub
End Class
