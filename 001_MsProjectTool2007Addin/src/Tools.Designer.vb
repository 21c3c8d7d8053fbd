<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tools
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
        Me.AssDelAlarm = New System.Windows.Forms.CheckBox
        Me.ResDelAlarm = New System.Windows.Forms.CheckBox
        Me.TaskDelAlaram = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.showprojectsummary = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'AssDelAlarm
        '
        Me.AssDelAlarm.AutoSize = True
        Me.AssDelAlarm.Location = New System.Drawing.Point(3, 58)
        Me.AssDelAlarm.Name = "AssDelAlarm"
        Me.AssDelAlarm.Size = New System.Drawing.Size(308, 17)
        Me.AssDelAlarm.TabIndex = 2
        Me.AssDelAlarm.Text = "Alert when deleting assignments with pending hours in PWA"
        Me.AssDelAlarm.UseVisualStyleBackColor = True
        '
        'ResDelAlarm
        '
        Me.ResDelAlarm.AutoSize = True
        Me.ResDelAlarm.Location = New System.Drawing.Point(3, 35)
        Me.ResDelAlarm.Name = "ResDelAlarm"
        Me.ResDelAlarm.Size = New System.Drawing.Size(293, 17)
        Me.ResDelAlarm.TabIndex = 1
        Me.ResDelAlarm.Text = "Alert when deleting Resouce with pending hours in PWA"
        Me.ResDelAlarm.UseVisualStyleBackColor = True
        '
        'TaskDelAlaram
        '
        Me.TaskDelAlaram.AutoSize = True
        Me.TaskDelAlaram.Location = New System.Drawing.Point(3, 12)
        Me.TaskDelAlaram.Name = "TaskDelAlaram"
        Me.TaskDelAlaram.Size = New System.Drawing.Size(274, 17)
        Me.TaskDelAlaram.TabIndex = 0
        Me.TaskDelAlaram.Text = "Alert when deleting Task with pending hours in PWA"
        Me.TaskDelAlaram.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(29, 141)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(22, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(325, 122)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ResDelAlarm)
        Me.TabPage1.Controls.Add(Me.TaskDelAlaram)
        Me.TabPage1.Controls.Add(Me.AssDelAlarm)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(317, 96)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "PWA"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.showprojectsummary)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(317, 96)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Summary"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'showprojectsummary
        '
        Me.showprojectsummary.AutoSize = True
        Me.showprojectsummary.Location = New System.Drawing.Point(15, 13)
        Me.showprojectsummary.Name = "showprojectsummary"
        Me.showprojectsummary.Size = New System.Drawing.Size(241, 17)
        Me.showprojectsummary.TabIndex = 1
        Me.showprojectsummary.Text = "Always Show Project Summary in the task list."
        Me.showprojectsummary.UseVisualStyleBackColor = True
        '
        'Tools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 173)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Tools"
        Me.Text = "Alerts"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TaskDelAlaram As System.Windows.Forms.CheckBox
    Friend WithEvents ResDelAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents AssDelAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents showprojectsummary As System.Windows.Forms.CheckBox

End Class
