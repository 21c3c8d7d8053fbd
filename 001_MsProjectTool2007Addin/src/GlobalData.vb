' Holds the add-in's shared state and its data-access, web-service and utility routines. A single
' SqlConnection, cnDB, and an optional SqlTransaction are shared by RunCommand, getDataReader,
' RunScalar, GetDataTable and SetProjectOwner. When bTransactionEnabled is False, each of these
' calls OpenConnection, which reconnects cnDB from the saved settings. When it is True, they reuse
' the transaction that OpenConnection began earlier, so OpenConnection must run first in that
' mode. Several functions only build SQL text for callers to pass to these executors. Failures go
' to Error_Handler, which writes to the event log and can show a message box.
Imports System.Data.SqlClient
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Net
Imports System.Xml
Imports System.Windows.Forms
Imports Microsoft.Office.Interop


Module GlobalData
    Friend AllCommandAdded As Boolean = False
    Friend allprojects As ProjTool.ProjectWebSvc.ProjectDataSet = Nothing
    Friend AppPath As String = ""
    Friend objmsp As Msp
    Friend ProjectDoctorOn As Boolean = False
    ''' <summary>
    ''' Used as the event log source and log name, and as the message box title.
    ''' </summary>
    Friend strProgram As String = "MSProjectDoctor"
    ''' <summary>
    ''' Read by every query executor. When True, they attach Transaction and skip reconnecting.
    ''' OpenConnection also starts a new transaction whenever this is True.
    ''' </summary>
    Friend bTransactionEnabled As Boolean = False
    ''' <summary>
    ''' Rebuilt from the settings on each OpenConnection call.
    ''' </summary>
    Friend strADODB As String = ""
    ''' <summary>
    ''' The one connection used by every query helper here. OpenConnection closes and reopens it
    ''' each time it runs.
    ''' </summary>
    Friend cnDB As New SqlConnection()
    ''' <summary>
    ''' Assigned only by OpenConnection, and only while bTransactionEnabled is True.
    ''' </summary>
    Friend Transaction As SqlTransaction
    Friend BConnected As Boolean = False
    Friend tool As Tools = Nothing
    Friend OpenSm As OpenSmart = Nothing
    ''' <summary>
    ''' Compared by exact string equality with the value returned by the update service in
    ''' CheckForUpdate.
    ''' </summary>
    Friend versionNumber As String = "1.2.2"
#Region " WebService "

    ''' <summary>
    ''' Matched against Proj_Checkoutby in checkprojectsin after its single quotes are doubled.
    ''' </summary>
    Friend UserName As String = ""
    Friend UserResEUID As Integer = 0
    ''' <summary>
    ''' Cache written by both getProjectGuid overloads and reset to "" at the start of every lookup.
    ''' </summary>
    Private projectGuid As String = ""

#End Region

    ' Keep collection of cookies for authenticated users
    Dim cookies As New CookieContainer()


    Friend Projectisonline As Boolean = True


#Region "Logon From sharepoint"
    'Service paths
    Private Const LOGINWINDOW As String = "_vti_bin/PSI/LoginWindows.asmx"
    Private Const LOGINFORM As String = "_vti_bin/PSI/LoginForms.asmx"

    ' Keep the authentication cookie.  Accessible by all forms.
    Private sCookie As String

    ''' <summary>
    ''' Extracts the cookie value from the XML returned by the STS, href 
    ''' </summary>
    ''' <param name="XMLDoc">XML returned by the STS, href</param>
    ''' <returns>The authentication cookie</returns>
    ''' <remarks>
    ''' Pre-conditions: XML in the correct format
    ''' Post-conditions: If there was no XML node with a cookie, "" (or the first
    ''' error is returned.)
    ''' </remarks>
    Private Function GetLogonStatus(ByVal XMLDoc As XmlDocument) As String

        Dim sRetval As String = ""
        Try
            Dim oEntry As XmlNode = XMLDoc.DocumentElement

            ' If the root's last child element is named Cookie, its text is the result. Otherwise
            ' the first child's text is returned, which is the error text the remarks describe.
            ' Any exception, such as an empty document with no root, leaves "" as the result.
            If oEntry.LastChild.Name.Equals("Cookie") Then
                sRetval = oEntry.LastChild.InnerText
            Else
                sRetval = oEntry.FirstChild.InnerText
            End If

        Catch ex As Exception
            ' Return ""
        End Try
        Return sRetval

    End Function
#End Region

    ''' <summary>
    ''' Creates a workspace site for the named project, and only when the Dontshowpublish setting is
    ''' on and both template GUID settings are non-empty. Otherwise the method does nothing.
    ''' </summary>
    Friend Sub PublishWss(ByVal Name As String, ByVal PUID As String)

        If My.Settings.Dontshowpublish = True And My.Settings.TemplateGuid <> "" And My.Settings.TemplateLUGuid <> "" Then



            ' This local hides the module field of the same name, although getProjectGuid still
            ' updates that field.
            Dim projectGuid As String = getProjectGuid(Name)
            ' An empty value means the lookup did not find exactly one matching project, so
            ' nothing is published.
            If (projectGuid = "") Then
                MsgBox("All the project is not Loaded correctly. Please close the project (" + Name + ") and reopen again")
                Exit Sub
            End If
            Try


                Dim siteName As String = ""
                ' New Guid throws on a malformed string, and the Catch below reports that as a
                ' message box.
                Dim gi As Guid = New Guid(projectGuid)
                ProjTool.project.getTemplateInfo(gi, Name, New System.Guid(My.Settings.TemplateGuid), New System.Guid(My.Settings.TemplateLUGuid), siteName)
                ' Only when siteName is not "notyet", ignoring case, does the code go on to read
                ' the workspace data.
                If Not siteName.ToLower.Equals("notyet") Then
                    Dim wssData As ProjTool.WssInteropWebSvc.ProjectWSSInfoDataSet = ProjTool.Program.WorkSpace.ReadWssData(New Guid(projectGuid))
                    Dim s As ProjTool.WssInteropWebSvc.ProjectWSSInfoDataSet.ProjWssInfoRow() = wssData.ProjWssInfo.Select
                    Dim NeedWorkSpaceURL As Boolean = False
                    ' A workspace URL is needed when there is no ProjWssInfo row, or when the
                    ' first row has a null PROJECT_WORKSPACE_URL.
                    If s.Length = 0 Then
                        NeedWorkSpaceURL = True
                    Else
                        If s.Length > 0 AndAlso s(0).IsPROJECT_WORKSPACE_URLNull = True Then
                            NeedWorkSpaceURL = True
                        End If
                    End If
                    If NeedWorkSpaceURL = True Then
                        ' Name is replaced by the user's entry, which defaults to the old name. A
                        ' cancelled prompt returns an empty string, and the empty branch below
                        ' then does nothing. The dialog is positioned at half the working area's
                        ' width and height.
                        Name = InputBox("Enter the workspace site name:", "workspace site name", Name, My.Computer.Screen.WorkingArea.Width / 2, My.Computer.Screen.WorkingArea.Height / 2)
                        If Name.Equals(String.Empty) Then

                        Else
                            Dim newURL As String = ProjTool.project.ChangeWorkSpaceTemplateWithMessaging(gi, Name, New Guid(My.Settings.TemplateGuid), New Guid(My.Settings.TemplateLUGuid), True)
                            ' An empty result is ignored. A result starting with "ERR" is shown as
                            ' an error. Any other result is treated as the new site URL, and the
                            ' user is offered to open it with the default handler.
                            If Not newURL.Equals("") Then
                                If newURL.StartsWith("ERR") = True Then
                                    MsgBox(newURL, MsgBoxStyle.Critical, "Error")
                                Else
                                    If MsgBox("The site" + newURL + " created Do you want to open the workspace ?", MsgBoxStyle.YesNo, "Created") = MsgBoxResult.Yes Then
                                        Process.Start(newURL)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("Error Occured in projApp_ProjectBeforePublish:" & ex.Message, MsgBoxStyle.Critical, "projApp_ProjectBeforePublish")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the PROJ_UID only when the dataset for projName has exactly one Project row. Zero
    ''' rows or, for example, two matching rows give "".
    ''' </summary>
    Friend Function getProjectGuid(ByVal projName As String) As String
        projectGuid = ""
        Dim ds As ProjTool.ProjectWebSvc.ProjectDataSet = ProjTool.project.AdeptReadProjectsList(projName)

        Dim rows As DataRow() = ds.Project.Select
        If rows.Length = 1 Then
            projectGuid = rows(0).Item("PROJ_UID").ToString
        End If
        Return projectGuid
    End Function

    ''' <summary>
    ''' Uses the name of the active project in objmsp, so objmsp must already be set.
    ''' </summary>
    Friend Function getProjectGuid() As String
        projectGuid = getProjectGuid(objmsp.CurrProject.ActiveProject.Name)

        Return projectGuid
    End Function


#Region "check out threade"
    Friend Sub InitializeComponent()

        backgroundWorker1 = New System.ComponentModel.BackgroundWorker()

        Call installed()

        backgroundWorker1.WorkerSupportsCancellation = True

        backgroundWorker1.RunWorkerAsync(2000)
    End Sub


    ''' <summary>
    ''' Declared WithEvents so that the Handles clause below wires DoWork. InitializeComponent runs
    ''' installed before starting the worker. The 2000 it passes becomes e.Argument, which DoWork
    ''' never reads.
    ''' </summary>
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker

    ' This is where the time-consuming work is done. 
    Private Function TimeConsumingOperation(ByVal bw As System.ComponentModel.BackgroundWorker) As Integer
        ' x never changes, so the result is always 0. Each cycle runs readLoad(False) and then
        ' sleeps 120000 ms, which is two minutes. Cancellation is checked only between cycles, so
        ' a cancel request can wait up to two minutes plus one readLoad. Any exception ends the
        ' loop silently.
        Dim x As Integer = 0
        Try
            While (backgroundWorker1.CancellationPending = False)
                Call readLoad(False)
                Call Threading.Thread.Sleep(120000)
            End While
        Catch ex As Exception
        End Try
        Return x
    End Function
    ' This event handler runs the time-consuming method on the background
    ' thread and flags cancellation if it was requested.
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, _
        ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles backgroundWorker1.DoWork

        ' The sender is the same worker as the module field, which is the one
        ' TimeConsumingOperation polls.
        Dim worker As System.ComponentModel.BackgroundWorker = _
            CType(sender, System.ComponentModel.BackgroundWorker)
        ' Assign the result of the computation to the Result property of the DoWorkEventArgs object. This is will be available to the RunWorkerCompleted eventhandler.
        e.Result = TimeConsumingOperation(worker)
        ' If the operation was canceled by the user, set the DoWorkEventArgs.Cancel property to true.
        If worker.CancellationPending Then
            ' Marks the run as cancelled so that RunWorkerCompleted can tell a cancel from a
            ' normal end.
            e.Cancel = True
        End If
    End Sub
#End Region

    Friend Function getUser() As String
        Dim WinIdentity As System.Security.Principal.WindowsIdentity
        WinIdentity = System.Security.Principal.WindowsIdentity.GetCurrent
        Return WinIdentity.Name
    End Function

    Public Sub checkprojectsin()
        Try
            ' Clears the checkout flag on every project checked out by UserName. Doubling the
            ' quotes turns a name such as O'Neil into O''Neil inside the literal. The result of
            ' RunCommand is ignored.
            Dim colspdcmd As String = "update msp_projects set proj_checkedout = 0 where (proj_checkedout = 1) and (Proj_Checkoutby = '" + Replace(UserName, "'", "''") + "')"
            RunCommand(colspdcmd, "", "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True after ExecuteNonQuery and False on any exception. The failure is not logged,
    ''' and className and methodName are not used. In transaction mode cnDB must already be open,
    ''' because this method does not open it.
    ''' </summary>
    Friend Function RunCommand(ByRef QueryString As String, ByVal className As String, ByVal methodName As String) As Boolean
        Try
            Dim cmdDB As New SqlCommand
            If bTransactionEnabled Then
                cmdDB.Transaction = Transaction
            Else
                ' If OpenConnection fails, ExecuteNonQuery throws and the function returns False.
                Call OpenConnection()
            End If
            cmdDB.CommandType = CommandType.Text
            cmdDB.CommandText = QueryString
            cmdDB.Connection = cnDB

            cmdDB.ExecuteNonQuery()

        Catch ex As Exception
            Return False
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns an open reader on the shared cnDB, which the caller must close. On failure it logs
    ''' without a message box and returns Nothing.
    ''' </summary>
    Friend Function getDataReader(ByVal CommandString As String, ByVal className As String, ByVal methodName As String) As SqlDataReader
        Dim cmdDB As New SqlCommand
        Try
            cmdDB.CommandText = CommandString


            If bTransactionEnabled Then
                cmdDB.Transaction = Transaction
            Else
                Call OpenConnection()
            End If

            cmdDB.Connection = cnDB
            Return cmdDB.ExecuteReader()
        Catch ex As Exception
            Error_Handler(ex, className & ":" & methodName, False)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sums TS_ACT_VALUE and TS_ACT_OVT_VALUE over the approved timesheet lines for resource rGUID
    ''' and task taskGuid in the active project. Both sums are divided by 60000, so values of 120000
    ''' and 60000 give 3. ovt is added to rather than reset, so the caller's incoming value is part
    ''' of the divided sum. An exception returns whatever RetActual held, undivided if it occurred
    ''' inside the loops.
    ''' </summary>
    Friend Function getTotalActual(ByRef ovt As Double, ByVal taskGuid As String, ByVal start As Date, ByVal Finish As Date, ByVal rGUID As String) As Double
        Dim RetActual As Double = 0
        Try
            Dim timeReportList As List(Of ProjTool.TimeSheetWebSvc.TimesheetDataSet.LinesRow())

            Dim ProjGuid As String = ""
            ' The active project's GUID from getProjectGuid; it is "" unless exactly one project
            ' matched.
            ProjGuid = GlobalData.getProjectGuid

            ' The search window is widened by 14 days before start and 14 days after Finish.
            timeReportList = ProjTool.AdeptTimeSheet.ApprovedPWAData(rGUID, ProjGuid, taskGuid, DateAdd(DateInterval.Day, -14, start), DateAdd(DateInterval.Day, 14, Finish))

            For Each PWAdataRow As ProjTool.TimeSheetWebSvc.TimesheetDataSet.LinesRow() In timeReportList
                ' A Nothing entry is passed over.
                If IsNothing(PWAdataRow) Then Continue For
                For Each row As ProjTool.TimeSheetWebSvc.TimesheetDataSet.LinesRow In PWAdataRow
                    Dim rws As ProjTool.TimeSheetWebSvc.TimesheetDataSet.ActualsRow() = row.GetActualsRows
                    For Each r As ProjTool.TimeSheetWebSvc.TimesheetDataSet.ActualsRow In rws
                        Dim double1 As Double = 0
                        double1 = Convert.ToDouble(r.TS_ACT_VALUE)
                        RetActual = RetActual + double1
                        double1 = Convert.ToDouble(r.TS_ACT_OVT_VALUE)
                        ovt = ovt + double1
                    Next
                Next
            Next
            ' The division happens once, after all the lines are summed.
            RetActual = RetActual / 60000
            ovt = ovt / 60000
        Catch ex As Exception

        End Try
        Return RetActual
    End Function
#Region "General Data for Adept"
    ''' <summary>
    ''' Builds a query for the web projects owned by the web resource whose RES_EUID equals ResEUID,
    ''' with its quotes doubled.
    ''' </summary>
    Function getProjectsql(ByVal ResEUID As String) As String
        Return "select * from MSP_WEB_PROJECTS where WRES_ID = (SELECT WRES_ID from MSP_WEB_RESOURCES where RES_EUID= '" & Replace(ResEUID, "'", "''") & "') "
    End Function
    Function SetProjectOwner(ByVal ResEUID As String, ByVal projectID As String) As Boolean
        Try
            ' If no resource has that RES_EUID, the scalar subquery yields NULL for WRES_ID. The
            ' function returns True even when no row matches PROJ_ID, and False only on an
            ' exception.
            Dim sql As String = "update MSP_WEB_PROJECTS set WRES_ID = (SELECT WRES_ID from MSP_WEB_RESOURCES where RES_EUID= @ResEUID) WHERE PROJ_ID=@ProjectID"
            ' In transaction mode the open connection and its pending Transaction are used.
            If Not bTransactionEnabled Then Call OpenConnection()
            Dim cmdDb As New SqlCommand(sql, cnDB)
            If bTransactionEnabled Then cmdDb.Transaction = Transaction
            cmdDb.Parameters.AddWithValue("@ResEUID", ResEUID)
            cmdDb.Parameters.AddWithValue("@ProjectID", projectID)
            cmdDb.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Always returns True. It saves the Installed setting and writes "Show Project Summary" as 0
    ''' only when GetValue returns Nothing for it. GetValue also returns Nothing when the key itself
    ''' is missing, and SetValue creates the key, so a value the user already set is kept.
    ''' </summary>
    Public Function installed() As Boolean
        Dim ret As Boolean = True
        Try
            My.Settings.Installed = True
            My.Settings.Save()
            Dim doSave As Object
            doSave = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\MS Project\Options\View", "Show Project Summary", Nothing)
            If IsNothing(doSave) = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\MS Project\Options\View", "Show Project Summary", 0)
            End If
        Catch ex As Exception

        End Try
        Return ret
    End Function
    Public Sub installedSetup()
        Try
        Catch ex As Exception

        End Try
    End Sub

    Public Sub UninstalledSetup(ByVal Rason As String, ByVal Country As String)
        Try

        Catch ex As Exception

        End Try
    End Sub


#Region "Timephased Approved at PWA"

    ''' <summary>
    ''' Any answer that differs from versionNumber, whether newer or older, shows the download
    ''' message. showmsg controls only the up-to-date message. Every exception, including the 15000
    ''' ms timeout, shows the cannot-connect message.
    ''' </summary>
    Public Sub CheckForUpdate(ByVal showmsg As Boolean)
        Try
            Dim myService As New dk.selrolia.adeptwebservice.Service1
            myService.Timeout = 15000
            If myService.SoftwareCheck().Equals(versionNumber) = True Then
                If showmsg = True Then
                    MsgBox("Your software is UpToDate.")
                End If
            Else
                MsgBox("There is a newer software please, download it from www.norvale.example and then downloads. (Remember to uninstall the previous version first. )")
            End If

        Catch ex As Exception
            MsgBox("Norvale server cannot be connected, please try later.")
        End Try


    End Sub

    ''' <summary>
    ''' Splits the text on "-" and joins the parts in reverse order with no separator, so DD-MM-YYYY
    ''' becomes YYYYMMDD. Parts after the third are dropped. Fewer than three parts raise an
    ''' exception, which is logged, and the input is returned unchanged. An empty string is returned
    ''' as it is.
    ''' </summary>
    Public Function convertToDataTabelDate(ByVal EuropeanDate As String) As String
        Dim Americandate As String = EuropeanDate
        Try
            If EuropeanDate <> "" Then
                Dim returnValue As String() = Americandate.Split("-"c)
                Americandate = returnValue(2) + returnValue(1) + returnValue(0)
            End If
        Catch ex As Exception
            Error_Handler(ex, "Global:convertToDataTabelDate", False)
        End Try
        Return Americandate
    End Function

    ''' <summary>
    ''' Uses Sunday as 1, the same as the VB Weekday default. Any value outside 1 to 7 is returned
    ''' as its own digits, so 9 returns "9".
    ''' </summary>
    Public Function getDaybynumber(ByVal thisvalue As Integer) As String
        Dim RetDate As String = ""
        Select Case thisvalue
            Case 1
                RetDate = "Su"
            Case 2
                RetDate = "Mo"
            Case 3
                RetDate = "Tu"
            Case 4
                RetDate = "We"
            Case 5
                RetDate = "Th"
            Case 6
                RetDate = "Fr"
            Case 7
                RetDate = "Sa"
            Case Else
                RetDate = thisvalue
        End Select
        Return RetDate
    End Function

    ''' <summary>
    ''' With Monday as the first day, DatePart gives 1 for Monday through 7 for Sunday. Adding 1 -
    ''' WeekDay moves a Sunday back six days and leaves a Monday unchanged. The time of day is kept.
    ''' </summary>
    Public Function FindMonday(ByVal CurrDate As Date) As Date
        Try
            Dim diffdt As Integer
            Dim WeekDay As Integer = DatePart(DateInterval.Weekday, CurrDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
            diffdt = 1 - WeekDay
            CurrDate = DateAdd(DateInterval.Day, diffdt, CurrDate)
        Catch ex As Exception

        End Try
        Return CurrDate

    End Function

    ''' <summary>
    ''' Builds a query for the EUID and name of the web resource that owns project PID.
    ''' </summary>
    Friend Function getPM(ByVal PID As Integer) As String
        Return "SELECT  RES_EUID,Res_name from MSP_WEB_RESOURCES where WRES_ID=(select WRES_ID from MSP_WEB_PROJECTS where Proj_ID=" & PID & ")"
    End Function
    Friend Function getAllPM() As String
        Dim strSQL As String
        ' The subquery resolves to the same ID only when that group exists. Members must be able
        ' to log in and count toward the license.
        strSQL = "select R.RES_EUID,R.RES_NAME from MSP_WEB_SECURITY_GROUPS G INNER JOIN MSP_WEB_SECURITY_GROUP_MEMBERS GM ON (G.WSEC_GRP_ID=(select WSEC_GRP_ID from MSP_WEB_SECURITY_GROUPS where WSEC_GRP_ID =4) "
        '4 is the ID of the group which have PM 
        strSQL = strSQL + " and G.WSEC_GRP_GUID=GM.WSEC_GRP_GUID) INNER JOIN MSP_WEB_RESOURCES R ON (GM.WRES_GUID=R.WRES_GUID and R.WRES_CAN_LOGIN=1 and R.WRES_COUNT_LICENSE=1) order by R.RES_NAME"
        Return strSQL
    End Function

    ''' <summary>
    ''' Builds the query for web work rows of non-zero type in project DBUniqeID that overlap the
    ''' period from start to finish. A row is kept when start &lt;= WWORK_FINISH and finish &gt;=
    ''' WWORK_START. Dates are written as YYYYMMDD text with the month and day zero-padded, so month
    ''' 3 becomes "03". wd is the inclusive day count, so a one-day row has wd 1, and
    ''' cleanUpDataTable later expands rows by it.
    ''' </summary>
    Friend Function getTimepahedataApproved(ByVal DBUniqeID As Integer, ByVal start As Date, ByVal finish As Date, Optional ByVal TaskUIID As Integer = 0, Optional ByVal RES_UIID As Integer = 0) As String
        Dim k As String

        k = "select distinct   WRES_ID_MGR,r.Res_Name,task_Name,WWORK_TYPE,res_EUID,task_UID,WASSN_ACTUALS_PENDING,WASSN_UPDATE_STATUS, WWORK_START,WWORK_FINISH,   datediff(day, WWORK_START, WWORK_FINISH)+1 as wd,"
        k = k + " WWORK_VALUE / 60000 as WWORK_VALUE,   PROJ_ID,p.WPROJ_ID from "
        k = k + " MSP_WEB_WORK w,MSP_WEB_RESOURCES r, MSP_WEB_ASSIGNMENTS a,MSP_WEB_PROJECTS p where " & _
        " a.WPROJ_ID = p.WPROJ_ID and " & _
        "  a.WASSN_ID = w.WASSN_ID and " & _
        "  r.WRES_ID = a.WRES_ID and WASSN_DELETED_IN_PROJ=0 and p.PROJ_ID= " & DBUniqeID & _
        " and   w.WWORK_TYPE <>0 and   ('" & start.Year & Microsoft.VisualBasic.IIf(start.Month < 10, "0" & start.Month, start.Month) & Microsoft.VisualBasic.IIf(start.Day < 10, "0" & start.Day, start.Day) & "' <= WWORK_FINISH and '" & finish.Year & Microsoft.VisualBasic.IIf(finish.Month < 10, "0" & finish.Month, finish.Month) & Microsoft.VisualBasic.IIf(finish.Day < 10, "0" & finish.Day, finish.Day) & "'>= WWORK_START) "
        ' The default of 0 means no task filter.
        If TaskUIID > 0 Then
            k = k & " and Task_ID=" & TaskUIID
        End If
        If RES_UIID > 0 Then
            ' The value is compared with RES_EUID, and the default of 0 means no resource filter.
            k = k & " and RES_EUID=" & RES_UIID
        End If
        k = k & " order by   WWORK_START"
        Return k
    End Function

    Friend Function getTimephasedatainMSP(ByVal wField As String, ByVal Proj_ID As Integer, ByVal Task_UID As Integer, ByVal RES_UID As Integer, ByVal sDate As Date, ByVal fDate As Date) As String
        ' wField is inserted as the select list as it stands.
        Dim sql As String = "select  " & wField & ",AssignmentTimeStart from msp_Assignments inner join MSP_VIEW_PROJ_ASSN_TP_BY_DAY on proj_ID=ProjectUniqueID and AssignmentUniqueID=ASSN_UID "
        ' The resource is resolved through res_ID within the same project.
        sql = sql & " where task_UID=" & Task_UID & " and msp_Assignments.RES_UID=(select RES_UID from MSP_resources where res_ID =" & RES_UID & " and proj_ID=" & Proj_ID & ")   and proj_ID= " & Proj_ID
        ' Unlike the approved query, this keeps only assignments that lie wholly inside the period
        ' from sDate to fDate.
        sql = sql & " and (AssignmentTimeStart>='" & sDate.Year & Microsoft.VisualBasic.IIf(sDate.Month < 10, "0" & sDate.Month, sDate.Month) & Microsoft.VisualBasic.IIf(sDate.Day < 10, "0" & sDate.Day, sDate.Day) & "' and AssignmentTimeFinish <='" & fDate.Year & Microsoft.VisualBasic.IIf(fDate.Month < 10, "0" & fDate.Month, fDate.Month) & Microsoft.VisualBasic.IIf(fDate.Day < 10, "0" & fDate.Day, fDate.Day) & "')"
        If System.Diagnostics.EventLog.Exists(strProgram) = False Then
            System.Diagnostics.EventLog.CreateEventSource(strProgram, strProgram)
        End If
        ' Every call writes the generated SQL to the event log as an Error entry, creating the
        ' source first if it is absent.
        System.Diagnostics.EventLog.WriteEntry(strProgram, sql, EventLogEntryType.Error)
        Return sql
    End Function
#End Region

    ''' <summary>
    ''' Returns -1 when the command throws, and logs it without a message box. Otherwise it returns
    ''' what ExecuteScalar gives, which is Nothing for an empty result. The command is disposed in
    ''' every case.
    ''' </summary>
    Friend Function RunScalar(ByVal CommandString As String, ByVal className As String, ByVal methodName As String) As Object
        Dim ReturnValue As Object = -1
        Dim cmdSelect As New SqlCommand

        Try
            cmdSelect.CommandText = CommandString
            cmdSelect.Connection = cnDB
            If bTransactionEnabled Then
                cmdSelect.Transaction = Transaction
            Else
                Call OpenConnection()
            End If
            ReturnValue = cmdSelect.ExecuteScalar()
        Catch ex As Exception
            Error_Handler(ex, "Global:RunScalar", False)
        Finally
            cmdSelect.Dispose()
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Builds a query for the RES_EUID of resource RES_ID in project Proj_ID.
    ''' </summary>
    Friend Function getResEUIDByResID(ByVal Proj_ID As Integer, ByVal RES_ID As Integer) As String
        Dim cmdSQL As String
        cmdSQL = " select RES_EUID from MSP_RESOURCES where PROJ_ID=" & Proj_ID & " and RES_ID=" & RES_ID
        Return cmdSQL
    End Function
    Friend Function getWRES_IDBYRES_EUID(ByVal RES_EUID As Integer) As String
        Return "select WRES_ID from MSP_WEB_RESOURCES where RES_EUID=" & RES_EUID
    End Function

    ''' <summary>
    ''' Returns the RES_NAME of the first resource row the service gives for the GUID, or "" if
    ''' there is none. Errors are shown to the user and "" is returned.
    ''' </summary>
    Friend Function getResNameBYWRES_guID(ByVal ProjectOwnerID As Guid) As String
        Dim retSTR As String = ""
        Try
            Dim s As ProjTool.ResourceWebSvc.ResourceDataSet = ProjTool.Program.resource.ReadResource(ProjectOwnerID)
            Dim rows As ProjTool.ResourceWebSvc.ResourceDataSet.ResourcesRow() = s.Resources.Select
            If rows.Length > 0 Then
                retSTR = rows(0).RES_NAME

            End If
        Catch ex As Exception
            MsgBox("read ressources:" & ex.Message)
        End Try
        Return retSTR
    End Function

    ''' <summary>
    ''' Expands each multi-day row of a table shaped like the getTimepahedataApproved result into
    ''' one row per day.
    ''' </summary>
    Friend Sub cleanUpDataTable(ByVal ApprovedPWAData As DataTable)
        Dim row As DataRow
        Dim rows() As DataRow
        Dim counts As Integer
        Dim currentDay As Date
        Dim sDay As Date
        Dim idx As Integer
        Dim i As Integer
        Dim nrow As DataRow
        Try
            ' The row snapshot is taken before any rows are added, so the new rows are never
            ' expanded again.
            rows = ApprovedPWAData.Select()
            For idx = 0 To rows.Length - 1
                row = rows(idx)
                ' For wd 3 starting on day D, the original row becomes day D with wd 1, and two
                ' copies are added for D+1 and D+2. Each copy repeats the full WWORK_VALUE rather
                ' than a share of it. A row with wd 1 or less only has wd set to 1.
                counts = row("wd")
                currentDay = row("WWORK_START")
                sDay = row("WWORK_START")
                row("wd") = 1
                For i = 1 To counts - 1
                    currentDay = DateAdd(DateInterval.Day, i, sDay)

                    If i = 1 Then
                        row("WWORK_FINISH") = row("WWORK_START")
                    End If

                    nrow = ApprovedPWAData.NewRow()
                    nrow("WRES_ID_MGR") = row("WRES_ID_MGR")
                    ' DataTable column lookup ignores case when there is no exact match, so
                    ' "Res_NAme" finds Res_Name.
                    nrow("Res_NAme") = row("Res_NAme")
                    nrow("task_Name") = row("task_Name")
                    nrow("WWORK_TYPE") = row("WWORK_TYPE")
                    nrow("res_EUID") = row("res_EUID")
                    nrow("task_UID") = row("task_UID")
                    nrow("WWORK_START") = currentDay
                    nrow("WWORK_FINISH") = currentDay
                    nrow("WASSN_ACTUALS_PENDING") = row("WASSN_ACTUALS_PENDING")
                    nrow("WASSN_UPDATE_STATUS") = row("WASSN_UPDATE_STATUS")
                    nrow("WWORK_VALUE") = row("WWORK_VALUE")
                    nrow("PROJ_ID") = row("PROJ_ID")
                    nrow("WPROJ_ID") = row("WPROJ_ID")
                    nrow("wd") = 1
                    ApprovedPWAData.Rows.Add(nrow)
                Next

            Next
            ' Marks all rows Unchanged, so the added rows are not treated as pending inserts. An
            ' exception, such as a missing column or a DBNull, leaves the table partly expanded
            ' without this step.
            ApprovedPWAData.AcceptChanges()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Fills a DataSet and returns its first table. On failure it shows and logs the error through
    ''' Error_Handler, logs the command text as well, and returns Nothing.
    ''' </summary>
    Friend Function GetDataTable(ByVal CommandString As String, ByVal className As String, ByVal methodName As String) As DataTable
        Dim cmdSelect As New SqlCommand
        Dim dtsSelect As New DataSet
        Dim daSelect As New SqlDataAdapter
        Dim dtReturn As New DataTable
        Try
            cmdSelect.CommandText = CommandString
            cmdSelect.Connection = cnDB
            If bTransactionEnabled Then
                cmdSelect.Transaction = Transaction
            Else
                Call OpenConnection()
            End If
            daSelect.SelectCommand = cmdSelect
            daSelect.Fill(dtsSelect)
            dtReturn = dtsSelect.Tables(0)
        Catch ex As Exception
            Error_Handler(ex, className & ":" & methodName)
            If System.Diagnostics.EventLog.Exists(strProgram) = False Then
                System.Diagnostics.EventLog.CreateEventSource(strProgram, strProgram)
            End If
            System.Diagnostics.EventLog.WriteEntry(strProgram, CommandString, EventLogEntryType.Error)
            dtReturn = Nothing
        Finally
            cmdSelect.Dispose()
            daSelect.Dispose()
        End Try
        Return dtReturn
    End Function

    Function OpenConnection() As Boolean
        Dim ret As Boolean = False
        Try
            ' An empty DatabaseName throws the ApplicationException, which is caught silently, so
            ' False is returned without logging.
            If My.Settings.DatabaseName.Length = 0 Then
                Throw New ApplicationException
            End If

            strADODB = "Data Source=" _
                & My.Settings.MachineName _
                & ";Initial Catalog=" & My.Settings.DatabaseName _
                & ";User ID=" & My.Settings.DbUserName _
                & ";password=" & My.Settings.DbPassword & ";"
            If IsNothing(cnDB) Then
                cnDB = New SqlConnection()

            End If
            ' Any connection that is not closed is closed first, so every call reconnects, even
            ' when the connection is already open. After this the state is Closed and the open
            ' branch runs.
            If Not (cnDB.State = ConnectionState.Closed) Then cnDB.Close()
            If Not (cnDB.State = ConnectionState.Open) Then
                cnDB.ConnectionString = strADODB
                cnDB.Open()
                If bTransactionEnabled Then
                    ' Each open in transaction mode replaces Transaction with a new one on the
                    ' fresh connection.
                    Transaction = cnDB.BeginTransaction
                End If
            End If
            ret = True
        Catch ae As ApplicationException
        Catch ex As Exception
            ' Other failures are logged without a message box, and the function returns False.
            Error_Handler(ex, "Global:OpenConnection", False)
        End Try
        Return ret
    End Function

#Region "Handle Error"

    ''' <summary>
    ''' Shows a message box only when show is True. It always writes the location, message, source
    ''' and stack to the event log, creating the source if it is missing. The return value is never
    ''' assigned, so it is always False.
    ''' </summary>
    Friend Function Error_Handler(ByVal err As Exception, ByVal strPosition As String, Optional ByVal show As Boolean = True) As Boolean

        If show = True Then
            message(err.Message, " In:" & strPosition)
        End If

        Dim detailMessage As String = ""

        detailMessage = detailMessage & "Location:" & strPosition & vbCrLf & vbCrLf

        detailMessage = detailMessage & "Message:" & err.Message & vbCrLf & vbCrLf

        detailMessage = detailMessage & "Source:" & err.Source & vbCrLf & vbCrLf

        detailMessage = detailMessage & "Stack:" & err.StackTrace & vbCrLf


        If System.Diagnostics.EventLog.Exists(strProgram) = False Then
            System.Diagnostics.EventLog.CreateEventSource(strProgram, strProgram)
        End If
        System.Diagnostics.EventLog.WriteEntry(strProgram, detailMessage, EventLogEntryType.Error)

    End Function
    Friend Sub message(ByVal strMsg As String, Optional ByVal where As String = "")
        ' The two parts are joined directly, so RunScalar's location appears after the text as "
        ' In:Global:RunScalar".
        MsgBox(strMsg & where, MsgBoxStyle.OkOnly, strProgram)
    End Sub
#End Region


End Module
