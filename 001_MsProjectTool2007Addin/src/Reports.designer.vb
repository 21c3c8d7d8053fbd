<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reports))
    Me.Button1 = New System.Windows.Forms.Button
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.TabPage2 = New System.Windows.Forms.TabPage
    Me.loadReportFile = New System.Windows.Forms.Button
    Me.Button2 = New System.Windows.Forms.Button
    Me.Label2 = New System.Windows.Forms.Label
    Me.ReportList = New System.Windows.Forms.DataGridView
    Me.Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.GroupListBox = New System.Windows.Forms.ListBox
    Me.Move = New System.Windows.Forms.Button
    Me.AreaBox = New System.Windows.Forms.ComboBox
    Me.Movedown = New System.Windows.Forms.Button
    Me.Button3 = New System.Windows.Forms.Button
    Me.moveup = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.ReportName = New System.Windows.Forms.TextBox
    Me.btnSave = New System.Windows.Forms.Button
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.C1FlexReport = New C1.Win.C1FlexGrid.C1FlexGrid
    Me.TabPage3 = New System.Windows.Forms.TabPage
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.RadioButton2 = New System.Windows.Forms.RadioButton
    Me.RadioButton1 = New System.Windows.Forms.RadioButton
    Me.RadioButton3 = New System.Windows.Forms.RadioButton
    Me.RadioButton4 = New System.Windows.Forms.RadioButton
    Me.Label3 = New System.Windows.Forms.Label
    Me.GroupBox4 = New System.Windows.Forms.GroupBox
    Me.C1FlexHeader = New C1.Win.C1FlexGrid.C1FlexGrid
    Me.Button4 = New System.Windows.Forms.Button
    Me.Button5 = New System.Windows.Forms.Button
    Me.Button6 = New System.Windows.Forms.Button
    Me.TabControl1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    CType(Me.ReportList, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage1.SuspendLayout()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    CType(Me.C1FlexReport, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage3.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    CType(Me.C1FlexHeader, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(12, 472)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(75, 23)
    Me.Button1.TabIndex = 0
    Me.Button1.Text = "Show"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage3)
    Me.TabControl1.Location = New System.Drawing.Point(1, 13)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(879, 453)
    Me.TabControl1.TabIndex = 1
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.loadReportFile)
    Me.TabPage2.Controls.Add(Me.Button2)
    Me.TabPage2.Controls.Add(Me.Label2)
    Me.TabPage2.Controls.Add(Me.ReportList)
    Me.TabPage2.Location = New System.Drawing.Point(4, 22)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage2.Size = New System.Drawing.Size(871, 288)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Saved reports"
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'loadReportFile
    '
    Me.loadReportFile.Location = New System.Drawing.Point(571, 76)
    Me.loadReportFile.Name = "loadReportFile"
    Me.loadReportFile.Size = New System.Drawing.Size(118, 23)
    Me.loadReportFile.TabIndex = 7
    Me.loadReportFile.Text = "Load Report"
    Me.loadReportFile.UseVisualStyleBackColor = True
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(571, 47)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(118, 23)
    Me.Button2.TabIndex = 2
    Me.Button2.Text = "Delete Report"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(10, 3)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(90, 13)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "Available Reports"
    '
    'ReportList
    '
    Me.ReportList.AllowUserToAddRows = False
    Me.ReportList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.ReportList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col1, Me.Column1})
    Me.ReportList.Location = New System.Drawing.Point(13, 19)
    Me.ReportList.Name = "ReportList"
    Me.ReportList.ReadOnly = True
    Me.ReportList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.ReportList.ShowEditingIcon = False
    Me.ReportList.Size = New System.Drawing.Size(540, 263)
    Me.ReportList.TabIndex = 0
    '
    'Col1
    '
    Me.Col1.Frozen = True
    Me.Col1.HeaderText = "Report Name"
    Me.Col1.Name = "Col1"
    Me.Col1.ReadOnly = True
    Me.Col1.Width = 300
    '
    'Column1
    '
    Me.Column1.Frozen = True
    Me.Column1.HeaderText = "Type"
    Me.Column1.Name = "Column1"
    Me.Column1.ReadOnly = True
    Me.Column1.Width = 200
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.SplitContainer1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(871, 427)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "Custom Reports"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
    Me.SplitContainer1.Name = "SplitContainer1"
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
    Me.SplitContainer1.Panel1.Controls.Add(Me.RadioButton3)
    Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
    Me.SplitContainer1.Panel1.Controls.Add(Me.RadioButton4)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.Button4)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Button5)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Button6)
    Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox4)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Movedown)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Button3)
    Me.SplitContainer1.Panel2.Controls.Add(Me.moveup)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
    Me.SplitContainer1.Panel2.Controls.Add(Me.ReportName)
    Me.SplitContainer1.Panel2.Controls.Add(Me.btnSave)
    Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
    Me.SplitContainer1.Size = New System.Drawing.Size(865, 421)
    Me.SplitContainer1.SplitterDistance = 225
    Me.SplitContainer1.TabIndex = 5
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.GroupListBox)
    Me.GroupBox1.Controls.Add(Me.Move)
    Me.GroupBox1.Controls.Add(Me.AreaBox)
    Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(210, 263)
    Me.GroupBox1.TabIndex = 4
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Report Columns Selection"
    '
    'GroupListBox
    '
    Me.GroupListBox.BackColor = System.Drawing.SystemColors.Window
    Me.GroupListBox.FormattingEnabled = True
    Me.GroupListBox.Location = New System.Drawing.Point(7, 46)
    Me.GroupListBox.Name = "GroupListBox"
    Me.GroupListBox.Size = New System.Drawing.Size(162, 160)
    Me.GroupListBox.TabIndex = 2
    '
    'Move
    '
    Me.Move.Location = New System.Drawing.Point(175, 105)
    Me.Move.Name = "Move"
    Me.Move.Size = New System.Drawing.Size(24, 23)
    Me.Move.TabIndex = 3
    Me.Move.Text = ">"
    Me.Move.UseVisualStyleBackColor = True
    '
    'AreaBox
    '
    Me.AreaBox.BackColor = System.Drawing.SystemColors.Window
    Me.AreaBox.FormattingEnabled = True
    Me.AreaBox.Location = New System.Drawing.Point(6, 19)
    Me.AreaBox.Name = "AreaBox"
    Me.AreaBox.Size = New System.Drawing.Size(163, 21)
    Me.AreaBox.TabIndex = 0
    '
    'Movedown
    '
    Me.Movedown.Enabled = False
    Me.Movedown.Location = New System.Drawing.Point(553, 301)
    Me.Movedown.Name = "Movedown"
    Me.Movedown.Size = New System.Drawing.Size(79, 23)
    Me.Movedown.TabIndex = 17
    Me.Movedown.Text = "Move Down"
    Me.Movedown.UseVisualStyleBackColor = True
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(553, 272)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(79, 23)
    Me.Button3.TabIndex = 16
    Me.Button3.Text = "Delete"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'moveup
    '
    Me.moveup.Enabled = False
    Me.moveup.Location = New System.Drawing.Point(553, 243)
    Me.moveup.Name = "moveup"
    Me.moveup.Size = New System.Drawing.Size(79, 23)
    Me.moveup.TabIndex = 15
    Me.moveup.Text = "Move Up"
    Me.moveup.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(3, 391)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(73, 13)
    Me.Label1.TabIndex = 14
    Me.Label1.Text = "Report Name:"
    '
    'ReportName
    '
    Me.ReportName.BackColor = System.Drawing.SystemColors.Window
    Me.ReportName.Location = New System.Drawing.Point(89, 390)
    Me.ReportName.Name = "ReportName"
    Me.ReportName.Size = New System.Drawing.Size(214, 20)
    Me.ReportName.TabIndex = 13
    '
    'btnSave
    '
    Me.btnSave.Location = New System.Drawing.Point(309, 391)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(86, 23)
    Me.btnSave.TabIndex = 12
    Me.btnSave.Text = "Save "
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.C1FlexReport)
    Me.GroupBox2.Location = New System.Drawing.Point(3, 176)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(545, 211)
    Me.GroupBox2.TabIndex = 11
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Selected Columns (Report Body)"
    '
    'C1FlexReport
    '
    Me.C1FlexReport.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    Me.C1FlexReport.AllowFreezing = C1.Win.C1FlexGrid.AllowFreezingEnum.Both
    Me.C1FlexReport.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Fixed
    Me.C1FlexReport.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    Me.C1FlexReport.CellButtonImage = Global.MsProjectTool2007Addin.Resources.moveup
    Me.C1FlexReport.ColumnInfo = resources.GetString("C1FlexReport.ColumnInfo")
    Me.C1FlexReport.Dock = System.Windows.Forms.DockStyle.Fill
    Me.C1FlexReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.C1FlexReport.Location = New System.Drawing.Point(3, 16)
    Me.C1FlexReport.Name = "C1FlexReport"
    Me.C1FlexReport.Rows.Count = 20
    Me.C1FlexReport.Rows.DefaultSize = 17
    Me.C1FlexReport.Rows.Fixed = 2
    Me.C1FlexReport.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
    Me.C1FlexReport.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
    Me.C1FlexReport.ShowCursor = True
    Me.C1FlexReport.Size = New System.Drawing.Size(539, 192)
    Me.C1FlexReport.StyleInfo = resources.GetString("C1FlexReport.StyleInfo")
    Me.C1FlexReport.TabIndex = 10
    '
    'TabPage3
    '
    Me.TabPage3.Controls.Add(Me.GroupBox3)
    Me.TabPage3.Location = New System.Drawing.Point(4, 22)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TabPage3.Size = New System.Drawing.Size(871, 427)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "Report Grouping"
    Me.TabPage3.UseVisualStyleBackColor = True
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.RadioButton2)
    Me.GroupBox3.Controls.Add(Me.RadioButton1)
    Me.GroupBox3.Location = New System.Drawing.Point(7, 13)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(312, 261)
    Me.GroupBox3.TabIndex = 0
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Display"
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Location = New System.Drawing.Point(16, 67)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(90, 17)
    Me.RadioButton2.TabIndex = 1
    Me.RadioButton2.TabStop = True
    Me.RadioButton2.Text = "RadioButton2"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Location = New System.Drawing.Point(16, 44)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(56, 17)
    Me.RadioButton1.TabIndex = 0
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Text = "Simple"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'RadioButton3
    '
    Me.RadioButton3.AutoSize = True
    Me.RadioButton3.Location = New System.Drawing.Point(4, 325)
    Me.RadioButton3.Name = "RadioButton3"
    Me.RadioButton3.Size = New System.Drawing.Size(90, 17)
    Me.RadioButton3.TabIndex = 19
    Me.RadioButton3.Text = "RadioButton3"
    Me.RadioButton3.UseVisualStyleBackColor = True
    '
    'RadioButton4
    '
    Me.RadioButton4.AutoSize = True
    Me.RadioButton4.Checked = True
    Me.RadioButton4.Location = New System.Drawing.Point(4, 296)
    Me.RadioButton4.Name = "RadioButton4"
    Me.RadioButton4.Size = New System.Drawing.Size(169, 17)
    Me.RadioButton4.TabIndex = 18
    Me.RadioButton4.TabStop = True
    Me.RadioButton4.Text = " Another Group (Simple listing )"
    Me.RadioButton4.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(11, 273)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(164, 13)
    Me.Label3.TabIndex = 20
    Me.Label3.Text = "Select Project Group and choose"
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.C1FlexHeader)
    Me.GroupBox4.Location = New System.Drawing.Point(6, 3)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(539, 167)
    Me.GroupBox4.TabIndex = 18
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Project Fields (Report Header)"
    '
    'C1FlexHeader
    '
    Me.C1FlexHeader.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    Me.C1FlexHeader.AllowFreezing = C1.Win.C1FlexGrid.AllowFreezingEnum.Both
    Me.C1FlexHeader.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Fixed
    Me.C1FlexHeader.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    Me.C1FlexHeader.CellButtonImage = Global.MsProjectTool2007Addin.Resources.moveup
    Me.C1FlexHeader.ColumnInfo = resources.GetString("C1FlexHeader.ColumnInfo")
    Me.C1FlexHeader.Dock = System.Windows.Forms.DockStyle.Fill
    Me.C1FlexHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.C1FlexHeader.Location = New System.Drawing.Point(3, 16)
    Me.C1FlexHeader.Name = "C1FlexHeader"
    Me.C1FlexHeader.Rows.Count = 20
    Me.C1FlexHeader.Rows.DefaultSize = 17
    Me.C1FlexHeader.Rows.Fixed = 2
    Me.C1FlexHeader.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
    Me.C1FlexHeader.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
    Me.C1FlexHeader.ShowCursor = True
    Me.C1FlexHeader.Size = New System.Drawing.Size(533, 148)
    Me.C1FlexHeader.StyleInfo = resources.GetString("C1FlexHeader.StyleInfo")
    Me.C1FlexHeader.TabIndex = 11
    '
    'Button4
    '
    Me.Button4.Enabled = False
    Me.Button4.Location = New System.Drawing.Point(549, 107)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(79, 23)
    Me.Button4.TabIndex = 21
    Me.Button4.Text = "Move Down"
    Me.Button4.UseVisualStyleBackColor = True
    '
    'Button5
    '
    Me.Button5.Location = New System.Drawing.Point(549, 78)
    Me.Button5.Name = "Button5"
    Me.Button5.Size = New System.Drawing.Size(79, 23)
    Me.Button5.TabIndex = 20
    Me.Button5.Text = "Delete"
    Me.Button5.UseVisualStyleBackColor = True
    '
    'Button6
    '
    Me.Button6.Enabled = False
    Me.Button6.Location = New System.Drawing.Point(549, 49)
    Me.Button6.Name = "Button6"
    Me.Button6.Size = New System.Drawing.Size(79, 23)
    Me.Button6.TabIndex = 19
    Me.Button6.Text = "Move Up"
    Me.Button6.UseVisualStyleBackColor = True
    '
    'Reports
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(885, 507)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.Button1)
    Me.Name = "Reports"
    Me.Text = "Reports"
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage2.ResumeLayout(False)
    Me.TabPage2.PerformLayout()
    CType(Me.ReportList, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage1.ResumeLayout(False)
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel1.PerformLayout()
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    Me.SplitContainer1.Panel2.PerformLayout()
    Me.SplitContainer1.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    CType(Me.C1FlexReport, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage3.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox4.ResumeLayout(False)
    CType(Me.C1FlexHeader, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents AreaBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupListBox As System.Windows.Forms.ListBox
    Friend WithEvents Move As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents C1FlexReport As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReportName As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents moveup As System.Windows.Forms.Button
    Friend WithEvents Movedown As System.Windows.Forms.Button
    Friend WithEvents ReportList As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents loadReportFile As System.Windows.Forms.Button
  Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents Button5 As System.Windows.Forms.Button
  Friend WithEvents Button6 As System.Windows.Forms.Button
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Private WithEvents C1FlexHeader As C1.Win.C1FlexGrid.C1FlexGrid
End Class
