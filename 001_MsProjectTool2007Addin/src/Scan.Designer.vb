<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Scan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        Me.btnScan = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.C1FlexGridScan = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FlexGridDetail = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Aworktaskprogress = New System.Windows.Forms.ProgressBar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chbaw = New System.Windows.Forms.CheckBox
        Me.chbawp = New System.Windows.Forms.CheckBox
        Me.chbaow = New System.Windows.Forms.CheckBox
        Me.chbaowp = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.progressLable = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnCopyToact = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.btnScanDetai = New System.Windows.Forms.Button
        Me.status = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.C1FlexGridScan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.progressLable.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnScan
        '
        Me.btnScan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnScan.BackColor = System.Drawing.SystemColors.Control
        Me.btnScan.Location = New System.Drawing.Point(10, 18)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(67, 23)
        Me.btnScan.TabIndex = 2
        Me.btnScan.Text = "&Scan"
        Me.btnScan.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(15, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(946, 431)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scan (unit hours)"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1FlexGridScan)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.C1FlexGridDetail)
        Me.SplitContainer1.Size = New System.Drawing.Size(940, 412)
        Me.SplitContainer1.SplitterDistance = 240
        Me.SplitContainer1.TabIndex = 10
        '
        'C1FlexGridScan
        '
        Me.C1FlexGridScan.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridScan.AllowFreezing = C1.Win.C1FlexGrid.AllowFreezingEnum.Both
        Me.C1FlexGridScan.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
        Me.C1FlexGridScan.ColumnInfo = resources.GetString("C1FlexGridScan.ColumnInfo")
        Me.C1FlexGridScan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridScan.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridScan.Name = "C1FlexGridScan"
        Me.C1FlexGridScan.Rows.Count = 20
        Me.C1FlexGridScan.Rows.DefaultSize = 17
        Me.C1FlexGridScan.Rows.Fixed = 2
        Me.C1FlexGridScan.ShowCursor = True
        Me.C1FlexGridScan.Size = New System.Drawing.Size(240, 412)
        Me.C1FlexGridScan.StyleInfo = resources.GetString("C1FlexGridScan.StyleInfo")
        Me.C1FlexGridScan.TabIndex = 9
        '
        'C1FlexGridDetail
        '
        Me.C1FlexGridDetail.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGridDetail.AllowEditing = False
        Me.C1FlexGridDetail.AllowFreezing = C1.Win.C1FlexGrid.AllowFreezingEnum.Both
        Me.C1FlexGridDetail.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
        Me.C1FlexGridDetail.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridDetail.ColumnInfo = resources.GetString("C1FlexGridDetail.ColumnInfo")
        Me.C1FlexGridDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridDetail.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridDetail.Name = "C1FlexGridDetail"
        Me.C1FlexGridDetail.Rows.Count = 20
        Me.C1FlexGridDetail.Rows.DefaultSize = 17
        Me.C1FlexGridDetail.Rows.Fixed = 2
        Me.C1FlexGridDetail.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.C1FlexGridDetail.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.C1FlexGridDetail.ShowCursor = True
        Me.C1FlexGridDetail.Size = New System.Drawing.Size(696, 412)
        Me.C1FlexGridDetail.StyleInfo = resources.GetString("C1FlexGridDetail.StyleInfo")
        Me.C1FlexGridDetail.TabIndex = 9
        '
        'Aworktaskprogress
        '
        Me.Aworktaskprogress.ForeColor = System.Drawing.Color.Maroon
        Me.Aworktaskprogress.Location = New System.Drawing.Point(6, 16)
        Me.Aworktaskprogress.Name = "Aworktaskprogress"
        Me.Aworktaskprogress.Size = New System.Drawing.Size(925, 17)
        Me.Aworktaskprogress.TabIndex = 4
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "check17x17.gif")
        Me.ImageList1.Images.SetKeyName(1, "warning.gif")
        Me.ImageList1.Images.SetKeyName(2, "delete17x17.gif")
        Me.ImageList1.Images.SetKeyName(3, "questionmark.gif")
        '
        'chbaw
        '
        Me.chbaw.AutoSize = True
        Me.chbaw.Location = New System.Drawing.Point(42, 14)
        Me.chbaw.Name = "chbaw"
        Me.chbaw.Size = New System.Drawing.Size(96, 17)
        Me.chbaw.TabIndex = 7
        Me.chbaw.Text = "Actual Work"
        Me.chbaw.UseVisualStyleBackColor = True
        '
        'chbawp
        '
        Me.chbawp.AutoSize = True
        Me.chbawp.Location = New System.Drawing.Point(145, 14)
        Me.chbawp.Name = "chbawp"
        Me.chbawp.Size = New System.Drawing.Size(154, 17)
        Me.chbawp.TabIndex = 8
        Me.chbawp.Text = "Actual Work protected"
        Me.chbawp.UseVisualStyleBackColor = True
        '
        'chbaow
        '
        Me.chbaow.AutoSize = True
        Me.chbaow.Location = New System.Drawing.Point(302, 14)
        Me.chbaow.Name = "chbaow"
        Me.chbaow.Size = New System.Drawing.Size(151, 17)
        Me.chbaow.TabIndex = 9
        Me.chbaow.Text = "Actual Overtime work "
        Me.chbaow.UseVisualStyleBackColor = True
        '
        'chbaowp
        '
        Me.chbaowp.AutoSize = True
        Me.chbaowp.Location = New System.Drawing.Point(459, 14)
        Me.chbaowp.Name = "chbaowp"
        Me.chbaowp.Size = New System.Drawing.Size(205, 17)
        Me.chbaowp.TabIndex = 10
        Me.chbaowp.Text = "Actual Overtime work protected"
        Me.chbaowp.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.chbaowp)
        Me.GroupBox2.Controls.Add(Me.chbaw)
        Me.GroupBox2.Controls.Add(Me.chbaow)
        Me.GroupBox2.Controls.Add(Me.chbawp)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(15, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(946, 36)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filter"
        '
        'progressLable
        '
        Me.progressLable.BackColor = System.Drawing.SystemColors.Control
        Me.progressLable.Controls.Add(Me.ProgressBar1)
        Me.progressLable.Controls.Add(Me.Aworktaskprogress)
        Me.progressLable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.progressLable.ForeColor = System.Drawing.Color.Navy
        Me.progressLable.Location = New System.Drawing.Point(18, 535)
        Me.progressLable.Name = "progressLable"
        Me.progressLable.Size = New System.Drawing.Size(939, 71)
        Me.progressLable.TabIndex = 12
        Me.progressLable.TabStop = False
        Me.progressLable.Text = "-"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Maroon
        Me.ProgressBar1.Location = New System.Drawing.Point(7, 38)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(925, 17)
        Me.ProgressBar1.TabIndex = 5
        Me.ProgressBar1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.btnCopyToact)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.Cancel_Button)
        Me.GroupBox3.Controls.Add(Me.btnScanDetai)
        Me.GroupBox3.Controls.Add(Me.status)
        Me.GroupBox3.Controls.Add(Me.btnScan)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(15, 44)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(946, 51)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Scan detail (unit hours)"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(261, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "&Print"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnCopyToact
        '
        Me.btnCopyToact.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCopyToact.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopyToact.Location = New System.Drawing.Point(426, 19)
        Me.btnCopyToact.Name = "btnCopyToact"
        Me.btnCopyToact.Size = New System.Drawing.Size(162, 23)
        Me.btnCopyToact.TabIndex = 18
        Me.btnCopyToact.Text = "Copy from PWA to ACT."
        Me.btnCopyToact.UseVisualStyleBackColor = False
        Me.btnCopyToact.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = Global.MsProjectTool2007Addin.Resources.leftpil
        Me.PictureBox2.Location = New System.Drawing.Point(357, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 23)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = Global.MsProjectTool2007Addin.Resources.rightpil
        Me.PictureBox1.Location = New System.Drawing.Point(380, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 23)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.Control
        Me.Cancel_Button.Location = New System.Drawing.Point(188, 18)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 15
        Me.Cancel_Button.Text = "&Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'btnScanDetai
        '
        Me.btnScanDetai.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnScanDetai.BackColor = System.Drawing.SystemColors.Control
        Me.btnScanDetai.Enabled = False
        Me.btnScanDetai.Location = New System.Drawing.Point(83, 18)
        Me.btnScanDetai.Name = "btnScanDetai"
        Me.btnScanDetai.Size = New System.Drawing.Size(99, 23)
        Me.btnScanDetai.TabIndex = 14
        Me.btnScanDetai.Text = "Scan &Detail"
        Me.btnScanDetai.UseVisualStyleBackColor = False
        '
        'status
        '
        Me.status.AutoSize = True
        Me.status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.status.Location = New System.Drawing.Point(512, 22)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 13)
        Me.status.TabIndex = 13
        '
        'Scan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(973, 638)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.progressLable)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "Scan"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scan & Fix"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.C1FlexGridScan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.progressLable.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Aworktaskprogress As System.Windows.Forms.ProgressBar
    Friend WithEvents chbaw As System.Windows.Forms.CheckBox
    Friend WithEvents chbawp As System.Windows.Forms.CheckBox
    Friend WithEvents chbaow As System.Windows.Forms.CheckBox
    Friend WithEvents chbaowp As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents progressLable As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents C1FlexGridScan As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents C1FlexGridDetail As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents status As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnScanDetai As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCopyToact As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
