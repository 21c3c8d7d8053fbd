<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class openformhelp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Location = New System.Drawing.Point(12, 12)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(460, 300)
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "Tick the Select box of the projects to work on." & vbCrLf & vbCrLf & _
            "Search, Refresh: filter the list by name, project manager and checked out / checked in, and read it again from the server." & vbCrLf & _
            "Open project: opens the selected project from Project Server (double-click does the same)." & vbCrLf & _
            "Close: closes this dialog." & vbCrLf & _
            "Publish: publishes the ticked projects, full or partial." & vbCrLf & _
            "Checkin: checks in the ticked projects." & vbCrLf & _
            "Checkout: checks out the ticked projects." & vbCrLf & _
            "Rename: gives the ticked project a new name." & vbCrLf & _
            "Delete: deletes the ticked projects, their drafts and workspaces if you choose." & vbCrLf & _
            "Create WorkSpace: creates the workspace of the ticked project from the mapped template." & vbCrLf & _
            "Delete WorkSpace: deletes the workspaces of the ticked projects." & vbCrLf & _
            "View details: shows the workspace, risks, documents and issues links of the ticked projects." & vbCrLf & _
            "Right-click a cell to copy it. Gray rows are checked out."
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(397, 320)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "&Close"
        '
        'openformhelp
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(484, 355)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "openformhelp"
        Me.Text = "Smart Open help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
