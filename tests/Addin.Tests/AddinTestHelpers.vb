Imports System.IO
Imports System.Reflection
Imports MsProjectTool2007Addin

' WinForms state and AddinSettings are shared: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared helpers for the add-in's tests: the stand-in server, the add-in's settings, answering
''' modal dialogs and message boxes, and the host stand-in with the sample project.
''' </summary>
Public Module AddinTestHelpers
    Public Const TestPort As Integer = 8697
    Public ReadOnly ServerUrl As String = "http://localhost:" & TestPort & "/pwa/"
    Public ReadOnly UpdateUrl As String = "http://localhost:" & TestPort & "/adeptwebservice/Service1.asmx"
    ''' <summary>The add-in's My.Settings (in the tests, My is the test project's own).</summary>
    Friend ReadOnly Property AddinSettings As MsProjectTool2007Addin.My.MySettings
        Get
            Return MsProjectTool2007Addin.My.MySettings.Default
        End Get
    End Property

    Private server As Process
    Private serverData As String

    ''' <summary>Starts the stand-in server once per test run on a fresh copy of its data; it is stopped when the run ends.</summary>
    Public Sub StartServer()
        If server IsNot Nothing AndAlso Not server.HasExited Then Return
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        serverData = Path.Combine(Path.GetTempPath(), "addin-tests-" & Guid.NewGuid().ToString("N") & ".xml")
        File.Copy(Path.Combine(dir, "ProjectServerData.xml"), serverData)
        ' A shell watches this test process and ends the server (and its data copy) when it is gone or on TERM.
        Dim script = "mono '" & Path.Combine(dir, "ProjectServer.exe") & "' --port " & TestPort & " --data '" & serverData & "' & s=$!; " &
            "trap 'kill $s; wait $s; rm -f " & serverData & "; exit' TERM; " &
            "while kill -0 " & Process.GetCurrentProcess().Id & " 2>/dev/null && kill -0 $s 2>/dev/null; do sleep 1; done; kill $s; rm -f '" & serverData & "'"
        server = Process.Start(New ProcessStartInfo("/bin/sh", "-c """ & script & """") With {.UseShellExecute = False})
        For i = 1 To 100
            Try
                Using c As New Net.WebClient()
                    c.DownloadString("http://localhost:" & TestPort & "/")
                End Using
                Return
            Catch ex As Net.WebException When ex.Response IsNot Nothing
                Return
            Catch ex As Net.WebException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New Exception("stand-in server did not start")
    End Sub

    ''' <summary>Restarts the server on a fresh copy of the sample data (after a test that changes it for good).</summary>
    Public Sub FreshServer()
        StopServer()
        StartServer()
    End Sub

    Private Sub StopServer()
        If server Is Nothing OrElse server.HasExited Then Return
        Process.Start("kill", "-TERM " & server.Id).WaitForExit()
        server.WaitForExit()
    End Sub

    ''' <summary>
    ''' Starts the server and sets the add-in's saved settings to known values pointing at it:
    ''' user anna / secret, alarms on, no template mapping; not connected.
    ''' </summary>
    Public Sub ResetSettings()
        StartServer()
        With AddinSettings
            .ProjectURL = ServerUrl
            .ProjectUserName = "anna"
            .ProjectPassword = "secret"
            .ProjectTrusted = False
            .AssDelAlarm = True
            .TaskDelAlaram = True
            .ResDelAlarm = True
            .Dontshowpublish = False
            .TemplateGuid = ""
            .TemplateLUGuid = ""
            .TemplateName = ""
            .TemplateLUName = ""
            .ScanFilter = ""
            .MsProjectTool2007Addin_dk_selrolia_adeptwebservice_Service1 = UpdateUrl
            .Save()
        End With
        ProjTool.Program.ProjectServerUrl = ServerUrl
        GlobalData.BConnected = False
        GlobalData.Projectisonline = True
    End Sub

    ''' <summary>Sets the settings and logs in to the stand-in server as anna.</summary>
    Public Sub Connect()
        ResetSettings()
        GlobalData.BConnected = general.login()
        Assert.True(GlobalData.BConnected, "login to the stand-in server failed")
    End Sub

    ''' <summary>A dialog that was answered: its title, its text (a message box's message or a form's caption) and the form.</summary>
    Public Class SeenDialog
        Public Title As String
        Public Text As String
        Public Form As Form
    End Class

    ''' <summary>
    ''' Runs action on this thread while a timer answers every modal dialog and message box it
    ''' opens, in order: each answer is the caption of a button to press ("OK", "Yes", "No",
    ''' "Cancel", "Save", ...; "&amp;" ignored), or an Action(Of Form) that handles the dialog
    ''' itself (fill fields, then press a button with Press). When the answers run out, or a named
    ''' button is absent, the dialog is closed with Cancel. Returns what was seen, in order.
    ''' </summary>
    Public Function Answering(action As Action, ParamArray answers() As Object) As List(Of SeenDialog)
        Dim seen As New List(Of SeenDialog)
        Dim queue As New Queue(Of Object)(answers)
        Dim handled As New HashSet(Of Form)
        Dim busy As Boolean = False
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   If busy Then Return
                                   Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not handled.Contains(x))
                                   If f Is Nothing Then Return
                                   busy = True
                                   handled.Add(f)
                                   seen.Add(New SeenDialog With {.Title = f.Text, .Text = DialogText(f), .Form = f})
                                   Dim answer = If(queue.Count > 0, queue.Dequeue(), Nothing)
                                   Try
                                       If TypeOf answer Is Action(Of Form) Then
                                           CType(answer, Action(Of Form))(f)
                                       ElseIf answer Is Nothing OrElse Not Press(f, CStr(answer)) Then
                                           f.DialogResult = DialogResult.Cancel
                                           f.Close()
                                       End If
                                   Finally
                                       busy = False
                                   End Try
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Presses the button captioned caption ("&amp;" ignored, case ignored) on form f; False when there is none.</summary>
    Public Function Press(f As Control, caption As String) As Boolean
        Dim b = FindControls(Of Button)(f).FirstOrDefault(Function(x) String.Equals(x.Text.Replace("&", ""), caption.Replace("&", ""), StringComparison.OrdinalIgnoreCase))
        If b Is Nothing Then Return False
        b.PerformClick()
        Return True
    End Function

    ''' <summary>All controls of type T inside parent, at any depth.</summary>
    Public Function FindControls(Of T As Control)(parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            found.AddRange(FindControls(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>A message box's message (read from the message box form), or else the form's caption.</summary>
    Private Function DialogText(f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(fi IsNot Nothing, CStr(fi.GetValue(f)), f.Text)
    End Function

    ''' <summary>The sample project (WebsiteRelaunch.xml) as copied beside the tests (in sample/, with the other example projects).</summary>
    Public ReadOnly Property SampleProjectFile As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample", "WebsiteRelaunch.xml")
        End Get
    End Property

    ''' <summary>The host stand-in's Application with a fresh copy of the example projects, the sample project open, not shown.</summary>
    Public Function NewHost() As Microsoft.Office.Interop.MSProject.Application
        Dim dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hosts", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For Each f In Directory.GetFiles(Path.GetDirectoryName(SampleProjectFile), "*.xml")
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        Return New Microsoft.Office.Interop.MSProject.Application(Path.Combine(dir, "WebsiteRelaunch.xml"))
    End Function

    ''' <summary>
    ''' Makes an Msp on a host with the sample project, as the start class does but without the
    ''' menu: sets GlobalData.objmsp and its CurrProject. For tests that open forms directly.
    ''' </summary>
    Public Function NewMsp() As Msp
        Dim m As New Msp()
        m.CurrProject = NewHost()
        GlobalData.objmsp = m
        Return m
    End Function
End Module
