''' <summary>
''' Shows a report: Microsoft's report viewer can't be had here, so the TaskSet's table is shown
''' in a plain grid under the report's name.
''' </summary>
Public Class ReportViewer
    Inherits System.Windows.Forms.Form

    Public ReportFileName As String
    Public ReportDataName As String
    Public ReportSet As TaskSet
    Private ReportGrid As New DataGridView

    Private Sub ReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = ReportFileName
        Me.Size = New Size(700, 400)
        ReportGrid.Dock = DockStyle.Fill
        ReportGrid.ReadOnly = True
        ReportGrid.AllowUserToAddRows = False
        ReportGrid.DataSource = ReportSet.CreateSimpleList()
        Me.Controls.Add(ReportGrid)
    End Sub
End Class
