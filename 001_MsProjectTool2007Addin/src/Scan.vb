' Compares the actual work of each task in the active Microsoft Project plan across four sources:
' its task fields, its assignments' fields, its timescaled values and the hours Project Server
' holds. It lists the tasks in a grid with a status icon and a note of the mismatches. SetupGrid
' builds the columns from four paired check boxes, and btnScan_Click must fill each row in that
' same order. For one selected row, the detail scan spreads daily hours per assignment and per PWA
' timesheet over week columns. The copy step reads those columns back to write PWA hours into the
' plan's actuals.
Imports Microsoft.Office.Interop.MSProject
Imports ProjTool
Public Class Scan
    Private actualwork As Integer = 0
    Private actualworkprotected As Integer = 0
    Private actualovertimework As Integer = 0
    Private actualovertimeworkprotected As Integer = 0

    Private Ressourceactualwork As Double = 0
    Private Ressourceactualovertimework As Double = 0

    Private Ressourceactualovertimeworkprotected As Double = 0
    Private Ressourceworkprotected As Double = 0
    Private taskactualwork As Double = 0
    Private taskactualovertimework As Double = 0
    Private taskactualovertimeworkprotected As Double = 0
    Private taskworkprotected As Double = 0
    Private tolerance As Double = 0

    ''' <summary>
    ''' Sets the OK result before closing, so a caller that showed the form as a dialog can read
    ''' which button ended it.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the message lines for one task and one kind of actual work: tp_data is the timescaled
    ''' sum, task the task field and res the sum over assignments, all in hours. errorType is
    ''' written only when a check fails: 1 for summary or milestone problems, 2 for a mismatch. A
    ''' later failing check overwrites an earlier one, so a milestone whose sums also differ ends at
    ''' 2, and the caller uses the value to pick the status icon. An exception from the task's
    ''' properties is swallowed, and the lines built so far are returned.
    ''' </summary>
    Private Function ErrorCheck(ByRef errorType As Integer, ByVal tp_data As Double, ByVal task As Double, ByVal res As Double, ByVal ts As Microsoft.Office.Interop.MSProject.Task, ByVal whichAreas As String, Optional ByVal pwa As Double = 0) As String
        Dim ret As String = ""
        Try
            ' Summary tasks are only checked for PWA hours. pwa arrives as -1 when the caller did
            ' not read the server, so that case never trips the check.
            If ts.Summary Then
                If pwa > 0 Then
                    errorType = 1
                    ret = String.Concat(ret, "Summary task has hours in PWA" & vbCrLf)
                End If

            Else
                ' Positive hours in any of the three sources flag a milestone; whichAreas names
                ' the kind of work that was checked.
                If CBool(ts.Milestone) And (tp_data > 0 Or task > 0 Or res > 0) Then
                    errorType = 1
                    ret = String.Concat(ret, "Milestone task has hours in " & whichAreas & vbCrLf)
                End If


                ' Both sides are rounded to two decimals first, so tiny differences pass: 8.004
                ' against 8.0 gives 8.00 = 8.00, while 8.006 rounds to 8.01 and is reported.
                If Math.Round(tp_data, 2) <> Math.Round(res, 2) Then
                    errorType = 2
                    ret = String.Concat(ret, "There is a diffrence between time phasedata sum and Resource Sum " & vbCrLf)
                End If

                If Math.Round(tp_data, 2) <> Math.Round(task, 2) Then
                    errorType = 2
                    ret = String.Concat(ret, "There is a diffrence between  time phasedata Data sum and task Sum " & vbCrLf)
                End If
            End If

        Catch ex As System.Exception

        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Sums the PWA work values held in ApprovedPWAData for one task, reading overtime rows
    ''' (WWORK_TYPE 2) or normal rows (1), and rounds each value to two decimals before adding it.
    ''' No matching rows gives 0. dataupdated is overwritten on every row, so the last row decides:
    ''' 0 when its update status is not 1, otherwise 2 when actuals are pending and 1 when they are
    ''' not. On failure the message shows pos (0 if the Select failed, 1 if a row failed), and the
    ''' partial total is returned.
    ''' </summary>
    Private Function getTotalForTask(ByVal TaskUID As Integer, ByVal overwork As Boolean, ByRef dataupdated As Integer) As Double
        Dim pos As Integer
        Dim total As Double = 0
        pos = 0
        Dim rows As DataRow()
        Try
            rows = ApprovedPWAData.Select("task_UID=" & TaskUID & " and WWORK_TYPE=" & CInt(IIf(overwork, 2, 1)))
            pos = 1
            For Each row As DataRow In rows
                dataupdated = CInt(IIf(CInt(row("WASSN_UPDATE_STATUS")) = 1, IIf(CInt(row("WASSN_ACTUALS_PENDING")) = 1, CInt(row("WASSN_ACTUALS_PENDING")) + 1, 1), 0))
                total += Math.Round(CDbl(row("WWORK_VALUE")), 2)
            Next
        Catch ex As Exception
            MsgBox("getTotalForTask: pos" & pos & " Err:" & ex.Message)
        End Try
        Return total
    End Function

    Private Function getPMForAssignmet(ByVal TaskUID As Integer, ByVal PWRESEUID As Integer, ByRef PMNAMEIFERROR As String) As Boolean
    End Function

    ''' <summary>
    ''' Rebuilds the scan grid and adds one row per task, then inserts a project row at the top that
    ''' holds date-range warnings and the project manager's name. Each task row carries the task's
    ''' index, name and type, a status icon, hidden error text, and the PWA work and overtime
    ''' columns. After those comes a task/resource/timescale triple for each checked filter. Any
    ''' exception, including the one thrown on cancel, ends the scan quietly with the rows added so
    ''' far and no project row.
    ''' </summary>
    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Dim scanStarted As Boolean
        Dim col As Integer
        Dim errorType As Integer
        Dim ScanItems() As Object
        Dim ProjectItems() As Object
        Dim projectHasNote As Boolean
        Dim projectMsg As String
        Dim projFinish As Date
        Dim ownerId As Guid
        Dim projStart As Date
        Dim projectRow As C1.Win.C1FlexGrid.Row
        Dim ts As Microsoft.Office.Interop.MSProject.Task
        Dim resData As ProjTool.ResourceWebSvc.ResourceDataSet
        Dim taskRows As DataRow()
        Dim statusCol As Integer
        Dim hasError As Boolean
        Dim errorCol As Integer
        Dim errorText As String
        Dim pwaOvt As Double
        Dim ovtStatus As Integer
        Dim workStatus As Integer
        Dim pwaWork As Double
        Dim resWork As Double
        Dim resHours As Double
        Dim taskGuid As String
        Dim taskWork As Double
        Dim taskHours As Double
        Dim tsWork As Double
        Dim tsHours As Double
        Dim taskGuidKey As String
        Dim taskRow As C1.Win.C1FlexGrid.Row
        Dim assignmentTotal As Double
        Dim assignment As Microsoft.Office.Interop.MSProject.Assignment
        Dim assignmentOvt As Double
        Dim errWork, errWorkProt, errOvt, errOvtProt As String
        Dim note As CellNote
        Dim noteRange As C1.Win.C1FlexGrid.CellRange
        Dim projectNote As CellNote
        Dim projectRange As C1.Win.C1FlexGrid.CellRange
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Shows the scan panel and hides the detail panel and its controls; RunScanDetail and
            ' ScanDetail show them again.
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = True
            ProgressBar1.Visible = False
            PictureBox1.Visible = False
            PictureBox2.Visible = False
            btnCopyToact.Visible = False
            ' SetupGrid must run before the arrays below are sized, because it leaves dynamic at
            ' the number of columns for the current filters.
            SetupGrid()
            col = 0
            ' New Object(dynamic) {} gives dynamic + 1 slots, one more than the grid has columns;
            ' e.g. with two filters on, dynamic is 14 and each array holds 15 items.
            ScanItems = New Object(dynamic) {}
            ProjectItems = New Object(dynamic) {}
            scanStarted = True
            projectHasNote = False
            ' Setting Maximum to 0 first pulls the bar's Value back to 0, because a ProgressBar
            ' clamps Value to a lower Maximum, so every scan starts from an empty bar.
            Aworktaskprogress.Maximum = 0
            Aworktaskprogress.Maximum = objmsp.CurrProject.ActiveProject.Tasks.Count
            Aworktaskprogress.Minimum = 0
            actualwork = 0
            actualworkprotected = 0
            ' An empty plan ends here: Exit Try jumps past the loop and the project row straight
            ' to the cursor reset.
            If objmsp.CurrProject.ActiveProject.Tasks.Count = 0 Then
                MsgBox("There are no tasks in this project to scan!", MsgBoxStyle.Exclamation)
                Exit Try
            End If
            errorType = 0
            projectMsg = ""
            col = 0
            ' The project row uses fixed slots (0 blank, 1 name, 2 the word Project, 3 the status
            ' icon, 5 the message) rather than indexes taken from col.
            ProjectItems(0) = " "
            col += 1
            ProjectItems(1) = objmsp.CurrProject.ActiveProject.Name
            col += 1
            ProjectItems(2) = "Project"
            col += 1
            projStart = CDate(objmsp.CurrProject.ActiveProject.ProjectStart)
            projFinish = CDate(objmsp.CurrProject.ActiveProject.ProjectFinish)
            ' Icon 0 is the starting icon. Icon 3 marks that the server project was found, and
            ' icon 1, set by any task outside the project dates in the loop, replaces either.
            ProjectItems(3) = ImageList1.Images(0)
            ' The server copy is used only when it has exactly one project row. Its owner is
            ' looked up as a resource to name the project manager, and its task table becomes
            ' Tasks, which the loop matches by task GUID.
            If Not IsNothing(PwaProject) AndAlso PwaProject.Project.Select().Length = 1 Then
                ownerId = PwaProject.Project(0).ProjectOwnerID
                Tasks = PwaProject.Task
                resData = ProjTool.Program.resource.ReadResource(ownerId)
                If resData.Resources.Select().Length > 0 Then
                    ProjMan = resData.Resources(0).RES_NAME
                    projectMsg = projectMsg & "Project Manager:" & ProjMan & vbCrLf & vbCrLf
                End If
                ProjectItems(3) = ImageList1.Images(3)
                projectHasNote = True
            End If

            ' The plan's Tasks collection is 1-based; blank lines in the task list come back as
            ' Nothing and are skipped without a row.
            For taskIndex As Integer = 1 To objmsp.CurrProject.ActiveProject.Tasks.Count
                ts = objmsp.CurrProject.ActiveProject.Tasks(taskIndex)
                col = 0
                errorType = 0
                If IsNothing(ts) Then Continue For

                ' DateDiff counts days from the task start to the project start, so a positive
                ' result means the task starts earlier: a task starting two days before the
                ' project gives 2. The finish check below mirrors this, where a negative count
                ' means the task ends after the project finish.
                If DateDiff(DateInterval.Day, CDate(ts.Start), projStart) > 0 Then
                    projectMsg = projectMsg & "The task " & taskIndex & ") " & ts.Name & " startsdate " & CStr(ts.Start) & " is before project startsdate " & projStart & ". this can cause an error in PWA." & vbCrLf & vbCrLf
                    ProjectItems(3) = ImageList1.Images(1)
                    projectHasNote = True
                End If
                If DateDiff(DateInterval.Day, CDate(ts.Finish), projFinish) < 0 Then
                    ProjectItems(3) = ImageList1.Images(1)
                    projectHasNote = True
                    projectMsg = projectMsg & "The task " & taskIndex & ") " & ts.Name & " finishsdate " & CStr(ts.Finish) & " is after project endsdate " & projFinish & ". this can cause an error in PWA." & vbCrLf & vbCrLf
                End If
                Aworktaskprogress.Increment(1)
                progressLable.Text = "Checking task: " & ts.Name
                ' DoEvents keeps the form responsive and lets a Cancel click set cancelRun before
                ' the check just below.
                System.Windows.Forms.Application.DoEvents()
                errorText = ""
                hasError = False
                If cancelRun Then
                    ' The throw leaves the loop through the outer Catch, which shows nothing, so
                    ' the grid keeps the task rows already added.
                    Throw New ArgumentException("Canceled by user.")
                End If
                tsHours = 0
                taskHours = 0
                resHours = 0
                ' Leading columns: 0 is the task index (read back later as selectedUID), 1 the
                ' name, 2 the type, 3 the status icon, 4 the Select box starting unchecked, and 5
                ' the error text.
                ScanItems(col) = taskIndex
                col += 1
                ScanItems(col) = ts.Name
                col += 1
                ScanItems(col) = IIf(CBool(ts.Summary), "Summary", IIf(CBool(ts.Milestone), "Milestone", "Task"))
                col += 1
                statusCol = col
                ScanItems(col) = " "
                col += 1
                ScanItems(col) = 0
                col += 1
                ScanItems(col) = " "
                col += 1
                ' errorCol ends at 5, the ErrorText column that SetupGrid sets to width 0;
                ' statusCol is 3, the Picture column.
                errorCol = col - 1
                ' -1 marks PWA hours as not read. They stay -1 when no work filter is on or when
                ' the task is not found exactly once in the server task table, and the checks
                ' below test for that value.
                pwaWork = -1
                pwaOvt = -1
                taskGuidKey = ts.Guid
                taskRows = Tasks.Select("TASK_UID='" & taskGuidKey & "'")
                workStatus = 0
                ovtStatus = 0
                taskGuid = ts.Guid
                ' For each assignment, GlobalData.getTotalActual returns the PWA work for that
                ' task, resource and date range, and hands back the overtime through its first
                ' argument; the loop adds both up for the whole task.
                If chbaw.Checked Or chbawp.Checked Then
                    If taskRows.Length = 1 Then
                        assignmentTotal = 0
                        pwaWork = 0
                        pwaOvt = 0
                        For assignmentIndex As Integer = 1 To ts.Assignments.Count
                            assignment = ts.Assignments(assignmentIndex)
                            assignmentTotal = 0
                            assignmentOvt = 0
                            If Not IsNothing(assignment) Then
                                assignmentTotal += GlobalData.getTotalActual(assignmentOvt, taskGuid, CDate(assignment.Start), CDate(assignment.Finish), assignment.ResourceGuid)
                                pwaOvt += assignmentOvt
                                pwaWork += assignmentTotal
                            End If
                        Next
                    End If
                    ' When the task was not matched this writes -1, so the PWA Work column then
                    ' shows -1 instead of a total.
                    ScanItems(col) = pwaWork
                    col += 1
                Else
                    ScanItems(col) = "-"
                    col += 1
                End If

                If chbaow.Checked Or chbaowp.Checked Then
                    If taskRows.Length = 1 Then
                        ' With the work filters off the PWA values were never read, so overtime
                        ' shows 0 while pwaOvt stays -1.
                        ScanItems(col) = Math.Max(pwaOvt, 0)
                        col += 1
                    Else
                        ' #ERR marks a task that was not found exactly once in the server task
                        ' table.
                        ScanItems(col) = "#ERR"
                        col += 1
                    End If
                Else
                    ScanItems(col) = "-"
                    col += 1
                End If

                ' The totals must start at 0 for every kind, because checkTaskForActual and
                ' getTotalResourceWork add onto the task and resource values they are given
                ' instead of replacing them.
                tsWork = 0
                taskWork = 0
                resWork = 0
                If chbaw.Checked Then
                    ' tsWork receives the timescaled sum, taskWork the task's own field and
                    ' resWork the assignment fields, all converted from minutes to hours.
                    checkTaskForActual(ts, PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork, tsWork, taskWork, resWork)
                    ScanItems(col) = Math.Round(taskWork, 2)
                    col += 1
                    ScanItems(col) = Math.Round(resWork, 2)
                    col += 1
                    ScanItems(col) = Math.Round(tsWork, 2)
                    col += 1
                    ' pwaWork is passed only for the summary-task check inside ErrorCheck; the
                    ' comparison with PWA hours follows further down.
                    errWork = ErrorCheck(errorType, tsWork, taskWork, resWork, ts, "Act. Work", pwaWork)
                    If errWork.Length > 0 Then
                        hasError = True
                        errorText = errorText & errWork & vbCrLf
                    End If
                End If

                tsHours = 0
                taskHours = 0
                resHours = 0
                If chbawp.Checked Then
                    checkTaskForActual(ts, PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected, tsHours, taskHours, resHours)
                    ScanItems(col) = Math.Round(taskHours, 2)
                    col += 1
                    ScanItems(col) = Math.Round(resHours, 2)
                    col += 1
                    ScanItems(col) = Math.Round(tsHours, 2)
                    col += 1
                    errWorkProt = ErrorCheck(errorType, tsHours, taskHours, resHours, ts, "Act. Work Prot", pwaWork)
                    If errWorkProt.Length > 0 Then
                        hasError = True
                        errorText = errorText & errWorkProt & vbCrLf
                    End If
                End If

                ' Task-level actual work and actual work protected are compared exactly, without
                ' rounding. This raises errorType to 1 only when it is still 0, so a mismatch
                ' found earlier keeps icon 2.
                If chbawp.Checked And chbaw.Checked Then
                    If taskHours <> taskWork Then
                        hasError = True
                        If errorType = 0 Then errorType = 1
                        errorText &= "There is a difference between Act. Work and Act. Work Prot" & vbCrLf
                    End If
                End If

                ' Skipped while the PWA hours are not read (-1): the task is not on the server once.
                If chbaw.Checked And pwaWork > -1 Then
                    ' Normal and overtime PWA hours are added before comparing with the task's
                    ' actual work: 8 normal plus 2 overtime against a task total of 10 passes.
                    If taskWork <> pwaWork + pwaOvt And GlobalData.BConnected Then
                        hasError = True
                        If errorType = 0 Then errorType = 2
                        errorText = errorText & "There is a difference between Act. Work and PWA hours." & CStr(IIf(workStatus > 0, " Ress. Hours in PWA have been changed and an update is needed", "")) & vbCrLf
                        ' The status value picks a follow-up line: 1 for saved but not submitted,
                        ' 2 for pending approval, 3 for rejected; 0 adds none.
                        Select Case workStatus
                            Case 1
                                errorText &= "The resource has saved the data but has not sent the data for approval."
                            Case 2
                                errorText &= "PWA hours are pending and waiting to be approved. Please approve PWA Hours and then run scan again."
                            Case 3
                                errorText &= "PWA hours have been rejected by PM and need to be updated by the user."
                        End Select
                        errorText &= vbCrLf
                    End If
                End If

                tsHours = 0
                taskHours = 0
                resHours = 0
                If chbaow.Checked Then
                    checkTaskForActual(ts, PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork, tsHours, taskHours, resHours)
                    ScanItems(col) = Math.Round(taskHours, 2)
                    col += 1
                    ScanItems(col) = Math.Round(resHours, 2)
                    col += 1
                    ScanItems(col) = Math.Round(tsHours, 2)
                    col += 1
                    ' pwaOvt goes to the summary check, as pwaWork did above.
                    errOvt = ErrorCheck(errorType, tsHours, taskHours, resHours, ts, "Act. ovt. Work", pwaOvt)
                    If errOvt.Length > 0 Then
                        hasError = True
                        errorText = errorText & errOvt & vbCrLf
                    End If
                End If

                ' Keeps the plain overtime task total in taskWork before the reset, so the check
                ' after the next block can compare it with the protected overtime total; with the
                ' overtime box off this stores 0.
                taskWork = taskHours
                tsHours = 0
                taskHours = 0
                resHours = 0
                If chbaowp.Checked Then
                    checkTaskForActual(ts, PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected, tsHours, taskHours, resHours)
                    ScanItems(col) = Math.Round(taskHours, 2)
                    col += 1
                    ScanItems(col) = Math.Round(resHours, 2)
                    col += 1
                    ScanItems(col) = Math.Round(tsHours, 2)
                    col += 1
                    errOvtProt = ErrorCheck(errorType, tsHours, taskHours, resHours, ts, "Act. ovt. Work prot", pwaOvt)
                    If errOvtProt.Length > 0 Then
                        hasError = True
                        errorText = errorText & errOvtProt & vbCrLf
                    End If
                End If

                If chbaow.Checked And chbaowp.Checked Then
                    If taskWork <> taskHours Then
                        hasError = True
                        If errorType = 0 Then errorType = 1
                        errorText &= "There is a difference between Act. ovt Work and Act. ovt Work Prot" & vbCrLf
                    End If
                End If

                ' Here taskHours holds the protected overtime task total from the block above (0
                ' with that box off), and that value is compared with the PWA overtime.
                If chbaow.Checked Then
                    ' A pwaOvt still at -1 here means the PWA values were not read. The overtime
                    ' comparison is then skipped.
                    If taskHours <> pwaOvt And pwaOvt > -1 And GlobalData.BConnected Then
                        hasError = True
                        If errorType = 0 Then errorType = 2
                        errorText = errorText & "There is a difference between Act. ovt Work and PWA ovt hours." & CStr(IIf(ovtStatus > 0, " Ress. Hours in OVT PWA have been changed and an update is needed", "")) & vbCrLf
                        ' ovtStatus maps to the follow-up lines the same way workStatus does
                        ' above.
                        Select Case ovtStatus
                            Case 1
                                errorText &= "The resource has saved the OVT hours but has not sent the data for approval."
                            Case 2
                                errorText &= "OVT PWA hours are pending and waiting to be approved. Please approve PWA Hours and then run scan again."
                            Case 3
                                errorText &= " OVT PWA hours have been rejected by PM and need to be updated by the user."
                        End Select
                        errorText &= vbCrLf
                    End If
                End If

                ' errorType 0, 1 or 2 picks the status icon from ImageList1: 0 for no finding, 1
                ' for summary, milestone and field-pair findings, 2 for sum and PWA mismatches.
                ScanItems(errorCol) = errorText
                ScanItems(statusCol) = ImageList1.Images(errorType)
                ' AddItem places the values in column order, so ScanItems must follow the header
                ' SetupGrid built; the returned row supplies the index for the note.
                taskRow = C1FlexGridScan.AddItem(ScanItems)
                If hasError Then
                    ' The note text is read back from the hidden error column and attached to the
                    ' status icon cell through UserData.
                    note = New CellNote(CStr(C1FlexGridScan(taskRow.Index, errorCol)))
                    noteRange = C1FlexGridScan.GetCellRange(taskRow.Index, statusCol)
                    noteRange.UserData = note
                End If
            Next

            ' AddItem with row index 2 and column 0 inserts the project row right under the two
            ' header rows, so it shows at the top although it is built last.
            ProjectItems(5) = projectMsg
            projectRow = C1FlexGridScan.AddItem(ProjectItems, 2, 0)
            If projectHasNote Then
                projectNote = New CellNote(CStr(C1FlexGridScan(projectRow.Index, 5)))
                projectRange = C1FlexGridScan.GetCellRange(projectRow.Index, 3)
                projectRange.UserData = projectNote
            End If
        Catch ex As Exception

        End Try
        ' Reached on success, on cancel and on any error, since the Catch above swallows
        ' everything, so the cursor and the cancel flag are reset after every run.
        Me.Cursor = Cursors.Default
        cancelRun = False
    End Sub

    ''' <summary>
    ''' Collects three totals for one task and one kind of actual work. w1 comes from the
    ''' assignments' timescaled values in yearly buckets, w3 from the assignments' own fields, and
    ''' w2 from the task's field. Work fields are in minutes, so each is divided by 60 (a field of
    ''' 480 gives 8 hours), and a non-numeric field counts as 0. w2 and w3 are added to, so callers
    ''' zero them first, while w1 is replaced. An error shows a message and leaves the totals as far
    ''' as they got.
    ''' </summary>
    Private Function checkTaskForActual(ByVal ts As Microsoft.Office.Interop.MSProject.Task, ByVal type As PjAssignmentTimescaledData, ByRef w1 As Double, ByRef w2 As Double, ByRef w3 As Double) As Boolean
        Dim ret As Boolean = True
        Try
            w1 = getTotalResourceWork(ts, type, PjTimescaleUnit.pjTimescaleYears, w3)
            Select Case type
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork
                    w2 = w2 + CDbl(IIf(IsNumeric(ts.ActualWork), ts.ActualWork, 0)) / 60
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected
                    w2 = w2 + CDbl(IIf(IsNumeric(ts.ActualWorkProtected), ts.ActualWorkProtected, 0)) / 60
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork
                    w2 = w2 + CDbl(IIf(IsNumeric(ts.ActualOvertimeWork), ts.ActualOvertimeWork, 0)) / 60
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected
                    w2 = w2 + CDbl(IIf(IsNumeric(ts.ActualOvertimeWorkProtected), ts.ActualOvertimeWorkProtected, 0)) / 60
            End Select
        Catch ex As Exception
            MsgBox("checkTaskForActual:" & ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Walks the task's assignments. For each one it adds its field of the given kind to resHours
    ''' in hours and sums its timescaled values from its start to its finish in the given bucket
    ''' unit. The timescaled sum is kept in minutes and divided by 60 once at the end: two buckets
    ''' of 1200 and 720 give 32 hours. On an error the message is shown and the sum so far is still
    ''' returned.
    ''' </summary>
    Private Function getTotalResourceWork(ByVal task As Microsoft.Office.Interop.MSProject.Task, ByVal type As PjAssignmentTimescaledData, ByVal scale As PjTimescaleUnit, ByRef resHours As Double) As Double
        Dim total As Double = 0
        Dim strValue As String
        Dim tsvs As TimeScaleValues
        Dim tries As Integer
        Dim retry As Boolean
        Try
            strValue = ""
            For Each curAssignment As Microsoft.Office.Interop.MSProject.Assignment In task.Assignments
                Select Case type
                    Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork
                        resHours = resHours + CDbl(IIf(IsNumeric(curAssignment.ActualWork), curAssignment.ActualWork, 0)) / 60
                    Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected
                        resHours = resHours + CDbl(IIf(IsNumeric(curAssignment.ActualWorkProtected), curAssignment.ActualWorkProtected, 0)) / 60
                    Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork
                        resHours = resHours + CDbl(IIf(IsNumeric(curAssignment.ActualOvertimeWork), curAssignment.ActualOvertimeWork, 0)) / 60
                    Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected
                        resHours = resHours + CDbl(IIf(IsNumeric(curAssignment.ActualOvtWorkProtected), curAssignment.ActualOvtWorkProtected, 0)) / 60
                End Select

                ' The last argument, 1, asks for buckets one unit wide.
                tsvs = curAssignment.TimeScaleData(CDate(curAssignment.Start), CDate(curAssignment.Finish), type, scale, 1)
                For Each tsv As TimeScaleValue In tsvs
                    ' A failing read of a value is retried up to ten times, with a garbage
                    ' collection and a 5 ms pause between tries.
                    retry = True
                    tries = 0
                    While retry And tries < 10
                        tries += 1
                        Try
                            strValue = tsv.Value.ToString()
                            retry = False
                        Catch ex As Exception
                            GC.Collect()
                            Threading.Thread.Sleep(TimeSpan.FromMilliseconds(5))
                        End Try
                    End While
                    ' Empty and zero buckets add nothing; any other text is parsed as a number of
                    ' minutes.
                    If strValue = "0" Then strValue = ""
                    If strValue <> "" Then total += CDbl(strValue)
                Next
                GC.Collect()
                Threading.Thread.Sleep(TimeSpan.FromMilliseconds(5))
            Next
        Catch ex As Exception
            MsgBox("getTotalResourceWork:" & ex.Message)
        End Try
        Return total / 60
    End Function

    ''' <summary>
    ''' Stays False until Scan_Load finishes, so check boxes set from the saved filter during
    ''' loading do not write the setting back.
    ''' </summary>
    Dim FormisLoaded As Boolean = False
    ''' <summary>
    ''' Stores the four filter boxes as one string of 1s and 0s, in the order Actual Work, Actual
    ''' Work Protected, Actual Overwork, Actual Overwork Protected. Both work boxes on with both
    ''' overtime boxes off gives 1100, and setfilters reads the positions back in the same order.
    ''' </summary>
    Sub savefilter()
        Try
            Dim sfilter As String = ""
            If chbaw.Checked = True Then
                sfilter = "1"
            Else
                sfilter = "0"
            End If
            If chbawp.Checked = True Then
                sfilter = String.Concat(sfilter, "1")
            Else
                sfilter = String.Concat(sfilter, "0")
            End If
            If chbaow.Checked = True Then
                sfilter = String.Concat(sfilter, "1")
            Else
                sfilter = String.Concat(sfilter, "0")
            End If
            If chbaowp.Checked = True Then
                sfilter = String.Concat(sfilter, "1")
            Else
                sfilter = String.Concat(sfilter, "0")
            End If

            My.Settings.ScanFilter = sfilter
            My.Settings.Save()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each character is converted to Boolean, 1 to True and 0 to False. A setting shorter than
    ''' four characters makes the conversion fail at that box, and the Catch leaves the remaining
    ''' boxes as they were. Setting Checked fires the paired handlers, which save only once
    ''' FormisLoaded is True.
    ''' </summary>
    Sub setfilters()
        Try
            Dim sfilter As String = My.Settings.ScanFilter

            Me.chbaw.Checked = Mid(sfilter, 1, 1)
            Me.chbawp.Checked = Mid(sfilter, 2, 1)
            Me.chbaow.Checked = Mid(sfilter, 3, 1)
            Me.chbaowp.Checked = Mid(sfilter, 4, 1)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The two overtime boxes mirror each other, as do the two work boxes in the handlers below.
    ''' Setting Checked to the value it already has raises no event, so the mirroring stops after
    ''' one step. The partner's handler then saves again with both boxes equal, and that string is
    ''' the one that stays stored.
    ''' </summary>
    Private Sub chbaow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbaow.CheckedChanged
        If FormisLoaded = True Then
            savefilter()
        End If
        Me.chbaowp.Checked = Me.chbaow.Checked
    End Sub

    Private Sub chbawp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbawp.CheckedChanged
        If FormisLoaded = True Then
            savefilter()

        End If
        Me.chbaw.Checked = Me.chbawp.Checked
    End Sub

    Private Sub chbaw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbaw.CheckedChanged
        If FormisLoaded = True Then
            savefilter()

        End If
        Me.chbawp.Checked = Me.chbaw.Checked
    End Sub

    Private Sub chbaowp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbaowp.CheckedChanged
        If FormisLoaded = True Then
            savefilter()
        End If
        Me.chbaow.Checked = Me.chbaowp.Checked
    End Sub

    ''' <summary>
    ''' Fits the three group boxes to the form width minus 35 and GroupBox1 to the form height minus
    ''' 200. It then places the progress label 10 pixels below GroupBox1 and makes the progress bars
    ''' 15 pixels narrower than it.
    ''' </summary>
    Private Sub Scan_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

            GroupBox2.Width = Me.Width - 35
            GroupBox1.Width = Me.Width - 35
            GroupBox3.Width = Me.Width - 35
            Dim pt As New Point
            With Me
                pt.Y = .Height - 200
                pt.X = GroupBox1.Location.X
                GroupBox1.Height = .Height - 200
            End With


            pt.Y = GroupBox1.Location.Y + GroupBox1.Height + 10
            pt.X = GroupBox1.Location.X
            progressLable.Location = pt
            progressLable.Width = Me.GroupBox1.Width
            Aworktaskprogress.Width = Me.GroupBox1.Width - 15
            Me.ProgressBar1.Width = Me.GroupBox1.Width - 15
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Holds column 0 of the row checked in Select, which for a task row is its index in the plan's
    ''' Tasks collection; ScanDetail and FixCopyFromPwatoTimeScale use it to fetch that task again.
    ''' </summary>
    Dim selectedUID As Integer = 0

    ''' <summary>
    ''' Every edit hides the detail panel and disables the detail button; only a row left checked
    ''' enables it again and records its index, and leaving the row unchecked sets selectedUID back
    ''' to 0.
    ''' </summary>
    Private Sub C1FlexGridScan_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridScan.AfterEdit
        Try
            SplitContainer1.Panel2Collapsed = True
            btnScanDetai.Enabled = False
            selectedUID = 0
            If CBool(C1FlexGridScan.GetData(e.Row, "Select")) = True Then
                btnScanDetai.Enabled = True
                selectedUID = C1FlexGridScan.Item(e.Row, 0)

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs before the edit takes effect, so every other data row from row 2, past the two header
    ''' rows, is unchecked first, and AfterEdit then finds at most the edited row checked.
    ''' </summary>
    Private Sub C1FlexGridScan_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridScan.BeforeEdit
        Try
            Dim r As Integer
            For r = 2 To C1FlexGridScan.Rows.Count - 1
                If Not r = e.Row Then
                    C1FlexGridScan.Rows(r).Item(4) = 0 'Just one row can carry "Select"
                End If

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the detail grid for one task with three header rows, eight descriptive columns and
    ''' then one column per day. The days run in whole weeks from the week FindMonday gives for the
    ''' task start to beyond its finish. Row 0 carries the week banner, row 1 the day of the month
    ''' and row 2 the weekday name, and Saturday and Sunday columns are shaded. On any error the
    ''' grid is left as far as it got.
    ''' </summary>
    Private Sub SetupGridDeatil(ByVal task As Microsoft.Office.Interop.MSProject.Task, ByVal whicharea As Integer)
        Try
            ' Stops only when neither date parses; one valid date is enough to continue.
            If Not (IsDate(task.Start) Or IsDate(task.Finish)) Then
                MsgBox("Task startdate " & CStr(task.Start) & " or Task finishdate " & CStr(task.Finish) & " is no a date format.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Adding seven days to the finish before FindMonday puts f a week beyond the finish,
            ' so the finish's week lies inside the range.
            Dim s As Date = FindMonday(task.Start)
            Dim f As Date = DateAdd(DateInterval.Day, 7, task.Finish)
            f = FindMonday(f)

            ' weeks holds a day count despite its name: a three-week span gives 21, so the grid
            ' gets 29 columns, and the loop below runs for c1 = 0, 7 and 14, filling columns 8 to
            ' 28.
            Dim weeks As Long = DateDiff(DateInterval.Day, s, f)
            With Me.C1FlexGridDetail
                .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
                .Clear()


                .Cols.Count = 8 + weeks

                .Rows.Count = 3

                .Cols(0).AllowMerging = True
                .Cols(1).AllowMerging = True
                .Cols(2).AllowMerging = True
                .Cols(3).AllowMerging = True
                .Cols(4).AllowMerging = True
                .Cols(5).AllowMerging = True
                .Cols(6).AllowMerging = True
                .Cols(7).AllowMerging = True

                C1FlexGridScan.Rows(0).AllowMerging = True
                C1FlexGridScan.Rows(1).AllowMerging = True
                C1FlexGridScan.Rows(3).AllowMerging = True
                .Cols(2).Width = 80
                .Cols(3).Width = 80
                .Cols(4).Width = 120
                .Cols(5).Width = 80
                ' Column 6 holds the message text for cell notes and is hidden by width 0; column
                ' 7 carries the sum of a row's day cells.
                .Cols(6).Width = 0

                Me.C1FlexGridDetail.Item(0, 0) = " "
                Me.C1FlexGridDetail.Item(1, 0) = " "
                Me.C1FlexGridDetail.Item(2, 0) = " "

                Me.C1FlexGridDetail.Item(0, 1) = "Name"
                Me.C1FlexGridDetail.Item(1, 1) = "Name"
                Me.C1FlexGridDetail.Item(2, 1) = " "

                Me.C1FlexGridDetail.Item(0, 2) = "Start"
                Me.C1FlexGridDetail.Item(1, 2) = "Start"
                Me.C1FlexGridDetail.Item(2, 2) = " "

                Me.C1FlexGridDetail.Item(0, 3) = "Finish"
                Me.C1FlexGridDetail.Item(1, 3) = "Finish"
                Me.C1FlexGridDetail.Item(2, 3) = " "

                Me.C1FlexGridDetail.Item(0, 4) = "Detail"
                Me.C1FlexGridDetail.Item(1, 4) = "Detail"
                Me.C1FlexGridDetail.Item(2, 4) = " "


                Me.C1FlexGridDetail.Item(0, 5) = "Total"
                Me.C1FlexGridDetail.Item(1, 5) = "Total"
                Me.C1FlexGridDetail.Item(2, 5) = " "

                Me.C1FlexGridDetail.Item(0, 6) = "msg"
                Me.C1FlexGridDetail.Item(1, 6) = "msg"
                Me.C1FlexGridDetail.Item(2, 6) = "msg"

                Me.C1FlexGridDetail.Item(0, 7) = "Total"
                Me.C1FlexGridDetail.Item(1, 7) = "Total"
                Me.C1FlexGridDetail.Item(2, 7) = " "

                ' Day columns start at 8, after columns 0 to 7: resource id, name, start, finish,
                ' kind, field total, message and day total.
                Dim startrow As Integer = 8
                Dim cr As C1.Win.C1FlexGrid.CellRange
                ' Row 2 is coloured from column 1 to the last column as the weekday header band.
                cr = C1FlexGridDetail.GetCellRange(2, 1, 2, C1FlexGridDetail.Cols.Count - 1)
                cr.StyleNew.BackColor = Color.Maroon

                cr.StyleNew.ForeColor = Color.LightYellow

                For c1 As Integer = 0 To weeks - 2 Step 7
                    Dim daykut As Date
                    Dim numb As Integer

                    For q As Integer = 0 To 6 Step 1

                        With Me.C1FlexGridDetail

                            Dim ds As Date = DateAdd(DateInterval.Day, c1, s)
                            Dim df As Date = DateAdd(DateInterval.Day, c1 + 6, s)
                            ' The first ten characters of this header, the week's first day as
                            ' yyyy-MM-dd in any locale, must stay a parseable date, because addHourstoArray and
                            ' FixCopyFromPwatoTimeScale read them back with Substring(0, 10) and
                            ' CDate. All seven columns of a week get the same text, so merging
                            ' draws one banner, and the first matching column is always the week's
                            ' first day.
                            .Item(0, startrow + c1 + q) = String.Concat(ds.ToString("yyyy-MM-dd"), "    -    ", df.ToString("yyyy-MM-dd"))
                            daykut = DateAdd(DateInterval.Day, (c1 + q), s)
                            ' With the default first day of week, DatePart returns 1 for Sunday
                            ' and 7 for Saturday, which the shading below tests.
                            numb = DatePart(DateInterval.Weekday, daykut)

                            Me.C1FlexGridDetail.Item(2, startrow + c1 + q) = GlobalData.getDaybynumber(numb)
                            Me.C1FlexGridDetail.Item(1, startrow + c1 + q) = DatePart(DateInterval.Day, daykut)


                            C1FlexGridDetail.Cols(startrow + c1 + q).Width = 28

                            .Cols(startrow + c1 + q).TextAlign = Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
                            .Cols(startrow + c1 + q).TextAlignFixed = Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
                            If numb = 1 Or numb = 7 Then
                                .Cols(startrow + c1 + q).Style.BackColor = Color.LightGray
                            End If

                        End With


                    Next

                Next

                .AutoResize = True
            End With
            ' Attaches a CellNoteManager to the detail grid, as Scan_Load does for the scan grid,
            ' for the CellNote objects that addPWAData stores in cells' UserData.
            Dim tmsg As CellNoteManager = New CellNoteManager(Me.C1FlexGridDetail)


        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Counters of header cells that SetupGrid writes in rows 0 and 1. Afterwards both equal the
    ''' column count for the current filters, 8 plus 3 per checked box, and btnScan sizes its row
    ''' arrays from dynamic.
    ''' </summary>
    Dim dynamic As Integer = 0
    Dim dynamicNext As Integer = 0
    ''' <summary>
    ''' Rebuilds the scan grid's columns and two header rows from the filter boxes. There are eight
    ''' fixed columns (index, name, type, status icon, Select box, hidden error text, PWA work, PWA
    ''' overtime), then three read-only columns per checked kind in the order the scan fills them.
    ''' Row 0 repeats each group title over its three columns and row 1 names the task, resource and
    ''' timescale source, so merging shows one title per group. fac tracks the column being set up.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            With Me.SplitContainer1
                .Panel2Collapsed = True
            End With
            dynamic = 0
            dynamicNext = 0

            Dim fac As Integer = 0

            Dim wid As Integer
            With Me.C1FlexGridScan
                .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell

                .Clear()
                .Cols.Count = 8

                .Cols(0).AllowMerging = True
                .Cols(1).AllowMerging = True
                .Cols(2).AllowMerging = True
                .Cols(3).AllowMerging = True
                .Cols(4).AllowMerging = True
                .Cols(5).AllowMerging = True
                .Cols(6).AllowMerging = True
                C1FlexGridScan.Rows(0).AllowMerging = True
                C1FlexGridScan.Rows(1).AllowMerging = True
                .Rows.Count = 2
                wid = 55
                .Cols(fac).Width = 30
                fac += 1
                C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                .Cols(fac).Width = 150
                fac += 1
                C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                .Cols(fac).Width = 60
                fac += 1
                .Cols(fac).Width = 50
                fac += 1
                With .Cols(fac - 1)
                    .Name = "Picture"
                End With
                With .Cols("Picture")
                    .DataType = GetType(Image)
                    .ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.CenterCenter
                End With
                .Cols(fac).Width = 50
                fac += 1
                .Cols(fac - 1).Name = "Select"
                .Cols(fac - 1).AllowEditing = True
                With .Cols("Select")
                    .DataType = GetType(Boolean)
                    .ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.CenterCenter
                End With
                ' Width 0 hides the ErrorText column; its text is seen only through the note on
                ' the status cell.
                .Cols(fac).Width = 0
                fac += 1

                .Cols(fac).Width = wid
                fac += 1
                .Cols(fac).Width = wid
                fac += 1
                ' Each checked box adds its three columns before they are sized, so Cols.Count
                ' grows in step with fac.
                If chbaw.Checked Then
                    .Cols.Count += 3
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                End If
                If chbawp.Checked Then
                    .Cols.Count += 3
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                End If

                If chbaow.Checked Then
                    .Cols.Count += 3
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                End If

                If chbaowp.Checked Then
                    .Cols.Count += 3
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                    .Cols(fac).Width = wid
                    fac += 1
                    Me.C1FlexGridScan.Cols(fac - 1).AllowEditing = False
                End If


                ' dynamic and dynamicNext count through rows 0 and 1 separately but end equal,
                ' since each group writes the same number of cells to both rows.
                Me.C1FlexGridScan.Item(0, dynamic) = " "
                dynamic += 1
                Me.C1FlexGridScan.Item(1, dynamicNext) = " "
                dynamicNext += 1

                Me.C1FlexGridScan.Item(0, dynamic) = "Name"
                dynamic += 1
                Me.C1FlexGridScan.Item(0, dynamic) = "Type"
                dynamic += 1

                Me.C1FlexGridScan.Item(0, dynamic) = "Status"
                dynamic += 1
                Me.C1FlexGridScan.Item(0, dynamic) = "Check"
                dynamic += 1

                Me.C1FlexGridScan.Item(0, dynamic) = "ErrorText"
                dynamic += 1
                Me.C1FlexGridScan.Item(0, dynamic) = "PWA"
                dynamic += 1
                Me.C1FlexGridScan.Item(0, dynamic) = "PWA"
                dynamic += 1


                Me.C1FlexGridScan.Item(1, dynamicNext) = "Name"
                dynamicNext += 1

                Me.C1FlexGridScan.Item(1, dynamicNext) = "Type"
                dynamicNext += 1

                Me.C1FlexGridScan.Item(1, dynamicNext) = "Status"
                dynamicNext += 1
                Me.C1FlexGridScan.Item(1, dynamicNext) = "Check"
                dynamicNext += 1

                Me.C1FlexGridScan.Item(1, dynamicNext) = "ErrorText"
                dynamicNext += 1
                Me.C1FlexGridScan.Item(1, dynamicNext) = "Work"
                dynamicNext += 1
                Me.C1FlexGridScan.Item(1, dynamicNext) = "Work Ovt."
                dynamicNext += 1

                If chbaw.Checked Then
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Work"
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Work"
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Work"
                    dynamic += 1
                End If

                If chbawp.Checked Then
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Work Protected"
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Work Protected"
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Work Protected"
                    dynamic += 1
                End If

                If chbaow.Checked Then
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Overwork "
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Overwork "
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Overwork "
                    dynamic += 1

                End If

                If chbaowp.Checked Then
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Overwork Protected"
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Overwork Protected"
                    dynamic += 1
                    Me.C1FlexGridScan.Item(0, dynamic) = "Actual Overwork Protected"
                    dynamic += 1

                End If


                If chbaw.Checked Then
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Task"
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Resour."
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Timescale"
                    dynamicNext += 1
                End If

                If chbawp.Checked Then
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Task"
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Resour."
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Timescale"
                    dynamicNext += 1
                End If

                If chbaow.Checked Then
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Task"
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Resour."
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Timescale"
                    dynamicNext += 1
                End If

                If chbaowp.Checked Then
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Task"
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Resour."
                    dynamicNext += 1
                    Me.C1FlexGridScan.Item(1, dynamicNext) = "Timescale"
                    dynamicNext += 1
                End If

                Dim style As C1.Win.C1FlexGrid.CellStyle
                style = .Styles.Add("LeftAlign")
                style.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

                style = .Styles.Add("WordWrap")
                style.WordWrap = True
                .AutoResize = True
            End With
        Catch ex As Exception
            MsgBox("SetupGrid" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one detail row for an assignment with the hours its resource reported on Project Server
    ''' timesheets for this task, normal or overtime, placed into the day columns. The fetch window
    ''' runs from 14 days before the assignment start to 14 days after its finish, so hours logged
    ''' just outside those dates are read too. Hours falling outside the grid's weeks are listed in
    ''' the row's message and noted on its total cell. Column 7 holds the sum of all fetched hours,
    ''' inside the grid or not.
    ''' </summary>
    Private Sub addPWAData(ByVal curAssignment As Microsoft.Office.Interop.MSProject.Assignment, ByVal task As Microsoft.Office.Interop.MSProject.Task, Optional ByVal ovt As Boolean = False)
        Try
            Dim AutoScanItems(Me.C1FlexGridDetail.Cols.Count) As Object
            AutoScanItems(0) = curAssignment.ResourceUniqueID
            AutoScanItems(1) = curAssignment.ResourceName
            AutoScanItems(2) = curAssignment.Start.ToString.Substring(0, 10)
            AutoScanItems(3) = curAssignment.Finish.ToString.Substring(0, 10)
            AutoScanItems(4) = IIf(ovt, "PWA ovt.", "PWA")

            Dim rguid, tguid As String
            tguid = curAssignment.TaskGuid
            rguid = curAssignment.ResourceGuid
            Dim pguid As String = ""
            pguid = GlobalData.getProjectGuid
            Dim TimeSheetView As List(Of ProjTool.TimeSheetWebSvc.TimesheetDataSet.LinesRow())
            TimeSheetView = ProjTool.AdeptTimeSheet.ApprovedPWAData(rguid, pguid, tguid, DateAdd(DateInterval.Day, -14, CDate(curAssignment.Start)), DateAdd(DateInterval.Day, 14, CDate(curAssignment.Finish)))
            Dim totalhours As Double = 0

            Dim ErrorMsg As String = ""
            For Each linesrowarr As ProjTool.TimeSheetWebSvc.TimesheetDataSet.LinesRow() In TimeSheetView
                ' A Nothing entry ends the method before the row is added, so the grid then gets
                ' no PWA row for this assignment.
                If IsNothing(linesrowarr) Then Exit Sub
                For Each lineRow As ProjTool.TimeSheetWebSvc.TimesheetDataSet.LinesRow In linesrowarr
                    For Each actualrows As ProjTool.TimeSheetWebSvc.TimesheetDataSet.ActualsRow In lineRow.GetActualsRows
                        Dim shours As Double = 0
                        If ovt Then
                            ' Dividing by 60000 turns the stored value into hours; 480000 becomes
                            ' 8.
                            shours = CDec(actualrows.TS_ACT_OVT_VALUE) / 60000
                        Else
                            shours = CDec(actualrows.TS_ACT_VALUE) / 60000
                        End If


                        totalhours += shours
                        ' addHourstoArray returns 0 when the date falls in no week of the grid,
                        ' and any positive hours are then reported. A later actual on the same day
                        ' replaces the cell value, while totalhours counts both.
                        If addHourstoArray(actualrows.TS_ACT_START_DATE, shours, AutoScanItems) = 0 Then
                            If shours > 0 Then
                                ' The heading line is added only once, because after the first
                                ' out-of-range entry the message already starts with it.
                                If Not ErrorMsg.StartsWith("Hours in") Then
                                    ErrorMsg = String.Concat(ErrorMsg, "Hours in pwa are out of assigments rang. " & vbCrLf)
                                End If
                                ErrorMsg = ErrorMsg & "Date:" & actualrows.TS_ACT_START_DATE & " Hours: " & Math.Round(shours, 2) & vbCrLf
                            End If
                        End If
                    Next
                Next
            Next
            AutoScanItems(6) = ErrorMsg
            AutoScanItems(7) = Math.Round(totalhours, 2)
            Dim cr As C1.Win.C1FlexGrid.Row

            cr = Me.C1FlexGridDetail.AddItem(AutoScanItems)

            ' The note goes on the visible total cell, column 7, and its text is read back from
            ' the hidden message column 6.
            If ErrorMsg.Length > 0 Then
                Dim newnote As CellNote = New CellNote(CStr(Me.C1FlexGridDetail(cr.Index, 6)))
                Dim ce As C1.Win.C1FlexGrid.CellRange = Me.C1FlexGridDetail.GetCellRange(cr.Index, 7)
                ce.UserData = newnote
            End If

        Catch ex As Exception
            MsgBox("addPWAData" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the detail grid for the task picked in the scan grid. First come one row per checked
    ''' kind with the task's own field value, then, for each assignment, one row per checked kind
    ''' with its daily timescaled values. A PWA row follows the work kinds and a PWA overtime row
    ''' follows the overtime kinds. cleanup then colours the task rows and the assignment rows. An
    ''' error or a cancel shows its message and leaves the grid as far as it got.
    ''' </summary>
    Private Sub ScanDetail()
        SplitContainer1.Panel2Collapsed = False ' Mono collapses both panels otherwise
        SplitContainer1.Panel1Collapsed = True
        ProgressBar1.Visible = True
        Try
            ' selectedUID is the 1-based task index that the main scan wrote into column 0.
            Dim task As Microsoft.Office.Interop.MSProject.Task = objmsp.CurrProject.ActiveProject.Tasks(selectedUID)
            SetupGridDeatil(task, 0)

            Me.Cursor = Cursors.WaitCursor
            ' Same reset of the bar as in the main scan, here counting assignments.
            Me.ProgressBar1.Maximum = 0
            Me.ProgressBar1.Maximum = task.Assignments.Count
            Me.ProgressBar1.Minimum = 0
            Dim pos As Integer = 0

            Dim AutoScanItems(Me.C1FlexGridDetail.Cols.Count) As Object

            AutoScanItems(0) = " "
            AutoScanItems(1) = task.Name
            AutoScanItems(2) = task.Start.ToString.Substring(0, 10)
            AutoScanItems(3) = task.Finish.ToString.Substring(0, 10)
            ' The same array is filled four times and added only for the checked kinds; column 4
            ' labels the kind and column 5 holds the task field converted from minutes to hours.
            AutoScanItems(5) = CDbl(task.ActualWork) / 60

            If chbaw.Checked Then
                AutoScanItems(4) = "Act. Work"
                Me.C1FlexGridDetail.AddItem(AutoScanItems)
            End If


            AutoScanItems(1) = task.Name
            AutoScanItems(2) = task.Start.ToString.Substring(0, 10)
            AutoScanItems(3) = task.Finish.ToString.Substring(0, 10)
            AutoScanItems(5) = CDbl(task.ActualWorkProtected) / 60
            If chbawp.Checked Then
                AutoScanItems(4) = "Act. Work prot"
                Me.C1FlexGridDetail.AddItem(AutoScanItems)

            End If

            AutoScanItems(1) = task.Name
            AutoScanItems(2) = task.Start.ToString.Substring(0, 10)
            AutoScanItems(3) = task.Finish.ToString.Substring(0, 10)
            AutoScanItems(5) = CDbl(task.ActualOvertimeWork) / 60
            If chbaow.Checked Then
                AutoScanItems(4) = "Act. Ovt. Work"
                Me.C1FlexGridDetail.AddItem(AutoScanItems)

            End If

            AutoScanItems(1) = task.Name
            AutoScanItems(2) = task.Start.ToString.Substring(0, 10)
            AutoScanItems(3) = task.Finish.ToString.Substring(0, 10)
            AutoScanItems(5) = CDbl(task.ActualOvertimeWorkProtected) / 60

            If chbaowp.Checked Then
                AutoScanItems(4) = "Act. Ovt. Work prot"
                Me.C1FlexGridDetail.AddItem(AutoScanItems)

            End If

            ' Per assignment the row order is fixed: work, work protected, PWA, overtime, overtime
            ' protected, PWA overtime.
            For Each ra As Microsoft.Office.Interop.MSProject.Assignment In task.Assignments

                pos = pos + 1
                Me.ProgressBar1.Increment(pos)
                System.Windows.Forms.Application.DoEvents()

                If chbaw.Checked Then
                    getTotalResourceWorkDetail(pos, ra, PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork, PjTimescaleUnit.pjTimescaleDays, task)
                End If
                ' Cancel is checked once per assignment, after its first row.
                If cancelRun Then
                    Throw New ArgumentException("Canceled by user.")
                End If


                If chbawp.Checked Then
                    AutoScanItems(5) = getTotalResourceWorkDetail(pos, ra, PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected, PjTimescaleUnit.pjTimescaleDays, task)
                End If

                If chbaw.Checked Or chbawp.Checked Then
                    addPWAData(ra, objmsp.CurrProject.ActiveProject.Tasks(selectedUID), False)
                End If

                If chbaow.Checked Then

                    AutoScanItems(5) = getTotalResourceWorkDetail(pos, ra, PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork, PjTimescaleUnit.pjTimescaleDays, task)
                End If
                If chbaowp.Checked Then
                    AutoScanItems(5) = getTotalResourceWorkDetail(pos, ra, PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected, PjTimescaleUnit.pjTimescaleDays, task)

                End If

                If chbaowp.Checked Or chbaow.Checked Then
                    addPWAData(ra, objmsp.CurrProject.ActiveProject.Tasks(selectedUID), True)
                End If

            Next

            ' cleanup finds the task rows by matching column 1 against the task name.
            cleanup(task.Name)
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cancelRun = False
    End Sub

    ''' <summary>
    ''' Colours the detail grid. Rows whose name column equals the task name get light salmon in
    ''' columns 1 to 5, and every row after the last of them gets yellow in the same columns. With
    ''' headers in rows 0 to 2 and task rows 3 and 4, rowadjustment ends at 4 and yellow runs from
    ''' row 5 to the last row. Merging is allowed on the first six columns and on every row.
    ''' </summary>
    Private Sub cleanup(ByVal name As String)
        Try
            Dim rowadjustment As Integer = 0
            With C1FlexGridDetail
                Dim cr As C1.Win.C1FlexGrid.CellRange


                .Cols(0).AllowMerging = True
                .Cols(1).AllowMerging = True
                .Cols(2).AllowMerging = True
                .Cols(3).AllowMerging = True
                .Cols(4).AllowMerging = True
                .Cols(5).AllowMerging = True
                For r As Integer = 0 To .Rows.Count - 1
                    For c As Integer = 6 To .Cols.Count - 1
                        If CStr(.Item(r, 1)).Equals(name) Then
                            cr = Me.C1FlexGridDetail.GetCellRange(r, 1, r, 5)
                            cr.StyleNew.BackColor = Color.LightSalmon
                            rowadjustment = r
                        End If
                    Next
                    .Rows(r).AllowMerging = True
                Next
                cr = .GetCellRange(rowadjustment + 1, 1, .Rows.Count - 1, 5)

                cr.StyleNew.BackColor = Color.Yellow
                .Redraw = True
            End With
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Puts the hours for one date into the day column of a detail row and returns what that cell
    ''' then holds. It finds the week column whose header starts with the FindMonday date of
    ''' workDate, then offsets by the days between them: a Thursday whose week header sits in column
    ''' 15 lands in column 18. Hours of 0 or less leave the cell alone, and an empty cell returns 0.
    ''' A date in no week of the grid also returns 0.
    ''' </summary>
    Private Function addHourstoArray(ByVal workDate As Date, ByVal hours As Double, ByRef arr As Object()) As Double
        Try
            Dim sDate As Date = FindMonday(workDate)
            For q As Integer = 8 To Me.C1FlexGridDetail.Cols.Count - 1
                Dim tmpDate As String = C1FlexGridDetail.Item(0, q)
                tmpDate = tmpDate.Substring(0, 10)
                Dim tmpDate2 As Date = CDate(tmpDate)

                ' Dates are compared by year, month and day, so any time part of either value is
                ' ignored.
                If (tmpDate2.Year = sDate.Year) And (tmpDate2.Month = sDate.Month) And (tmpDate2.Day = sDate.Day) Then
                    Dim dayCounter As Integer = CInt(DateDiff(DateInterval.Day, sDate, workDate))
                    If hours > 0 Then
                        arr(q + dayCounter) = Math.Round(hours, 2)
                    End If

                    Return arr(q + dayCounter)
                End If
            Next

        Catch ex As Exception
            MsgBox("addHourstoArray" & ex.Message)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Adds one detail row for an assignment and one kind of actual work. Column 0 gets the
    ''' resource's unique id, column 4 the kind, column 5 the assignment's field in hours, the day
    ''' cells the daily timescaled values, and column 7 their rounded sum. Returns that sum in
    ''' hours, built from the values addHourstoArray reports for each day.
    ''' </summary>
    Private Function getTotalResourceWorkDetail(ByVal idx As Integer, ByVal curAssignment As Microsoft.Office.Interop.MSProject.Assignment, ByVal type As PjAssignmentTimescaledData, ByVal scale As PjTimescaleUnit, ByVal curtask As Microsoft.Office.Interop.MSProject.Task) As Double
        Dim ret As Double = 0
        Try

            System.Windows.Forms.Application.DoEvents()

            Dim AutoScanItems(Me.C1FlexGridDetail.Cols.Count) As Object
            AutoScanItems(0) = curAssignment.ResourceUniqueID
            AutoScanItems(1) = curAssignment.ResourceName
            AutoScanItems(2) = curAssignment.Start.ToString.Substring(0, 10)
            AutoScanItems(3) = curAssignment.Finish.ToString.Substring(0, 10)
            Dim mFields As String = ""
            Select Case type
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork
                    AutoScanItems(5) = Math.Round(CDbl(IIf(IsNumeric(curAssignment.ActualWork), curAssignment.ActualWork, 0)) / 60, 2)
                    AutoScanItems(4) = "Act. Work"
                    mFields = " isnull(AssignmentTimeActualWork,0) as AssignmentTimeActualWork "
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected
                    AutoScanItems(5) = Math.Round(CDbl(IIf(IsNumeric(curAssignment.ActualWorkProtected), curAssignment.ActualWorkProtected, 0)) / 60, 2)
                    AutoScanItems(4) = "Act. Work prot"
                    mFields = " isnull(AssignmentTimeActualWorkProtected,0) as AssignmentTimeActualWorkProtected "
                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork
                    AutoScanItems(5) = Math.Round(CDbl(IIf(IsNumeric(curAssignment.ActualOvertimeWork), curAssignment.ActualOvertimeWork, 0)) / 60, 2)
                    AutoScanItems(4) = "Act. Ovt. Work"
                    mFields = "isnull(AssignmentTimeActualovertimeWork,0) as AssignmentTimeActualovertimeWork "

                Case PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected
                    AutoScanItems(4) = "Act. Ovt. Work prot"
                    AutoScanItems(5) = Math.Round(CDbl(IIf(IsNumeric(curAssignment.ActualOvtWorkProtected), curAssignment.ActualOvtWorkProtected, 0)) / 60, 2)
                    mFields = "isnull(AssignmentTimeActualovertimeWorkProtected , 0) as AssignmentTimeActualovertimeWorkProtected "

            End Select

            Dim boo As Boolean = True

            Dim copyMax As Integer = 50
            Aworktaskprogress.Minimum = 0

            Dim wvalues As TimeScaleValues = curAssignment.TimeScaleData(CDate(curAssignment.Start), CDate(curAssignment.Finish), type, scale, 1)

            Aworktaskprogress.Maximum = wvalues.Count - 1
            Dim exCount As Integer = 0
            ' TimeScaleValues is 1-based. A failing read is retried up to six times, with a pause
            ' that starts at 50 ms and grows by 100 ms after every failure. copyMax is not reset
            ' between days, so later retries within the same assignment wait longer.
            For m As Integer = 1 To wvalues.Count
                Dim w As TimeScaleValue = wvalues(m)
                boo = True
                exCount = 0
                If Not IsNothing(w) Then
                    While boo And exCount < 6
                        exCount += 1
                        Try
                            System.Windows.Forms.Application.DoEvents()


                            Dim curDate As Date = CDate(w.StartDate)

                            progressLable.Text = curAssignment.ResourceName & " " & curDate

                            ' Non-numeric values, such as days without work, are skipped; numeric
                            ' values are minutes and are turned into hours.
                            If IsNumeric(CStr(w.Value)) Then
                                ret += addHourstoArray(curDate, CDbl(w.Value) / 60, AutoScanItems)
                            End If

                            GC.Collect()
                            boo = False

                        Catch ex As Exception
                            GC.Collect()
                            Threading.Thread.Sleep(TimeSpan.FromMilliseconds(copyMax))
                            copyMax = copyMax + 100
                        End Try
                    End While
                End If

            Next

            Aworktaskprogress.Minimum = Aworktaskprogress.Maximum
            AutoScanItems(7) = Math.Round(ret, 2)
            Me.C1FlexGridDetail.AddItem(AutoScanItems)
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            MsgBox("getTotalResourceWork:" & ex.Message)
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Writes one day's hours into an assignment's timescaled actuals of the given kind. It asks
    ''' for daily buckets from wDate to the next day and writes only into the bucket that starts on
    ''' wDate's day, converting hours to minutes: 7.5 becomes 450. A failing write is retried up to
    ''' six times, with pauses growing from 100 ms in steps of 100 ms. Returns False only when an
    ''' exception reaches the outer Catch, after showing a message.
    ''' </summary>
    Private Function CopyToTimeScaleData(ByVal curAssignment As Microsoft.Office.Interop.MSProject.Assignment, ByVal wDate As Date, ByVal value As Double, ByVal type As PjAssignmentTimescaledData) As Boolean
        Try

            Dim ws As TimeScaleValues = curAssignment.TimeScaleData(wDate, DateAdd(DateInterval.Day, 1, wDate), type, PjTimescaleUnit.pjTimescaleDays, 1)
            Dim q As Double = 0
            Dim boo As Boolean = True
            Dim copyMax As Integer = 100

            For i As Integer = 1 To ws.Count
                Dim w As TimeScaleValue = ws(i)
                q = 0
                boo = True

                If Not IsNothing(w) Then
                    ' Zero days between the bucket start and wDate picks the bucket of that
                    ' calendar day, whatever its time part.
                    If (DateDiff(DateInterval.Day, CDate(w.StartDate), wDate) = 0) Then
                        While boo And q < 6
                            q += 1
                            Try

                                System.Windows.Forms.Application.DoEvents()


                                w.Value = value * 60
                                GC.Collect()
                                boo = False

                            Catch ex As Exception
                                GC.Collect()

                                Threading.Thread.Sleep(TimeSpan.FromMilliseconds(copyMax))
                                copyMax = copyMax + 100
                            End Try
                        End While
                    End If
                End If

            Next

        Catch ex As Exception
            MsgBox("Cant  copy to Actual:" & ex.Message)
            Return False
        End Try


        Return True

    End Function

    ''' <summary>
    ''' Copies the day cells of every detail row labelled with type (PWA or PWA ovt.) into the
    ''' matching assignment of the selected task. The row's column 0 resource unique id finds the
    ''' assignment, and each week's first date is read back from header row 0. PWA rows go to actual
    ''' work and PWA ovt. rows to actual overtime, or to the protected fields when prot is True.
    ''' Returns True once every row is done; an error or a failed copy ends it with the default
    ''' False.
    ''' </summary>
    Private Function FixCopyFromPwatoTimeScale(ByVal type As String, Optional ByVal prot As Boolean = False) As Boolean

        Try


            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Maximum = 0
            Me.ProgressBar1.Maximum = Me.C1FlexGridDetail.Rows.Count - 1
            ' Starting at row 2 skips the first two header rows; the third header row has a blank
            ' kind column and never matches.
            For r As Integer = 2 To Me.C1FlexGridDetail.Rows.Count - 1

                Me.ProgressBar1.Increment(r)
                If CStr(Me.C1FlexGridDetail.Rows(r).Item(4)).Equals(type) Then

                    Dim relateduid As Integer = Me.C1FlexGridDetail.Rows(r).Item(0)
                    Dim relateda As Microsoft.Office.Interop.MSProject.Assignment = Nothing
                    Dim tx As Microsoft.Office.Interop.MSProject.Task = objmsp.CurrProject.ActiveProject.Tasks(selectedUID)
                    For Each relateda In tx.Assignments
                        If CInt(relateda.ResourceUniqueID) = relateduid Then

                            Exit For

                        End If
                    Next

                    If IsNothing(relateda) Then Exit Function

                    Me.Aworktaskprogress.Minimum = 0
                    Dim ftime As Double
                    Me.Aworktaskprogress.Maximum = 0

                    Me.Aworktaskprogress.Maximum = Me.C1FlexGridDetail.Cols.Count

                    ' Week columns begin every seven columns from 8, matching the layout
                    ' SetupGridDeatil builds, and the seven days are read from each week's first
                    ' column onward.
                    For c11 As Integer = 8 To Me.C1FlexGridDetail.Cols.Count - 1 Step 7

                        ftime = 0
                        Dim tmpDate As String = Me.C1FlexGridDetail.Rows(0).Item(c11)
                        tmpDate = tmpDate.Substring(0, 10)
                        Dim wDate As Date
                        For q As Integer = 0 To 6 Step 1
                            wDate = DateAdd(DateInterval.Day, q, CDate(tmpDate))
                            Aworktaskprogress.Increment(c11 + q)
                            Dim tmstr As String = Me.C1FlexGridDetail.Rows(r).Item(q + c11)
                            ' An empty or Nothing cell becomes 0 and is still written, so every
                            ' day of every shown week gets a value, and days without PWA hours end
                            ' with zero actual work of that kind.
                            If IsNothing(tmstr) Then
                                tmstr = "0"
                            End If
                            tmstr = IIf(tmstr.Length = 0, "0", tmstr)

                            progressLable.Text = "Coping " & relateda.ResourceName & " " & type & " hours at " & CStr(relateda.Start) & " to ACT. " & CStr(IIf(prot, " protected", ""))
                            System.Windows.Forms.Application.DoEvents()

                            Dim cpyres As Boolean = True

                            Select Case type

                                Case "PWA"

                                    ftime += CDbl(tmstr)

                                    If Not prot Then
                                        cpyres = CopyToTimeScaleData(relateda, wDate, tmstr, PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork)
                                    Else
                                        cpyres = CopyToTimeScaleData(relateda, wDate, tmstr, PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected)
                                    End If

                                Case "PWA ovt."

                                    If Not prot Then
                                        cpyres = CopyToTimeScaleData(relateda, wDate, tmstr, PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork)
                                    Else
                                        cpyres = CopyToTimeScaleData(relateda, wDate, tmstr, PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected)
                                    End If

                            End Select

                            If Not cpyres Then
                                Exit Function
                            End If

                        Next

                    Next


                End If
            Next
            Return True
        Catch ex As Exception
            MsgBox("FixCopyFromPwatoTimeScale:" & ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Wraps the detail scan: it shows the panel-switch pictures, disables both scan buttons while
    ''' the scan runs, and afterwards shows the copy button only when connected to Project Server.
    ''' </summary>
    Private Sub RunScanDetail()
        Me.Cursor = Cursors.WaitCursor
        PictureBox1.Visible = True
        PictureBox2.Visible = True
        btnScanDetai.Enabled = False
        btnScan.Enabled = False
        ScanDetail()
        btnScanDetai.Enabled = True
        btnScan.Enabled = True

        btnCopyToact.Visible = GlobalData.BConnected
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnScanDetai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanDetai.Click
        RunScanDetail()
    End Sub

    ''' <summary>
    ''' Switches back to the scan grid.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        SplitContainer1.Panel1Collapsed = False
        SplitContainer1.Panel2Collapsed = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        SplitContainer1.Panel1Collapsed = True
    End Sub

    ''' <summary>
    ''' Set by the Cancel button and polled after DoEvents in the main and detail scans. Each scan
    ''' clears it when it ends, so a click between runs cancels the next scan at its first check.
    ''' </summary>
    Dim cancelRun As Boolean = False
    Private Sub Cancel_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        cancelRun = True
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' After confirmation, copies the PWA rows of the detail grid into actual work and the PWA ovt.
    ''' rows into actual overtime, in the unprotected fields. It then offers to save the plan and
    ''' reruns the detail scan so the grid shows the written values. The buttons stay disabled while
    ''' it runs.
    ''' </summary>
    Private Sub btnCopyToact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyToact.Click
        Dim result As MsgBoxResult
        result = MsgBox(Chr(34) & "Before using this function Try to Update progress first." & Chr(34) & " " & vbCrLf & " Attempting to copy all the PWA/PWA OVT. Work data will be copied to actual Work and actual OVT Work., are you sure you want to continiue.", MsgBoxStyle.YesNo, "Coping Pwa resource hours to ACT./ACT. OVT. Work")

        If result = MsgBoxResult.Yes Then
            Me.btnCopyToact.Enabled = False
            Me.btnScanDetai.Enabled = False
            Me.btnScan.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' A copy that fails has told its error; then nothing is said to be copied or saved.
            Dim copied As Boolean = True
            If chbaw.Checked Then

                copied = FixCopyFromPwatoTimeScale("PWA", False)
            End If
            If chbaow.Checked Then

                ' And evaluates both sides, so the overtime copy runs even when the work copy
                ' failed, and copied ends True only if every copy that ran succeeded.
                copied = FixCopyFromPwatoTimeScale("PWA ovt.", False) And copied
            End If

            Me.Cursor = Cursors.Default

            Dim answer As MsgBoxResult = MsgBoxResult.No
            If copied Then answer = MsgBox("All hours have been copied from PWA to Project. Do you want to save your changes ? ", MsgBoxStyle.YesNo)
            If answer = MsgBoxResult.Yes Then
                If objmsp.CurrProject.FileSave() Then
                    MsgBox("Saved..")
                Else
                    MsgBox("Project could not be Saved.. please Save it manually.")
                End If

            End If

            ' The detail scan reruns whether the copy succeeded or not and whether the plan was
            ' saved or not.
            RunScanDetail()
            Me.btnScanDetai.Enabled = True
            Me.btnCopyToact.Enabled = True
            Me.btnScan.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Prints whichever grid is showing, each with a preview dialog: the scan grid while the detail
    ''' panel is collapsed, otherwise the detail grid.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If SplitContainer1.Panel2Collapsed Then

            Me.C1FlexGridScan.PrintGrid("", C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog)

        Else

            Me.C1FlexGridDetail.PrintGrid("", C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog)

        End If

    End Sub

    ''' <summary>
    ''' Server PWA work rows that getTotalForTask filters by task_UID and WWORK_TYPE.
    ''' </summary>
    Dim ApprovedPWAData As DataTable

    ''' <summary>
    ''' Filled by LoadDataFromPwa. The main scan takes Tasks from it at the start of each run and
    ''' replaces ProjMan with the owner's resource name when one is found.
    ''' </summary>
    Dim PwaProject As ProjTool.ProjectWebSvc.ProjectDataSet = Nothing
    Dim Tasks As ProjTool.ProjectWebSvc.ProjectDataSet.TaskDataTable = Nothing
    Dim DatabaseProjectUniqueID As Integer = Nothing
    Dim ProjMan As String = "TBD"

    ''' <summary>
    ''' Reads the active project, with its tasks, from Project Server into PwaProject, which
    ''' btnScan takes the owner and the task table from.
    ''' </summary>
    Private Sub LoadDataFromPwa()
        Try
            ' Reads the working store copy for the GUID of the open project; on failure the
            ' message is shown and PwaProject keeps its earlier value, Nothing on the first load.
            PwaProject = ProjTool.Program.projectSvc.ReadProject(New Guid(GlobalData.getProjectGuid), ProjTool.ProjectWebSvc.DataStoreEnum.WorkingStore)
        Catch ex As Exception
            MsgBox("LoadDataFromPwa:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Closes the form when Project is offline or no project is open, then keeps showing the
    ''' connection dialog until connected or cancelled. It then loads the server project and
    ''' restores the filters before building the grid, so the columns match them. It titles the form
    ''' with the connection state and sets FormisLoaded last, so loading never saves the filters.
    ''' </summary>
    Private Sub Scan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            If Not Projectisonline Then
                MsgBox("You are working offline, please go to File menu and change to online, in order use this feature.", MsgBoxStyle.Information, "You are currently working offline.")
                Me.Close()
                Exit Sub
            End If
            If Not IsNothing(objmsp) AndAlso IsNothing(objmsp.CurrProject.ActiveProject) Then
                MsgBox("Please select a project.")
                Me.Close()
                Exit Sub
            End If

            ' readLoad(True) is shown again for as long as BConnected stays False; a Cancel result
            ' closes the form.
            While Not BConnected
                If readLoad(True) = Windows.Forms.DialogResult.Cancel Then
                    Me.Close()
                    Exit Sub
                End If
            End While
            If Not BConnected Then Exit Sub

            Me.LoadDataFromPwa()
            setfilters()
            SetupGrid()
            Me.Text = "Fabrikam Tool 2007, V. " & versionNumber & "  A product by fabrikam.example, author: Jane Doe - " & CStr(IIf(GlobalData.BConnected, "Connected to Project Server", "NOT Connected to Project Server (Not fully functioned.)"))
            GroupBox1.Text = "Scan Project: " & objmsp.CurrProject.ActiveProject.Name
            ' Gives the scan grid a CellNoteManager for the CellNote objects the scan stores in
            ' cells' UserData.
            Dim x As CellNoteManager = New CellNoteManager(Me.C1FlexGridScan)
            FormisLoaded = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
