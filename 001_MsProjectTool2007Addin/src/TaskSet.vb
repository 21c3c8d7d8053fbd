Public Class TaskSet

#Region "Fields"
    ''' <summary>
    ''' de selectie af om zou te gaan.
    ''' </summary>
    Private selectlist As List(Of SelectedFields)
#End Region

#Region "Methodes"
    ''' <summary>
    ''' Holds Nothing until set; callers get the stored list itself, so changes they make alter the
    ''' report columns.
    ''' </summary>
    Public Property ReportColomns() As List(Of SelectedFields)
        Get
            Return Me.selectlist
        End Get
        Set(ByVal value As List(Of SelectedFields))
            Me.selectlist = value
        End Set
    End Property


    ''' <summary>
    ''' om de taken (filter--high light) op te vullen
    ''' </summary>
    Public Function CreateSimpleList() As TaskStatus.DataTable1DataTable
        Dim myDT As TaskStatus.DataTable1DataTable = New TaskStatus.DataTable1DataTable
        Try
            ' A row per task; ColumnN holds the field named by the Nth report column, read from the
            ' task, or from its project for the Project area. A task outside the column's From/To
            ' dates, or a field it lacks, leaves the cell empty.
            Dim proj As Microsoft.Office.Interop.MSProject.Project = objmsp.CurrProject.ActiveProject
            For Each ts As Microsoft.Office.Interop.MSProject.Task In proj.Tasks
                If IsNothing(ts) Then Continue For
                Dim row As TaskStatus.DataTable1Row = myDT.NewDataTable1Row
                For i As Integer = 0 To Math.Min(selectlist.Count, 6) - 1
                    Dim sf As SelectedFields = selectlist(i)
                    If sf.FromDate <> "" AndAlso CDate(ts.Start) < CDate(sf.FromDate) Then Continue For
                    If sf.ToDate <> "" AndAlso CDate(ts.Finish) > CDate(sf.ToDate) Then Continue For
                    Try
                        row(i) = CStr(CallByName(IIf(sf.Area = "Project", proj, ts), sf.name.Replace(" ", ""), CallType.Get))
                    Catch exField As Exception
                    End Try
                Next
                myDT.AddDataTable1Row(row)
            Next
        Catch ex As Exception
            MsgBox("Error in TaskSet:CreateTaskList :" & ex.Message)

        End Try
        Return myDT
    End Function

#End Region

End Class
