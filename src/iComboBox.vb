''' <summary>
''' A ComboBox whose ToolTipText, once set, becomes the tooltip shown over the box.
''' </summary>
Public Class iComboBox
    Inherits ComboBox
    Private mToolTip As String = ""
    Private tt As New ToolTip

    Public Property ToolTipText() As String
        Get
            Return mToolTip
        End Get
        Set(value As String)
            mToolTip = value
            tt.SetToolTip(Me, mToolTip)
        End Set
    End Property
End Class
