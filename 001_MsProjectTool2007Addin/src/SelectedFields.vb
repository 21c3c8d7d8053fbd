''' <summary>
''' One column of a report layout: its area, the field name and the From/To filter dates as text.
''' </summary>
Public Class SelectedFields
    Public Area As String
    Public name As String
    Public FromDate As String
    Public ToDate As String
End Class
