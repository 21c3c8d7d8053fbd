''' <summary>
''' Asked when a task starts before its project: the user sets the project's start and the task's
''' start; OK hands both back.
''' </summary>
Public Class TaskDateCheck

    Friend Property projectdate() As Date
        Get
            Return dtProject.Value
        End Get
        Set(ByVal value As Date)
            dtProject.Value = value
        End Set
    End Property

    Friend Property taskdate() As Date
        Get
            Return dtTask.Value
        End Get
        Set(ByVal value As Date)
            dtTask.Value = value
        End Set
    End Property

End Class
