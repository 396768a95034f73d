''' <summary>
''' Loads every Visitors row into a grid that shares one binding source with the navigator, and the
''' navigator's save button writes the edited table back through MasterData. Load has to run before
''' saving, because saving reads the table back out of that binding source.
''' </summary>
Public Class frmVisitors

    Private Sub VisitorsBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles VisitorsBindingNavigatorSaveItem.Click
        Try
            Me.Validate()
            Me.VisitorsDataGridView.EndEdit() ' Mono's Validate leaves the cell's edit in the grid
            Me.VisitorsBindingSource.EndEdit()
            Dim DT As New DataTable
            ' This is the same DataTable bound at load, so the rows saved carry the grid's edits.
            DT = VisitorsBindingSource.DataSource

            Dim MA As New MasterData(mSession, "Visitors")
            MA.Save(DT)
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, Title:="Save Error")
        End Try

    End Sub

    Private Sub frmVisitors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When a step fails, execution continues with the next line.
        On Error Resume Next
        Dim DT As New DataTable
        DT = mSession.GetData("select * from Visitors")

        VisitorsBindingSource.DataSource = DT
        VisitorsDataGridView.DataSource = VisitorsBindingSource
        VisitorsBindingNavigator.BindingSource = VisitorsBindingSource
        VisitorsDataGridView.AutoResizeColumns()

    End Sub
End Class
