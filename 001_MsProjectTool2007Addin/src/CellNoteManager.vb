''' <summary>
''' Shows the CellNote kept in a cell's UserData as a tool tip while the pointer rests on that
''' cell of the grid it is given (for the tip's usual time) and hides it when the pointer leaves.
''' The tool tip is shared, so several managers on one grid show one tip.
''' </summary>
Public Class CellNoteManager
    Private Shared tip As New ToolTip
    Private WithEvents grid As C1.Win.C1FlexGrid.C1FlexGrid
    Private noteRow As Integer = -1
    Private noteCol As Integer = -1

    Public Sub New(ByVal flex As C1.Win.C1FlexGrid.C1FlexGrid)
        grid = flex
    End Sub

    Private Sub grid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grid.MouseMove
        If grid.MouseRow = noteRow And grid.MouseCol = noteCol Then Exit Sub
        noteRow = grid.MouseRow
        noteCol = grid.MouseCol
        Dim note As CellNote = Nothing
        If noteRow >= 0 And noteCol >= 0 Then note = TryCast(grid.GetCellRange(noteRow, noteCol).UserData, CellNote)
        If IsNothing(note) Then
            tip.Hide(grid)
        Else
            tip.Show(note.NoteText, grid, e.X + 12, e.Y + 12, tip.AutoPopDelay)
        End If
    End Sub

    Private Sub grid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grid.MouseLeave
        noteRow = -1
        tip.Hide(grid)
    End Sub
End Class
