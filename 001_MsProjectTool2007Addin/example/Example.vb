Imports Microsoft.Office.Interop.MSProject

''' <summary>
''' The example host plays Project's part: it opens a project file (the sample project unless one
''' is named) in the host stand-in, hands the Application to the add-in's start class and runs
''' the host window; closing the window shuts the add-in down.
''' </summary>
Module Example

    <System.STAThread()> _
    Sub Main(ByVal args() As String)
        Dim file As String = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "WebsiteRelaunch.xml")
        If args.Length > 0 Then file = args(0)
        Dim app As New Application(file)
        MsProjectTool2007Addin.ThisAddIn.Startup(app)
        Dim window As New HostWindow(app)
        AddHandler window.FormClosing, Sub() MsProjectTool2007Addin.ThisAddIn.Shutdown()
        System.Windows.Forms.Application.Run(window)
    End Sub

End Module
