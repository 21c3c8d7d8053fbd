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
        Me.Controls.Add(ReportGrid)
        ReportGrid.DataSource = ReportSet.CreateSimpleList()
        ' each shown column is headed by the report column it holds; the table's other columns are hidden
        For i As Integer = 0 To ReportGrid.Columns.Count - 1
            ReportGrid.Columns(i).Visible = i < ReportSet.ReportColomns.Count
            If ReportGrid.Columns(i).Visible Then ReportGrid.Columns(i).HeaderText = ReportSet.ReportColomns(i).name
        Next
    End Sub
End Class
