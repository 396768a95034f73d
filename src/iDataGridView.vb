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

    ' Mono's DataGridView never raises RowValidating, reads every cell of the new row as empty until
    ' the row's first edit has ended, and, when a CellEndEdit handler moves the cell into the new
    ' row, adds that row empty. So here the edit is ended before the row is left (a move asked
    ' meanwhile is made after it, instead of the key's own), the row left is validated, and the
    ' value change of a new row's first edit is raised once the cell has moved on from that row.
    Private ending As Boolean
    Private moveAfterEdit As DataGridViewCell
    Private newRowChange As DataGridViewCellEventArgs

    Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
        If ending Then
            moveAfterEdit = Me(columnIndex, rowIndex)
            Return False
        End If
        If IsCurrentCellInEditMode AndAlso rowIndex <> CurrentCellAddress.Y AndAlso CurrentCellAddress.Y <> NewRowIndex Then
            ending = True
            Dim ended = EndEdit()
            ending = False
            If Not ended Then Return False
            If moveAfterEdit IsNot Nothing Then
                CurrentCell = moveAfterEdit
                moveAfterEdit = Nothing
                Return False
            End If
        End If
        If newRowChange IsNot Nothing AndAlso newRowChange.RowIndex <> NewRowIndex Then
            Dim change = newRowChange
            newRowChange = Nothing
            MyBase.OnCellValueChanged(change)
        End If
        If CurrentCell IsNot Nothing AndAlso rowIndex >= 0 AndAlso rowIndex <> CurrentCell.RowIndex Then
            Dim e As New DataGridViewCellCancelEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex)
            OnRowValidating(e)
            If e.Cancel Then Return False
        End If
        Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
    End Function

    Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
        If e.RowIndex >= 0 AndAlso e.RowIndex = NewRowIndex Then newRowChange = e Else MyBase.OnCellValueChanged(e)
    End Sub
End Class
