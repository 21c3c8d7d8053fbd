''' <summary>
''' Delete-choice dialog: DeleteDraft and DeleteWSS report whether chkDraft and chkWSS are ticked.
''' </summary>
Public Class DeleteProject

    Public ReadOnly Property DeleteDraft() As Boolean
        Get
            Return chkDraft.Checked
        End Get
    End Property

    Public ReadOnly Property DeleteWSS() As Boolean
        Get
            Return chkWSS.Checked
        End Get
    End Property

End Class
