Public Class iDataGridView
    Inherits DataGridView

    ''' <summary>
    ''' When True, Enter moves to the next cell as Tab does, while editing or not.
    ''' </summary>
    Public Property NextCellOnEnter As Boolean = False

    Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
        If NextCellOnEnter And keyData = Keys.Enter Then Return ProcessTabKey(Keys.Tab)
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
        If NextCellOnEnter And e.KeyData = Keys.Enter Then Return ProcessTabKey(Keys.Tab)
        Return MyBase.ProcessDataGridViewKey(e)
    End Function
End Class
