Imports MSPro = Microsoft.Office.Interop.MSProject

''' <summary>
''' The add-in's start class: Project hands it its Application at start-up and calls Shutdown when
''' it closes.
''' </summary>
Public Class ThisAddIn

    Public Shared Sub Startup(ByVal application As MSPro.Application)
        objmsp = New Msp
        objmsp.CurrProject = application
        objmsp.SetCommandBar()
    End Sub

    Public Shared Sub Shutdown()
        objmsp.ResetCommandBar()
    End Sub

End Class
