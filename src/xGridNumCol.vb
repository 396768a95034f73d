''' <summary>
''' A grid column for numbers: its cells accept digits, and the date separator "/", the decimal
''' point and the minus sign only where allowed.
''' </summary>
Public Class xGridNumCol
    Inherits DataGridViewTextBoxColumn
    Public Property AllowDateSep As Boolean
    Public Property AllowDecimal As Boolean
    Public Property AllowMinus As Boolean

    Public Sub New()
        CellTemplate = New xGridNumCell
    End Sub

    Public Function IsAllowed(ByVal c As Char) As Boolean
        Return Char.IsDigit(c) Or Char.IsControl(c) Or (AllowDateSep And c = "/") Or (AllowDecimal And c = ".") Or (AllowMinus And c = "-")
    End Function
End Class

Public Class xGridNumCell
    Inherits DataGridViewTextBoxCell
    Public Overrides ReadOnly Property EditType As Type
        Get
            Return GetType(xGridNumEdit)
        End Get
    End Property
End Class

Public Class xGridNumEdit
    Inherits DataGridViewTextBoxEditingControl
    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        Dim col As xGridNumCol = EditingControlDataGridView.CurrentCell.OwningColumn
        If Not col.IsAllowed(e.KeyChar) Then e.Handled = True
        MyBase.OnKeyPress(e)
    End Sub
End Class
