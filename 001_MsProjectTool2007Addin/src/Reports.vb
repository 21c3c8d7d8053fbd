' Lets the user build a report definition from project, resource, task and assignment fields, save
' it as an XML ".aro" file in AppPath, reload or delete saved definitions, and open the report in
' a viewer. AreaBox picks an area and refills GroupListBox with that area's field names, and
' moving a field appends a SelectedFields entry to selectlist. selectlist is the single model:
' UpdateGrid rebuilds C1FlexReport from it after every add, move, delete or load, so list index i
' is shown in grid row i + 1 below the header. The "Select" tick column marks the one row that the
' move and remove buttons act on, and setButtonEnabled must run after any change to the ticks.
' pageloaded stays False until Reports_Load has filled the controls.
Imports System.Xml
Imports System.Windows.Forms.Form

Public Class Reports

  ''' <summary>
  ''' Hands the current selectlist to a new TaskSet as its report columns and shows ReportViewer
  ''' modally with a fixed report file and data set name. The method returns only after the dialog
  ''' closes, and any exception is shown in a message box.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Try
      Dim reportform As ReportViewer
      Dim rpset As New TaskSet
      rpset.ReportColomns = selectlist
      reportform = New ReportViewer
      reportform.ReportFileName = "illigal.rdlc"
      reportform.ReportDataName = "TaskStatus_Tasks"
      reportform.ReportSet = rpset
      reportform.ShowDialog()

    Catch ex As Exception
      MsgBox("SetupGrid" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub

  ''' <summary>
  ''' Resets C1FlexReport to a header row over eight columns. Column 0 takes the 1-based position, 1
  ''' and 2 the area and field name, 5 and 6 the filter dates and 7 the tick. Columns 3 and 4 get
  ''' width 0 so they stay hidden. Naming columns 5 to 7 lets other methods address them as
  ''' "FromDate", "ToDate" and "Select".
  ''' </summary>
  Private Sub SetupGrid()
    Dim cl, c, c2 As C1.Win.C1FlexGrid.Column
    Try
      With C1FlexReport
        .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        .Clear(C1.Win.C1FlexGrid.ClearFlags.All, 0, 0)

        .Cols.Count = 8

        C1FlexReport(0, 0) = ""
        .Cols(0).Width = 20
        .Cols(1).Width = 150
        .Cols(2).Width = 150
        .Cols(3).Width = 0
        .Cols(4).Width = 0
        .Cols(5).Width = 75
        .Cols(6).Width = 75
        .Cols(7).Width = 35

        C1FlexReport(0, 1) = "Area"
        C1FlexReport(0, 2) = "Column"
        C1FlexReport(0, 3) = "Alternative Name"
        C1FlexReport(0, 4) = "-"
        C1FlexReport(0, 5) = "From (Filter)"
        C1FlexReport(0, 6) = "To (Filter)"
        C1FlexReport(0, 7) = "-"
        .Cols(5).Name = "FromDate"
        .Cols(6).Name = "ToDate"
        .Cols(7).Name = "Select"
        ' Area and name are fixed once added, so only the dates and the tick can be edited in
        ' place.
        .Cols(1).AllowEditing = False
        .Cols(2).AllowEditing = False
        cl = .Cols("FromDate")


        ' The DateTime type gives the date cells a date editor, and the Boolean type on "Select"
        ' shows that column as a centred check box.
        cl.DataType = Type.GetType("System.DateTime")
        c2 = .Cols("ToDate")
        c2.DataType = Type.GetType("System.DateTime")
        c = .Cols("Select")
        c.DataType = GetType(Boolean)
        c.ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.CenterCenter


        ' Only the header remains, so rows added later start at index 1, which matches selectlist
        ' index 0.
        .Rows.Count = 1

        .AutoResize = True

      End With
    Catch ex As Exception
      MsgBox("SetupGrid" & ex.Message, MsgBoxStyle.Critical, "Error")

    End Try


  End Sub
  ''' <summary>
  ''' Refills ReportList with one row for each ".aro" file directly in AppPath, and marks each row
  ''' as "Userdefined". The match is a case-sensitive check on the end of the path, so a file whose
  ''' extension differs only in case is not listed.
  ''' </summary>
  Private Sub loadReport()
    Try
      ReportList.Rows.Clear()
   
      Dim filens() As String
      filens = System.IO.Directory.GetFiles(AppPath)
      For i As Integer = 0 To filens.Length - 1
        If filens(i).EndsWith(".aro") Then

          Dim rowObjects(2) As Object
          ' The length runs from the last separator up to and including the dot, so the name keeps
          ' a trailing dot. For "C:\r\Weekly.aro", 11 - 4 = 7 characters from index 5 gives
          ' "Weekly.". The load and delete handlers depend on this and append only "aro".
          rowObjects(0) = filens(i).Substring(filens(i).LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, filens(i).LastIndexOf(".") - filens(i).LastIndexOf(IO.Path.DirectorySeparatorChar))
          rowObjects(1) = "Userdefined"

          ReportList.Rows.Add(rowObjects)
        End If

      Next
    Catch ex As Exception
      MsgBox("loadReport" & ex.Message, MsgBoxStyle.Critical, "Error")

    End Try

  End Sub
  ''' <summary>
  ''' The order matters. SetupGrid builds the empty grid, addgroup fills both lists and loadReport
  ''' lists the saved reports. Only then is pageloaded set. While it is False, the AreaBox handler
  ''' skips its refill and MoveToRight ignores requests.
  ''' </summary>
  Private Sub Reports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SetupGrid()

    addgroup()
    loadReport()
    pageloaded = True

  End Sub
  ''' <summary>
  ''' The item order must match the Select Case in AreaBox_SelectedIndexChanged: index 0 is Project,
  ''' 1 resources, 2 tasks and 3 assignments. Any exception here is discarded without a message.
  ''' </summary>
  Private Sub addgroup()
    Try
      AreaBox.Items.Add("Project")
      AreaBox.Items.Add("Ressources")
      AreaBox.Items.Add("Tasks")
      AreaBox.Items.Add("Assignments")

      ' addProject is called directly because the SelectedIndex change below happens while
      ' pageloaded is still False, so the handler does not fill GroupListBox.
      addProject()
      AreaBox.SelectedIndex = 0
    Catch ex As Exception
    End Try

  End Sub


  ''' <summary>
  ''' Adds the project-level field names. Each add method appends to GroupListBox without clearing
  ''' it, and the area handler clears it first.
  ''' </summary>
  Private Sub addProject()

    Try

      GroupListBox.Items.Add("Author")
      GroupListBox.Items.Add("Actual Work")

      GroupListBox.Items.Add("Currency Code")

      GroupListBox.Items.Add("TrackingMethod")
      GroupListBox.Items.Add("Type")
      GroupListBox.Items.Add("Name")
      GroupListBox.Items.Add("Note")
      GroupListBox.Items.Add("ProjectNotes")
      GroupListBox.Items.Add("ProjectStart")
      GroupListBox.Items.Add("ProjectFinish")
      GroupListBox.Items.Add("Status Date")
      GroupListBox.Items.Add("Percent WorkComplete")

      GroupListBox.Items.Add("Number Of Resources")
      GroupListBox.Items.Add("Number Of Tasks")

      GroupListBox.Items.Add("Manager")

      GroupListBox.Items.Add("Last Saved By")
      GroupListBox.Items.Add("Last Save Date")

      GroupListBox.Items.Add("Hours Per Week")
      GroupListBox.Items.Add("Hours Per Day")
      GroupListBox.Items.Add("Days Per Month")

      GroupListBox.Items.Add("Full Name")

      GroupListBox.Items.Add("Comments")

      ' Sorting orders the items alphabetically, so the add order above has no effect on the
      ' display. Selecting index 0 leaves a field selected, which gives MoveToRight something to
      ' move.
      GroupListBox.Sorted = True
      GroupListBox.SelectedIndex = 0
    Catch exec As Exception
      MsgBox("AreaBox_SelectedIndexChanged" & exec.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub

  ''' <summary>
  ''' Adds the task field names. The loop adds five numbered names for each of 1 to 10, which is 50
  ''' entries. After sorting they order as text, so "Text10" comes before "Text2".
  ''' </summary>
  Private Sub addTask()

    Try

      GroupListBox.Items.Add("Actual Cost")
      GroupListBox.Items.Add("Actual Duration")
      GroupListBox.Items.Add("Actual Finish")
      GroupListBox.Items.Add("ActualOvertime Cost")
      GroupListBox.Items.Add("ActualOvertime WorkProtected")
      GroupListBox.Items.Add("ActualOvertime Work")
      GroupListBox.Items.Add("Actual Start")
      GroupListBox.Items.Add("Actual Work")
      GroupListBox.Items.Add("ACWP")
      GroupListBox.Items.Add("Budget Cost")
      GroupListBox.Items.Add("Budget Work")
      GroupListBox.Items.Add("Cost")
      GroupListBox.Items.Add("Duration")
      GroupListBox.Items.Add("Early Finish")
      GroupListBox.Items.Add("Early Start")
      GroupListBox.Items.Add("Effort Driven")
      GroupListBox.Items.Add("Estimated")
      GroupListBox.Items.Add("Finish")
      GroupListBox.Items.Add("Name")
      GroupListBox.Items.Add("Notes")
      For i As Integer = 1 To 10
        GroupListBox.Items.Add("OutlineCode" & i.ToString)
        GroupListBox.Items.Add("Duration" & i.ToString)
        GroupListBox.Items.Add("Finish" & i.ToString)
        GroupListBox.Items.Add("start" & i.ToString)
        GroupListBox.Items.Add("Text" & i.ToString)


      Next
      GroupListBox.Items.Add("Overtime Cost")
      GroupListBox.Items.Add("Overtime Work")
      GroupListBox.Items.Add("Percent Complete")
      GroupListBox.Items.Add("Percent WorkComplete")


      GroupListBox.Items.Add("Remaining Cost")
      GroupListBox.Items.Add("Remaining Duration")
      GroupListBox.Items.Add("Remaining Overtime Cost")
      GroupListBox.Items.Add("Remaining Overtime Work")
      GroupListBox.Items.Add("Remaining Work")

      GroupListBox.Items.Add("Resource Names")
      GroupListBox.Items.Add("Start")
      GroupListBox.Items.Add("Start Slack")
      GroupListBox.Items.Add("Status")
      GroupListBox.Items.Add("Stop")
      GroupListBox.Items.Add("Summary")
      GroupListBox.Items.Add("Milestone")
      GroupListBox.Items.Add("Type")

      GroupListBox.Items.Add("Work")
      GroupListBox.Items.Add("WBS")
      GroupListBox.Sorted = True
      GroupListBox.SelectedIndex = 0
    Catch exec As Exception
      MsgBox("AreaBox_SelectedIndexChanged" & exec.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub
  ''' <summary>
  ''' Adds the resource field names, built the same way as addTask, with its own fixed names and the
  ''' same numbered loop.
  ''' </summary>
  Private Sub addResources()

    Try

      GroupListBox.Items.Add("Available From")
      GroupListBox.Items.Add("Available To")
      GroupListBox.Items.Add("Baseline Work")
      GroupListBox.Items.Add("Baseline Cost")
      GroupListBox.Items.Add("Name")

      GroupListBox.Items.Add("Notes")
      GroupListBox.Items.Add("Actual Finish")
      GroupListBox.Items.Add("ActualOvertime Cost")
      GroupListBox.Items.Add("ActualOvertime WorkProtected")
      GroupListBox.Items.Add("ActualOvertime Work")
      GroupListBox.Items.Add("Actual Start")
      GroupListBox.Items.Add("Actual Work")
      GroupListBox.Items.Add("ACWP")
      GroupListBox.Items.Add("Budget Cost")
      GroupListBox.Items.Add("Budget Work")
      GroupListBox.Items.Add("Cost")
      GroupListBox.Items.Add("Duration")
      GroupListBox.Items.Add("Early Finish")
      GroupListBox.Items.Add("Early Start")
      GroupListBox.Items.Add("Effort Driven")
      GroupListBox.Items.Add("Estimated")
      GroupListBox.Items.Add("Finish")
      GroupListBox.Items.Add("Notes")
      For i As Integer = 1 To 10
        GroupListBox.Items.Add("OutlineCode" & i.ToString)
        GroupListBox.Items.Add("Duration" & i.ToString)
        GroupListBox.Items.Add("Finish" & i.ToString)
        GroupListBox.Items.Add("start" & i.ToString)
        GroupListBox.Items.Add("Text" & i.ToString)


      Next
      GroupListBox.Items.Add("Overtime Cost")
      GroupListBox.Items.Add("Overtime Work")
      GroupListBox.Items.Add("Percent Complete")
      GroupListBox.Items.Add("Percent WorkComplete")

      GroupListBox.Items.Add("Remaining Cost")
      GroupListBox.Items.Add("Remaining Duration")
      GroupListBox.Items.Add("Remaining Overtime Cost")
      GroupListBox.Items.Add("Remaining Overtime Work")
      GroupListBox.Items.Add("Remaining Work")

      GroupListBox.Items.Add("Resource Names")
      GroupListBox.Items.Add("Start")
      GroupListBox.Items.Add("Start Slack")
      GroupListBox.Items.Add("Status")
      GroupListBox.Items.Add("Stop")
      GroupListBox.Items.Add("Type")
      GroupListBox.Items.Add("Work")


      GroupListBox.Sorted = True
      GroupListBox.SelectedIndex = 0
    Catch exec As Exception
      MsgBox("AreaBox_SelectedIndexChanged" & exec.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub
  ''' <summary>
  ''' Adds the assignment field names, including the task and resource name fields, with the same
  ''' numbered loop and sorting as the other areas.
  ''' </summary>
  Private Sub addassignment()

    Try

      GroupListBox.Items.Add("Booking Type")
      GroupListBox.Items.Add("Overallocated")
      GroupListBox.Items.Add("Owner")
      GroupListBox.Items.Add("RegularWork")

      GroupListBox.Items.Add("RegularWork")
      GroupListBox.Items.Add("Baseline Work")
      GroupListBox.Items.Add("Baseline Cost")


      GroupListBox.Items.Add("Resource Type")
      GroupListBox.Items.Add("Actual Finish")
      GroupListBox.Items.Add("ActualOvertime Cost")
      GroupListBox.Items.Add("ActualOvertime WorkProtected")
      GroupListBox.Items.Add("ActualOvertime Work")
      GroupListBox.Items.Add("Actual Start")
      GroupListBox.Items.Add("Actual Work")
      GroupListBox.Items.Add("ACWP")
      GroupListBox.Items.Add("Budget Cost")
      GroupListBox.Items.Add("Budget Work")
      GroupListBox.Items.Add("Cost")
      GroupListBox.Items.Add("Duration")
      GroupListBox.Items.Add("Early Finish")
      GroupListBox.Items.Add("Early Start")
      GroupListBox.Items.Add("Effort Driven")
      GroupListBox.Items.Add("Estimated")
      GroupListBox.Items.Add("Finish")
      GroupListBox.Items.Add("ResourceName")
      GroupListBox.Items.Add("Notes")
      GroupListBox.Items.Add("TaskName")
      For i As Integer = 1 To 10
        GroupListBox.Items.Add("OutlineCode" & i.ToString)
        GroupListBox.Items.Add("Duration" & i.ToString)
        GroupListBox.Items.Add("Finish" & i.ToString)
        GroupListBox.Items.Add("start" & i.ToString)
        GroupListBox.Items.Add("Text" & i.ToString)


      Next
      GroupListBox.Items.Add("Overtime Cost")
      GroupListBox.Items.Add("Overtime Work")
      GroupListBox.Items.Add("Percent Complete")
      GroupListBox.Items.Add("Percent WorkComplete")


      GroupListBox.Items.Add("Remaining Cost")
      GroupListBox.Items.Add("Remaining Duration")
      GroupListBox.Items.Add("Remaining Overtime Cost")
      GroupListBox.Items.Add("Remaining Overtime Work")
      GroupListBox.Items.Add("Remaining Work")

      GroupListBox.Items.Add("Resource Names")
      GroupListBox.Items.Add("Start")
      GroupListBox.Items.Add("Start Slack")
      GroupListBox.Items.Add("Status")
      GroupListBox.Items.Add("Stop")
      GroupListBox.Items.Add("Type")

      GroupListBox.Items.Add("Work")
      GroupListBox.Items.Add("WBS")
      GroupListBox.Sorted = True
      GroupListBox.SelectedIndex = 0
    Catch exec As Exception
      MsgBox("AreaBox_SelectedIndexChanged" & exec.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub
  ''' <summary>
  ''' Replaces GroupListBox with the chosen area's fields. Before pageloaded is set, the handler
  ''' does nothing, and this covers the SelectedIndex = 0 assignment in addgroup. An index outside 0
  ''' to 3 leaves the list empty.
  ''' </summary>
  Private Sub AreaBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AreaBox.SelectedIndexChanged
    Try
      If pageloaded Then
        GroupListBox.Items.Clear()

        Select Case AreaBox.SelectedIndex
          Case 0
            addProject()
          Case 1
            addResources()

          Case 2
            addTask()

          Case 3
            addassignment()


        End Select
      End If
    Catch ex As Exception
      MsgBox("AreaBox_SelectedIndexChanged" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Set at the end of Reports_Load. It gates both the area handler and MoveToRight.
  ''' </summary>
  Private pageloaded As Boolean = False
  Private selectotherlist As New List(Of SelectedFields)
  Private selectProjectlist As New List(Of SelectedFields)
  ''' <summary>
  ''' Holds the ordered report columns. Its order is the grid row order and the order written to the
  ''' file, and the list is handed to the report viewer.
  ''' </summary>
  Private selectlist As New List(Of SelectedFields)

  ''' <summary>
  ''' Adds the field selected in GroupListBox to the report. The Move button and a double-click on
  ''' the list both use it. Nothing happens when no field is selected or before the form has loaded.
  ''' </summary>
  Public Sub MoveToRight()
    Try
      If IsNothing(GroupListBox.SelectedItem) Then
        Exit Sub
      End If
      If pageloaded Then

        moveproject()
        ' The rebuilt grid has no ticks, so this turns the move and remove buttons off.
        setButtonEnabled()

      End If
    Catch ex As Exception
      MsgBox("AreaBox_SelectedIndexChanged" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub

  Private Sub Move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move.Click
    MoveToRight()

  End Sub

  Private Sub GroupListBox_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupListBox.MouseDoubleClick
    MoveToRight()

  End Sub

  ''' <summary>
  ''' Saves the grid rows as a ReportData document with one Rows element per row, named after
  ''' ReportName, and overwrites a file of the same name. With an empty name nothing is saved.
  ''' </summary>
  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    Try
      If ReportName.Text.Equals("") Then
        Exit Sub
      End If
      Dim xmlselectlist As XmlDocument = New XmlDocument
      Dim xs As String = "<ReportData>"
      ' Row 0 is the header. Grid columns 1, 2, 5 and 6 become Group, Name, FromDate and ToDate,
      ' which are the element names LoadGrid reads back.
      For i As Integer = 1 To C1FlexReport.Rows.Count - 1
        xs += "<Rows>"
        xs += "<Group>" & CStr(C1FlexReport.Rows(i)(1)) & "</Group>"
        xs += "<Name>" & CStr(C1FlexReport.Rows(i)(2)) & "</Name>"
        xs += "<FromDate>" & CStr(C1FlexReport.Rows(i)(5)) & "</FromDate>"
        xs += "<ToDate>" & CStr(C1FlexReport.Rows(i)(6)) & "</ToDate>"
        xs += "</Rows>"
      Next
      xs += "</ReportData>"
      ' The built string is parsed before saving, so text is written only if it is well-formed
      ' XML. A parse failure is reported by the Catch, and no file is written.
      xmlselectlist.LoadXml(xs)
      xmlselectlist.Save(AppPath & "\" & ReportName.Text & ".aro")
      MsgBox("Report Saved", MsgBoxStyle.Information, "Save")
      ' Refreshes ReportList so that a newly saved report appears.
      loadReport()
    Catch ex As Exception
      MsgBox("btnSave_Click" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub
  ''' <summary>
  ''' Moves the entry at sel up one place. It inserts a second reference above the entry, then
  ''' removes the original, which the insert pushed to sel + 1. For [A, B, C] and sel 2, inserting
  ''' at 1 gives [A, C, B, C], and removing index 3 gives [A, C, B]. A sel of 0 or less does
  ''' nothing, and exceptions are discarded.
  ''' </summary>
  Private Sub moveSelup(ByVal sel As Integer)
    Try
      If sel > 0 Then
        Dim movefield As SelectedFields = selectlist(sel)
        selectlist.Insert(sel - 1, movefield)
        selectlist.RemoveAt(sel + 1)
        UpdateGrid()
        ' UpdateGrid cleared all ticks. Grid row sel is list index sel - 1, which is the moved
        ' entry's new place, so the tick follows the entry.
        C1FlexReport(sel, "Select") = True
      End If
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Moves the ticked entry down by moving its lower neighbour up. With [A, B, C] and B ticked,
  ''' selectedID 1 becomes 2, and moveSelup(2) gives [A, C, B] and ticks row 2 (C). The next two
  ''' lines then move the tick to row 3, where B now is. On the last entry nothing moves.
  ''' </summary>
  Private Sub Movedown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Movedown.Click
    Try
      selectedID = getSelectedID()
      If selectedID + 1 < selectlist.Count Then
        selectedID += 1
        moveSelup(selectedID)
        C1FlexReport(selectedID, "Select") = False
        C1FlexReport(selectedID + 1, "Select") = True
        setButtonEnabled()

      End If
    Catch ex As Exception
      MsgBox("Movedown_Click" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' A 0-based index into selectlist.
  ''' </summary>
  Private selectedID As Integer = 0
  ''' <summary>
  ''' Moves the ticked entry up one place. On the first entry, or with no tick (-1), moveSelup does
  ''' nothing.
  ''' </summary>
  Private Sub moveup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles moveup.Click
    Try
      selectedID = getSelectedID()
      moveSelup(selectedID)
      setButtonEnabled()
    Catch ex As Exception
      MsgBox("moveup_Click" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub
  ''' <summary>
  ''' Returns the selectlist index of the first ticked row, which is the row index minus one because
  ''' row 0 is the header, and also stores it in selectedID. It returns -1 when no row is ticked or
  ''' reading the grid fails.
  ''' </summary>
  Private Function getSelectedID() As Integer
    Try

      For Each r As C1.Win.C1FlexGrid.Row In C1FlexReport.Rows
        If r.Index > 0 Then
          Dim sel As Boolean = CType(C1FlexReport.GetData(r.Index, "Select"), Boolean)
          If sel Then
            selectedID = r.Index - 1
            Return selectedID
          End If
        End If
      Next
    Catch ex As Exception
      MsgBox("getSelectedID" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
    Return -1

  End Function
  ''' <summary>
  ''' Turns all three row buttons off, then back on only when a row is ticked. Movedown stays off on
  ''' the last entry and moveup on the first. For example, with three entries and the second ticked,
  ''' all three buttons are enabled. With the third ticked, Movedown stays off.
  ''' </summary>
  Private Sub setButtonEnabled()
    selectedID = getSelectedID()
    Movedown.Enabled = False
    moveup.Enabled = False
    Button3.Enabled = False

    If selectedID < 0 Then
      Exit Sub
    End If
    Movedown.Enabled = True
    moveup.Enabled = True
    Button3.Enabled = True

    If selectedID + 1 >= selectlist.Count Then
      Movedown.Enabled = False
    End If
    If selectedID = 0 Then
      moveup.Enabled = False
    End If
  End Sub


  Private Sub C1FlexReport_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexReport.AfterEdit
    Try

      ' Column 0 holds the 1-based position written by UpdateGrid, one more than the 0-based
      ' selectedID. When the edited row is ticked, every other row is unticked, so at most one row
      ' stays selected.
      Dim sel As Boolean = CType(C1FlexReport.GetData(e.Row, "Select"), Boolean)
      If sel Then
        selectedID = CInt(C1FlexReport(e.Row, 0)) - 1
      End If
      ' An edited filter date is kept in selectlist, which the grid is rebuilt from.
      selectlist(e.Row - 1).FromDate = CStr(C1FlexReport(e.Row, "FromDate"))
      selectlist(e.Row - 1).ToDate = CStr(C1FlexReport(e.Row, "ToDate"))
      For di As Integer = 1 To C1FlexReport.Rows.Count - 1
        If selectedID + 1 <> CInt(C1FlexReport(di, 0)) Then
          C1FlexReport(di, "Select") = False
        End If
      Next
      ' Re-reads the tick so the buttons match the single selection that is left.
      setButtonEnabled()
    Catch ex As Exception
      MsgBox("C1FlexReport_AfterEdit" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub
  ''' <summary>
  ''' Appends the selected area and field as a new entry. Its filter dates default to the active
  ''' project's start and finish, converted to strings. Adding stops at six entries, and a field
  ''' already present for the same area is ignored without a message.
  ''' </summary>
  Private Sub moveproject()
    Try
      If selectlist.Count = 6 Then
        MsgBox("Max 6 project fields can be added into the report")
        Exit Sub
      End If
      For Each sf As SelectedFields In selectlist
        ' Duplicates are judged by area and name together, so the same field name can appear once
        ' for each area.
        If sf.Area = CStr(AreaBox.SelectedItem) And sf.name = CStr(GroupListBox.SelectedItem) Then
          Exit Sub
        End If
      Next

      Dim selectf As New SelectedFields()
      selectf.Area = CType(AreaBox.SelectedItem, String)
      selectf.name = CType(GroupListBox.SelectedItem, String)
      selectf.FromDate = CStr(objmsp.CurrProject.ActiveProject.ProjectStart)
      selectf.ToDate = CStr(objmsp.CurrProject.ActiveProject.ProjectFinish)
      selectlist.Add(selectf)
      UpdateGrid()
    Catch ex As Exception
      MsgBox("moveproject" & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub

  Public Sub UpdateGrid()

    ' SetupGrid clears the grid, so selectlist is the only source of the rows. Ticks are lost on
    ' every call.
    SetupGrid()
    Dim c As Integer = 0

    For Each r As SelectedFields In selectlist
      c += 1
      Dim rowObjects(8) As Object
      ' This 1-based counter in column 0 is what AfterEdit turns back into a list index.
      rowObjects(0) = CType(c, String)
      rowObjects(1) = "-"
      rowObjects(2) = "-"
      rowObjects(3) = "-"
      rowObjects(4) = ""
      rowObjects(1) = r.Area
      rowObjects(2) = r.name
      ' The dates are the stored strings, so edits kept by AfterEdit survive the rebuild.
      rowObjects(5) = r.FromDate
      rowObjects(6) = r.ToDate

      Me.C1FlexReport.AddItem(rowObjects)
    Next
    ' Removes any grid row highlight. The Select tick column is separate from this selection.
    For i As Integer = 1 To C1FlexReport.Rows.Count - 1
      C1FlexReport.Rows(i).Selected = False
    Next
  End Sub

  ''' <summary>
  ''' Appends one SelectedFields entry for each ReportData/Rows element, then rebuilds the grid. It
  ''' does not clear selectlist, so callers clear it first to replace the report.
  ''' </summary>
  Public Sub LoadGrid(ByVal xmlselectlist As XmlDocument)

    Dim xns As XmlNodeList = xmlselectlist.SelectNodes("//ReportData/Rows")
    For Each node As XmlNode In xns
      Dim parentDoc As New XmlDocument
      ' Wrapping the element's inner XML in its own document makes each "//Group"-style query see
      ' only this row's children. A "//" query on the original node would search the whole
      ' document and return the first row's values each time.
      parentDoc.LoadXml("<data>" & node.InnerXml & "</data>")

      Dim RD As New SelectedFields()
      ' If a child element is missing, SelectSingleNode returns Nothing and reading InnerText
      ' throws, and any rows already read stay in selectlist.
      RD.Area = parentDoc.SelectSingleNode("//Group").InnerText

      RD.name = parentDoc.SelectSingleNode("//Name").InnerText
      RD.FromDate = parentDoc.SelectSingleNode("//FromDate").InnerText
      RD.ToDate = parentDoc.SelectSingleNode("//ToDate").InnerText
      selectlist.Add(RD)

    Next

    UpdateGrid()
  End Sub

  ''' <summary>
  ''' Removes the ticked entry and rebuilds the grid. setButtonEnabled enables this button only
  ''' while a row is ticked. The rebuild clears the ticks, so setButtonEnabled then turns all three
  ''' buttons off.
  ''' </summary>
  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    selectedID = getSelectedID()

    selectlist.RemoveAt(selectedID)
    UpdateGrid()
    setButtonEnabled()
  End Sub
  ''' <summary>
  ''' Loads the report selected in ReportList, replaces the current field list with it and switches
  ''' to the second tab.
  ''' </summary>
  Private Sub loadReportToGrid()
    Try
      Dim xmlselectlist As XmlDocument = New XmlDocument
      ' The listed name keeps its trailing dot, so appending "aro" forms the file name. With no
      ' selected row, SelectedRows(0) throws, and the message box reports it.
      xmlselectlist.Load(AppPath & "\" & Me.ReportList.SelectedRows(0).Cells(0).Value.ToString & "aro")
      selectlist.Clear()
      ' LoadGrid appends, which is why the old list is cleared just before this call.
      LoadGrid(xmlselectlist)

      Me.TabControl1.SelectedIndex = 1
      ' The rebuild leaves no ticks, so this leaves the move and remove buttons disabled.
      setButtonEnabled()

    Catch ex As Exception
      MsgBox("loadReportToGrid" & ex.Message, MsgBoxStyle.Critical, "Error")

    End Try

  End Sub
  Private Sub ReportList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReportList.MouseDoubleClick
    loadReportToGrid()

  End Sub

  ''' <summary>
  ''' Deletes the selected report's file after a Yes confirmation, then lists the reports again.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    ' With no report selected there is nothing to delete.
    If Me.ReportList.SelectedRows.Count = 0 Then Exit Sub
    If MsgBox("Are you sure you want to delete the report" & Me.ReportList.SelectedRows(0).Cells(0).Value.ToString & " ?", MsgBoxStyle.YesNo, "Deleting..") = MsgBoxResult.Yes Then
      Try
        ' The path is built the same way as in loadReportToGrid: the listed name, which ends in a
        ' dot, plus "aro".
        IO.File.Delete(AppPath & "\" & Me.ReportList.SelectedRows(0).Cells(0).Value.ToString & "aro")
      Catch exec As Exception
        MsgBox("Could not delete file: error:" & exec.Message)
        ' When the delete fails, the list is left as it was.
        Exit Sub
      End Try

      loadReport()
    End If
  End Sub

  ''' <summary>
  ''' Does the same as double-clicking a report in ReportList.
  ''' </summary>
  Private Sub loadReportFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadReportFile.Click
    loadReportToGrid()
  End Sub
End Class
