' A dialog that lists the projects on the server in a grid and lets the user open one, check
' projects in or out, rename, delete or publish them, and create, delete or inspect their
' workspaces. loadProject fills the grid from a cached project list in GlobalData, looks up each
' project's owner and workspace URL, and applies the owner, checked-out and search filters. Every
' action that changes the server ends by calling loadProject(True), which fetches the list again.
' Bulk actions act on rows whose CheckBox cell is ticked, but opening uses the grid's selected
' rows. The form closes with DialogResult.Yes and OpenProjectName set when a project is chosen, or
' with No from Button6.
Imports ProjTool
Imports ProjTool.WssInteropWebSvc
Imports System.Web.Services
Imports System.Collections.Generic
Imports MsProjectTool2007Addin.OpenSmart

Public Class OpenSmart

    ''' <summary>
    ''' Column indices of dgProjList. Every cell read and write in this form goes through these
    ''' values, so they must match the grid's column order.
    ''' </summary>
    Enum GridCells
        PROJ_UID = 0
        PROJ_NAME = 1
        PROJECT_WORKSPACE_URL = 2
        PROJ_TYPE = 3
        PROJ_CHECKOUTBY_NAME = 4
        CheckBox = 5
    End Enum
    Dim dataView As Data.DataView
    Private PMDATA As DataTable
    Private PM As DataTable = Nothing
    ''' <summary>
    ''' False during the first loadProject call from OpenSmart_Load; while it is False the owner
    ''' list is built and no filters are applied.
    ''' </summary>
    Private iLoaded As Boolean = False
    ''' <summary>
    ''' Set by openProject to the selected project's name just before the form closes with
    ''' DialogResult.Yes.
    ''' </summary>
    Public OpenProjectName As String = ""

    Public Sub New()
        InitializeComponent()
        ' Button7 has no Handles clause, so this line is the only thing that connects its click to
        ' the rename code.
        AddHandler Button7.Click, AddressOf Button7_Click
    End Sub

    ''' <summary>
    ''' Tries to check out each ticked row and records the names of the ones that fail. Then it
    ''' reloads the grid so the checkout column and the gray styling are up to date.
    ''' </summary>
    Private Sub checkOutProject()
        Dim ok As Boolean = True

        Dim checkoutFailed As Boolean = False
        Dim sError As String = ""
        If MsgBox(" Do you wish to checkout the selected projects. " & vbCrLf & sError, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
        Else
            Dim cBox As Boolean
            For i As Integer = 0 To dgProjList.RowCount - 1
                cBox = CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value)
                If cBox = True Then
                    Try
                        ' ok is cleared as soon as any ticked row is found, so the "select at
                        ' least 1" warning appears only when nothing was ticked.
                        ok = False
                        Dim pUID As New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString)
                        Dim checkInGUID As Guid = Guid.NewGuid
                        ' The ProjectTrusted setting decides whose name goes into the checkout
                        ' comment: the current user when it is set, and the configured
                        ' ProjectUserName when it is not.
                        If My.Settings.ProjectTrusted Then
                            project.CheckOutProject(pUID, checkInGUID, "Checked out by:" & My.User.Name)
                            ' The success message appears once for each project that is checked
                            ' out, inside the loop, and not once at the end.
                            MsgBox("Selected project(s) successfully checked out by: " & Security.Principal.WindowsIdentity.GetCurrent.Name)
                        Else
                            project.CheckOutProject(pUID, checkInGUID, "Checked out by:" & My.Settings.ProjectUserName)
                            MsgBox("Selected project(s) successfully checked out by: " & My.Settings.ProjectUserName)
                        End If

                    Catch ex As System.Web.Services.Protocols.SoapException
                        checkoutFailed = True
                        sError = sError & dgProjList.Rows(i).Cells(GridCells.PROJ_NAME).Value.ToString & vbCrLf
                    End Try
                End If
            Next
            If checkoutFailed = True Then
                MsgBox("The following projects could not be checkedout " & vbCrLf & sError, MsgBoxStyle.Critical)
            End If
            If ok = True Then
                MsgBox("Please select at least 1 project", MsgBoxStyle.Exclamation)
            End If
            loadProject(True)
        End If
    End Sub
    ''' <summary>
    ''' Queues a check-in for each ticked row and then shows one summary. The failure list takes
    ''' priority, then the nothing-ticked warning, then success.
    ''' </summary>
    Private Sub checkinProject()
        Dim ok As Boolean = True
        Dim checkinFailed As Boolean = False
        Dim sError As String = ""
        If MsgBox(" Do you wish to checkin the selected projects. ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
        Else
            For i As Integer = 0 To dgProjList.RowCount - 1
                If CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value) = True Then
                    ok = False
                    Try
                        ' A new GUID is made for each call's first and fourth arguments, so every
                        ' queued check-in gets its own identifiers.
                        Program.projectSvc.QueueCheckInProject(Guid.NewGuid, New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString), True, Guid.NewGuid, "Checked in by:" & My.Settings.ProjectUserName)
                    Catch ex As System.Web.Services.Protocols.SoapException
                        checkinFailed = True
                        sError = sError & dgProjList.Rows(i).Cells(GridCells.PROJ_NAME).Value.ToString & vbCrLf
                    End Try
                End If
            Next
            If checkinFailed = True Then
                MsgBox("The following projects could not be checkedin " & vbCrLf & sError, MsgBoxStyle.Critical)
            ElseIf ok = True Then
                MsgBox("Please select at least 1 project", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Selected project(s) successfully checked in.")
            End If
            loadProject(True)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds dgProjList. When load is True the project list is always fetched again; when it is
    ''' False the cached GlobalData.allprojects is reused if it has rows.
    ''' </summary>
    Private Sub loadProject(ByVal load As Boolean)
        Try
            ' Keeps asking for a connection until GlobalData.BConnected is set. Cancel closes the
            ' form and returns before any grid work.
            Do While Not GlobalData.BConnected
                If general.readLoad(True) = DialogResult.Cancel Then
                    Me.Close()
                    Exit Sub
                End If
            Loop
            ' Shows the project list panel and hides the detail panel.
            SplitContainer1.Panel2Collapsed = True
            SplitContainer1.Panel1Collapsed = False
            If GlobalData.BConnected Then
                Me.Cursor = Cursors.WaitCursor
                StatusStrip1.Items(0).Text = "Loading projects"
                dgProjList.Rows.Clear()
                ' A new fetch happens when there is no cache yet or a reload was asked for. With
                ' load False and a non-empty cache, the server is not contacted.
                If IsNothing(GlobalData.allprojects) Or (load = True) Then
                    GlobalData.allprojects = project.AdeptReadProjectsList("")
                Else
                    ' A cache that exists but holds no rows is fetched again.
                    If GlobalData.allprojects.Project.Select.Length = 0 Then
                        GlobalData.allprojects = project.AdeptReadProjectsList("")
                    End If
                End If

                dataView = New DataView(GlobalData.allprojects.Project)
                dataView.Sort = "PROJ_NAME"
                dataView.RowFilter = "PROJ_UID <> '00000000-0000-0000-0000-000000000000'"
                Dim projects As ProjectWebSvc.ProjectDataSet.ProjectDataTable = dataView.Table

                ' Every row of the cached table is visited. Rows whose UID is the all-zero GUID
                ' string are passed over at the next check.
                For Each projectRow As ProjectWebSvc.ProjectDataSet.ProjectRow In projects.Select
                    ' Check workspace presence
                    If projectRow.PROJ_UID.ToString.Equals("00000000-0000-0000-0000-000000000000") Then
                    Else
                        Dim row(6) As String
                        row(0) = ""
                        row(1) = ""
                        row(2) = ""
                        row(3) = ""
                        row(4) = ""
                        row(5) = ""
                        row(6) = ""
                        row(0) = projectRow.PROJ_UID.ToString
                        row(1) = projectRow.PROJ_NAME.ToString
                        Dim projectOwnerName As String = ""
                        ' The owner name stays empty when ProjectOwnerID is null. An empty name is
                        ' never added to pmList and matches no specific owner filter.
                        If Not projectRow.IsProjectOwnerIDNull Then
                            Dim ProjectOwnerID As New Guid(projectRow.ProjectOwnerID.ToString)
                            projectOwnerName = GlobalData.getResNameBYWRES_guID(ProjectOwnerID)
                        End If
                        Try
                            ' If several workspace rows come back, the URL of the last one is
                            ' kept. A failed lookup shows its message, the URL stays empty, and
                            ' loading goes on.
                            For Each projWssInfoRow As ProjectWSSInfoDataSet.ProjWssInfoRow In Program.WorkSpace.ReadWssData(New Guid(projectRow.PROJ_UID.ToString)).ProjWssInfo.Select()
                                row(2) = projWssInfoRow.PROJECT_WORKSPACE_URL
                            Next
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        Dim projectType As String = projectRow.PROJ_TYPE.ToString
                        ' Only types 0, 1 and 4 get a readable label; any other value keeps its
                        ' digit string, for example "2". getProjectName treats every label other
                        ' than "Regular Project" as one that cannot be opened.
                        Select Case projectType
                            Case "0"
                                projectType = "Regular Project"
                            Case "1"
                                projectType = "Template"
                            Case "4"
                                projectType = "Proposal"
                        End Select
                        row(3) = projectType
                        ' An empty checkout name means the project is not checked out. The
                        ' CheckedOut filter and the gray row colour both depend on this.
                        row(4) = projectRow.Item("PROJ_CHECKOUTBY_NAME").ToString

                        ' On the first load the filters are not applied, and pmList collects each
                        ' distinct owner name. iLoaded becomes True only after
                        ' OpenSmart_Load finishes that first load.
                        If iLoaded = False Then
                            ' FindStringExact keeps pmList free of duplicate owner names across
                            ' the rows.
                            If (projectOwnerName <> "" And pmList.FindStringExact(projectOwnerName) < 0) Then
                                pmList.Items.Add(projectOwnerName)
                            End If
                        End If
                        If iLoaded = True Then
                            ' A filtered-out row is marked by overwriting its UID with the
                            ' all-zero GUID string, so the add step below skips it. CheckedOut
                            ' index 1 keeps only checked-out projects, index 2 keeps only those
                            ' not checked out, and index 0 keeps all.
                            If CheckedOut.SelectedIndex = 1 AndAlso row(4) = "" Then
                                row(0) = "00000000-0000-0000-0000-000000000000"
                            ElseIf CheckedOut.SelectedIndex = 2 AndAlso row(4) <> "" Then
                                row(0) = "00000000-0000-0000-0000-000000000000"
                            End If
                            ' pmList index 0 applies no owner filter. Any higher index keeps only
                            ' projects whose owner name equals the shown text exactly.
                            If pmList.SelectedIndex > 0 AndAlso pmList.Text <> projectOwnerName Then
                                row(0) = "00000000-0000-0000-0000-000000000000"
                            End If
                            ' The search is a case-insensitive substring match on the name: "plan"
                            ' keeps "Q3 Planning". The placeholder "Search Text" disables it, and
                            ' an empty box keeps every row, because IndexOf("") is 0.
                            If searchbox.Text <> "Search Text" AndAlso row(1).ToLower.IndexOf(searchbox.Text.ToLower) < 0 Then
                                row(0) = "00000000-0000-0000-0000-000000000000"
                            End If
                        End If
                        If Not row(0).ToString = "00000000-0000-0000-0000-000000000000" Then
                            ' Rows.Add returns the new row's index, which is then used to fill the
                            ' cells by GridCells position.
                            Dim rIndex As Integer = dgProjList.Rows.Add()
                            With dgProjList.Rows(rIndex)
                                .Cells(GridCells.PROJ_UID).Value = row(0)
                                .Cells(GridCells.PROJ_NAME).Value = row(1)
                                .Cells(GridCells.PROJECT_WORKSPACE_URL).Value = row(2)
                                .Cells(GridCells.PROJ_CHECKOUTBY_NAME).Value = row(4)
                                .Cells(GridCells.PROJ_TYPE).Value = row(3)
                                .Cells(GridCells.CheckBox).Value = False
                            End With
                            ' Checked-out projects are drawn in gray so they stand out from free
                            ' ones.
                            If Not projectRow.Item("PROJ_CHECKOUTBY_NAME").ToString.Equals(String.Empty) Then
                                dgProjList.Rows(rIndex).DefaultCellStyle.ForeColor = Color.Gray
                            End If
                        End If
                    End If
                Next
                ' After the first load both combo boxes are set to their first entry, which
                ' applies no filter on later loads.
                If iLoaded = False Then
                    pmList.SelectedIndex = 0
                    CheckedOut.SelectedIndex = 0
                End If

                pmList.Visible = True
                ' When pmList holds only one item, no owner names were added, so there is nothing
                ' to filter by and the box is hidden.
                If pmList.Items.Count = 1 Then
                    pmList.Visible = False
                End If
                dgProjList.Update()
                Me.Cursor = Cursors.Default
                StatusStrip1.Items(0).Text = "ready..."

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("OpenSmart:loadProject:Error:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An offline session closes the form at once. Otherwise it does the first unfiltered load and
    ''' then sets iLoaded so that later loads apply the filters.
    ''' </summary>
    Private Sub OpenSmart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalData.Projectisonline = False Then
            MsgBox("You are working offline, please go to File menu and change to online, in order use this feature.", MsgBoxStyle.Information, "You are currently working offline.")
            Me.Close()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            If general.mylicense.isActivated = False Then
                ' An unactivated licence adds the remaining trial days to the window title.
                Me.Text = Me.Text & " - There are " & general.mylicense.Daysleft & " days left to try..."
            End If
            loadProject(False)
            ' loadProject catches its own errors, so iLoaded becomes True even when that first
            ' load failed.
            iLoaded = True
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles open.Click
        openProject()
    End Sub


    ''' <summary>
    ''' searchbox shows "Search Text" as a placeholder; it is cleared when the pointer enters and
    ''' put back when the pointer leaves an empty box. loadProject ignores the placeholder.
    ''' </summary>
    Private Sub searchbox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles searchbox.MouseEnter
        If searchbox.Text = "Search Text" Then
            searchbox.Text = ""
        End If
    End Sub

    Private Sub searchbox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles searchbox.MouseLeave
        If searchbox.Text = "" Then
            searchbox.Text = "Search Text"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        loadProject(True)
    End Sub

    Private Sub CheckedOut_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedOut.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' A right-click makes the clicked cell current and copies its value to the clipboard. A click
    ''' outside any cell gives row index -1, and the resulting exception is shown by the catch.
    ''' </summary>
    Private Sub dgProjList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgProjList.MouseClick
        Try

            Dim ht As DataGridView.HitTestInfo = dgProjList.HitTest(e.X, e.Y)

            If e.Button = Windows.Forms.MouseButtons.Right Then
                'select the current cell as in range if RightClick on it
                dgProjList.CurrentCell = dgProjList.Rows(ht.RowIndex).Cells(ht.ColumnIndex)
                Clipboard.SetText(dgProjList.CurrentCell.Value.ToString)
            Else
            End If

        Catch ex As Exception
            MsgBox("OpenSmart:dgProjList_MouseClick:Error:" & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Goes through every selected row, so with several selected the last one's name is returned.
    ''' type is set ByRef to the label of any selected row that is not a regular project and is left
    ''' untouched otherwise.
    ''' </summary>
    Private Function getProjectName(ByRef type As String) As String
        Dim selectedproject As String = ""
        If dgProjList.SelectedRows.Count > 0 Then
            For i As Integer = 0 To dgProjList.RowCount - 1
                If dgProjList.Rows(i).Selected = True Then
                    selectedproject = dgProjList.Rows(i).Cells(GridCells.PROJ_NAME).Value.ToString
                    ' Only a regular project opens; the type of any other is handed back.
                    If dgProjList.Rows(i).Cells(GridCells.PROJ_TYPE).Value.ToString <> "Regular Project" Then type = dgProjList.Rows(i).Cells(GridCells.PROJ_TYPE).Value.ToString
                End If
            Next
        Else
            ' With no selection the function returns an empty name after the prompt.
            MsgBox("Select a project...")
        End If
        Return selectedproject
    End Function


    ''' <summary>
    ''' Left double-click on a cell only. A workspace URL cell opens that URL, and any other cell
    ''' opens the project.
    ''' </summary>
    Private Sub dgProjList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgProjList.MouseDoubleClick
        Dim ht As DataGridView.HitTestInfo = dgProjList.HitTest(e.X, e.Y)

        ' Only a double-click on a cell opens anything; a header or the empty area has no row.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso ht.Type = DataGridViewHitTestType.Cell Then
            dgProjList.CurrentCell = dgProjList.Rows(ht.RowIndex).Cells(ht.ColumnIndex)
            ' The workspace URL is opened with the default shell handler. A double-click on any
            ' other column opens the project.
            If dgProjList.CurrentCell.ColumnIndex = GridCells.PROJECT_WORKSPACE_URL Then
                If dgProjList.CurrentCell.Value.ToString <> "" Then
                    Process.Start(dgProjList.CurrentCell.Value.ToString)
                End If
            Else
                openProject()
            End If
        Else
        End If
    End Sub

    Private Sub dgProjList_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgProjList.RowsAdded
    End Sub

    'open project
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        openProject()
    End Sub

    ''' <summary>
    ''' Refuses projects whose type label is not "Regular Project". Otherwise it stores the selected
    ''' name in OpenProjectName and closes the form with DialogResult.Yes.
    ''' </summary>
    Private Sub openProject()
        Try
            Dim t As String = ""
            Dim selectedproject As String = getProjectName(t)
            If Not t.Equals(String.Empty) Then
                MsgBox("You cannot open (" + t + ") project in project professional.")
                Exit Sub
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
            OpenProjectName = selectedproject
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        checkinProject()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        checkOutProject()
    End Sub

    ''' <summary>
    ''' Deletes the ticked projects. The DeleteProject dialog decides whether drafts are deleted too
    ''' and whether each project's workspace site is also removed afterwards.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If dgProjList.Rows.Count > 0 Then
            Dim checked As Boolean = False
            Dim selprojects As List(Of Guid) = New List(Of Guid)
            ' The GUIDs are collected before any server call, so the reload in Finally cannot
            ' change which rows are deleted.
            For i As Integer = 0 To dgProjList.RowCount - 1
                If CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value) = True Then
                    checked = True
                    selprojects.Add(New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString))
                End If
            Next
            If checked = False Then
                MsgBox("Please click on checkboxes for the projects you need to delete.", MsgBoxStyle.Information)
            Else
                Try
                    Dim dd As DeleteProject = New DeleteProject
                    ' Exit Sub inside the Try still runs the Finally, so cancelling this dialog
                    ' also reloads the grid.
                    If dd.ShowDialog = DialogResult.Cancel Then Exit Sub

                    Dim deleteWSS As Boolean = dd.DeleteWSS

                    Me.Cursor = Cursors.WaitCursor
                    ' Projects are deleted first; workspace sites are then deleted one GUID at a
                    ' time only when DeleteWSS was chosen.
                    Program.DeleteProjects(selprojects.ToArray, dd.DeleteDraft)
                    If deleteWSS Then

                        For Each pGuid As Guid In selprojects
                            Program.WorkSpace.DeleteWSSSite(pGuid)
                        Next pGuid

                    End If

                Catch sEx As System.Web.Services.Protocols.SoapException
                    MsgBox(Program.CatchSoapException(sEx))
                Finally
                    loadProject(True)
                    Me.Cursor = Cursors.Default
                End Try
            End If

        Else
            MsgBox("No project(s) selected for deletion")
        End If
    End Sub

    ''' <summary>
    ''' Publishes the ticked projects. Yes means a full publish, No a partial one, and Cancel stops
    ''' before any server call.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim somethingSelected As Boolean = False
        Dim selectedProjects As List(Of Guid) = New List(Of Guid)
        For i As Integer = 0 To dgProjList.RowCount - 1
            If CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value) = True Then
                somethingSelected = True
                selectedProjects.Add(New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString))
            End If
        Next

        If Not somethingSelected Then
            MsgBox("No projects selected for publishing.")
            Exit Sub
        End If

        Dim response As DialogResult = MessageBox.Show("Do you want to do a full (click Yes) or partial (click No) publish?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If response = DialogResult.Cancel Then
            Exit Sub
        End If

        Dim pubFull As Boolean = (response = DialogResult.Yes)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Program.Publish reports success as a Boolean, and the grid is reloaded either way
            ' unless a SOAP fault is raised first.
            If Program.Publish(selectedProjects.ToArray, pubFull) Then
                MsgBox("Publishing succeeded.")
            Else
                MsgBox("Publishing failed.")
            End If

            loadProject(True)

        Catch sEx As System.Web.Services.Protocols.SoapException
            MsgBox(Program.CatchSoapException(sEx))
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Renames only the first ticked row and then returns. An empty reply, which InputBox also
    ''' gives on Cancel, stops without renaming.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To dgProjList.RowCount - 1
            If CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value) = True Then
                Dim newName As String = InputBox("New name of " & dgProjList.Rows(i).Cells(GridCells.PROJ_NAME).Value.ToString & ":", "Rename")
                If newName.Equals(String.Empty) Then Exit Sub
                Try
                    Me.Cursor = Cursors.WaitCursor
                    Program.projectSvc.QueueRenameProject(Guid.NewGuid, New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString), newName)
                Catch sEx As System.Web.Services.Protocols.SoapException
                    MsgBox(Program.CatchSoapException(sEx))
                Finally
                    Me.Cursor = Cursors.Default
                End Try
                ' The grid is reloaded even after a SOAP fault, because this call follows the Try
                ' block.
                loadProject(True)
                Exit Sub
            End If
        Next
        MsgBox("Please select a project.")
    End Sub

    ''' <summary>
    ''' Closes with DialogResult.No so the caller can tell that nothing was chosen to open.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub dgProjList_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgProjList.CellContentClick

    End Sub


    ''' <summary>
    ''' Handles only the first ticked row. If it already has a workspace URL the user is told to
    ''' delete it first, and nothing is created.
    ''' </summary>
    Private Sub createWorkSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createWorkSpace.Click

        Dim PROJ_UID As String = ""
        Dim PROJ_NAME As String = ""
        Dim found As Boolean = False
        For i As Integer = 0 To dgProjList.RowCount - 1
            If CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value) = True Then
                PROJ_UID = dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString
                PROJ_NAME = dgProjList.Rows(i).Cells(GridCells.PROJ_NAME).Value.ToString
                If Not dgProjList.Rows(i).Cells(GridCells.PROJECT_WORKSPACE_URL).Value.ToString = "" Then
                    MsgBox("The project " & PROJ_NAME & " already has a workspace. " & dgProjList.Rows(i).Cells(GridCells.PROJECT_WORKSPACE_URL).Value.ToString & " Please delete the  workspace and try again.")
                    Exit Sub
                Else
                    found = True
                    Exit For
                End If
            End If
        Next
        If Not found Then
            MsgBox("Please select a project.")
        Else
            Me.Cursor = Cursors.WaitCursor
            ' A workspace is created from the project's name and UID, and the grid is then
            ' reloaded so the new URL appears.
            If Not PROJ_NAME = "" Then GlobalData.PublishWss(PROJ_NAME, PROJ_UID)
            loadProject(True)
            StatusStrip1.Items(0).Text = "Ready..."
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Deletes the workspace site of every ticked row. A failure on one row is shown and the loop
    ''' goes on to the rest, and the grid is reloaded at the end.
    ''' </summary>
    Private Sub BtnDeleteWorkSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteWorkSpace.Click
        Try

            If MsgBox("Attempting to delete the selected Workspaces. Do you want to continue ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                For i As Integer = 0 To dgProjList.RowCount - 1
                    Dim cBox As Boolean = CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value)
                    If cBox = True Then
                        Try
                            Program.WorkSpace.DeleteWSSSite(New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString))
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
                loadProject(True)
                StatusStrip1.Items(0).Text = "Ready..."
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox("Error:BtnDeleteWorkSpace_Click" & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' For each ticked row, reads its workspace data and adds one detail row per result with the
    ''' UID, name and the workspace, risks, documents and issues URLs. Then it swaps to the detail
    ''' panel. Rows are added to whatever the detail grid already holds.
    ''' </summary>
    Private Sub btnShowDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDetails.Click
        Dim selected As Boolean = False

        For i As Integer = 0 To dgProjList.RowCount - 1
            Dim cBox As Boolean = CBool(dgProjList.Rows(i).Cells(GridCells.CheckBox).Value)
            If cBox = True Then
                Try
                    selected = True
                    For Each projWssInfoRow As ProjectWSSInfoDataSet.ProjWssInfoRow In _
                        Program.WorkSpace.ReadWssData(New Guid(dgProjList.Rows(i).Cells(GridCells.PROJ_UID).Value.ToString)).ProjWssInfo.Select()
                        Dim rIndex As Integer = DataGridDetail.Rows.Add()
                        With DataGridDetail.Rows(rIndex)
                            .Cells(0).Value = projWssInfoRow.PROJECT_UID.ToString
                            .Cells(1).Value = projWssInfoRow.PROJECT_NAME
                            .Cells(2).Value = projWssInfoRow.PROJECT_WORKSPACE_URL
                            .Cells(3).Value = projWssInfoRow.PROJECT_RISKS_URL
                            .Cells(4).Value = projWssInfoRow.PROJECT_DOCUMENTS_URL
                            .Cells(5).Value = projWssInfoRow.PROJECT_ISSUES_URL
                        End With
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Next
        If selected Then
            SplitContainer1.Panel2Collapsed = False
            SplitContainer1.Panel1Collapsed = True
        Else
            MsgBox("Select 1 or more project to view..", MsgBoxStyle.Exclamation, "Selection error")
        End If

    End Sub


    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Collapsing one panel does not bring the other back under Mono, so it is shown here.
        SplitContainer1.Panel2Collapsed = True
        SplitContainer1.Panel1Collapsed = False
    End Sub

    ''' <summary>
    ''' Shows the detail panel and hides the project list.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        SplitContainer1.Panel1Collapsed = True
        SplitContainer1.Panel2Collapsed = False
    End Sub

    ''' <summary>
    ''' Detail columns 0 and 1 hold the UID and the name; columns 2 and up hold URLs, which a left
    ''' double-click opens with the default shell handler when they are not empty.
    ''' </summary>
    Private Sub DataGridDetail_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridDetail.MouseDoubleClick
        Dim ht As DataGridView.HitTestInfo = DataGridDetail.HitTest(e.X, e.Y)

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso ht.Type = DataGridViewHitTestType.Cell Then
            DataGridDetail.CurrentCell = DataGridDetail.Rows(ht.RowIndex).Cells(ht.ColumnIndex)
            If DataGridDetail.CurrentCell.ColumnIndex > 1 Then
                If DataGridDetail.CurrentCell.Value.ToString <> "" Then
                    Process.Start(DataGridDetail.CurrentCell.Value.ToString)
                End If
            End If
        End If
    End Sub

    Private Sub Buy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Opens the help form without blocking this dialog; any error is ignored.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try

            Dim x As New openformhelp
            x.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Like Button1, fetches the project list again and reapplies the current filters.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        loadProject(True)
    End Sub

End Class
