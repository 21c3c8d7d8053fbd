Imports Microsoft.Office.Interop.MSProject

''' <summary>
''' The example host plays Project's part: it opens a project file (the sample project unless one
''' is named) in the host stand-in, hands the Application to the add-in's start class and runs
''' the host window; an add-in's unhandled error is shown, and closing the window shuts the add-in down.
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
        ' As Project does, an add-in's unhandled error is shown and the host goes on.
        AddHandler System.Windows.Forms.Application.ThreadException, Sub(s, e) System.Windows.Forms.MessageBox.Show(e.Exception.Message, "Project")
        System.Windows.Forms.Application.Run(window)
    End Sub

End Module
