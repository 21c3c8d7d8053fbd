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
        ' Each call returns a new, empty table that nothing here fills.
        Dim myDT As TaskStatus.DataTable1DataTable = New TaskStatus.DataTable1DataTable
        Try

        Catch ex As Exception
            MsgBox("Error in TaskSet:CreateTaskList :" & ex.Message)

        End Try
        Return myDT
    End Function

#End Region

End Class
