' Lets the user pick a template custom field and a template lookup table from lists loaded through
' project, and stores the picked names and ids in My.Settings. On load it waits for a connection
' and fills each combo box with a placeholder item followed by one item per row. It then reselects
' any name saved earlier. Saving maps each combo index back to its row, and the checkbox changes
' its setting only once both picks are made.
Imports ProjTool
Imports ProjTool.CustomFieldsWebSvc
Public Class CustomFields
    Public dataCF As DataView
    Public dataLookup As DataView
    Dim loaded As Boolean = False
    Private Sub CustomFields_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps looping until GlobalData.BConnected is true; if readLoad returns Cancel, the form
        ' closes and loading stops.
        While Not GlobalData.BConnected
            If readLoad(True) = Windows.Forms.DialogResult.Cancel Then
                Me.Close()
                Exit Sub
            End If
        End While
        Dim t_cfs As CustomFieldDataSet = project.getSpecialFeilds
        dataCF = t_cfs.CustomFields.DefaultView
        Dim Table As DataTable = dataCF.Table

        ' Item 0 is a placeholder, so combo index i stands for row i-1 of Table.Select();
        ' btnSave_Click depends on this offset.
        CustomFieldName.Items.Add("Select Template Customfield ")

        For Each dr As DataRow In Table.Select()

            CustomFieldName.Items.Add(dr(1))

        Next
        CustomFieldName.SelectedIndex = 0

        ' Starts at 1 to skip the placeholder; with no matching saved name, the placeholder stays
        ' selected.
        For i As Integer = 1 To CustomFieldName.Items.Count - 1
            If My.Settings.TemplateName = CStr(CustomFieldName.Items.Item(i)) Then
                CustomFieldName.SelectedIndex = i
                Exit For
            End If
        Next

        dataLookup = project.getLookUpTable
        Table = dataLookup.Table
        LookupTable.Items.Add("Select Template Lookup Table")
        For Each dr As DataRow In Table.Select()

            LookupTable.Items.Add(dr(1))

        Next
        LookupTable.SelectedIndex = 0

        For i As Integer = 1 To LookupTable.Items.Count - 1
            If My.Settings.TemplateLUName = CStr(LookupTable.Items.Item(i)) Then
                LookupTable.SelectedIndex = i
                Exit For
            End If
        Next
        CheckBox1.Checked = My.Settings.Dontshowpublish
        ' Set last, so the Checked assignment above does not run the checkbox handler's checks and
        ' messages.
        loaded = True
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Example: SelectedIndex 3 gives x = 2, the third row; the placeholder gives -1 and leaves
        ' both settings unchanged.
        Dim x = CustomFieldName.SelectedIndex - 1
        Dim Table As DataTable = dataCF.Table
        Dim dra() As DataRow = Table.Select()
        If x >= 0 Then
            My.Settings.TemplateName = dra(x)(1)
            My.Settings.TemplateGuid = dra(x)(0).ToString

        End If

        ' The same offset applies here, but the lookup rows are read by column name rather than by
        ' position.
        x = LookupTable.SelectedIndex - 1
        Table = dataLookup.Table
        dra = Table.Select()
        If x >= 0 Then
            My.Settings.TemplateLUName = dra(x).Item("LT_NAME")
            My.Settings.TemplateLUGuid = dra(x).Item("LT_UID").ToString

        End If

        My.Settings.Save()
        MsgBox("All settings are saved")
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Not loaded Then Exit Sub
        ' If either list is still on its placeholder, nothing is stored.
        If (LookupTable.SelectedIndex = 0 Or CustomFieldName.SelectedIndex = 0) Then
            MsgBox("In order to activate you must select Workspace groupname in Lookuptabel and Customfileds.", MsgBoxStyle.Information, "Mapping is required")
            Exit Sub
        End If

        My.Settings.Dontshowpublish = CheckBox1.Checked
        If (CheckBox1.Checked) Then
            MsgBox("The workspace template selection is now activated.")
        Else
            MsgBox("The workspace template selection is now Deactivated.")
        End If
        My.Settings.Save()

    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        Try
            ' Shell execution lets the system's default handler open the PDF, and any failure is
            ' shown in a message box instead of being thrown.
            Dim helpPath = GlobalData.AppPath & "/template.pdf"


            'Open the file
            Using helpProcess As New Process
                helpProcess.StartInfo.FileName = helpPath
                helpProcess.StartInfo.UseShellExecute = True
                helpProcess.StartInfo.RedirectStandardOutput = False
                helpProcess.Start()
            End Using
        Catch ex As Exception
            MsgBox("Error:" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
