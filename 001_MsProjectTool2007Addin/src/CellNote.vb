''' <summary>
''' A note kept in a cell range's UserData; CellNoteManager shows its text over the cell.
''' </summary>
Public Class CellNote
    Public NoteText As String

    Public Sub New(ByVal text As String)
        NoteText = text
    End Sub
End Class
