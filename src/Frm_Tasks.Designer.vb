<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Tasks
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TasksToolStrip = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ts_MoveTaskStartDate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_QuickTask = New System.Windows.Forms.ToolStripSplitButton()
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_TaskPainer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_Tasks_Exit = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.TasksToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(355, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Task Planning"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TasksToolStrip)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 69)
        Me.Panel1.TabIndex = 5
        '
        'TasksToolStrip
        '
        Me.TasksToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.TasksToolStrip.CaptionAlignment = Syncfusion.Windows.Forms.Tools.CaptionAlignment.Center
        Me.TasksToolStrip.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TasksToolStrip.CaptionStyle = Syncfusion.Windows.Forms.Tools.CaptionStyle.Simple
        Me.TasksToolStrip.CaptionTextStyle = Syncfusion.Windows.Forms.Tools.CaptionTextStyle.LowerCase
        Me.TasksToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TasksToolStrip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TasksToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TasksToolStrip.Image = Nothing
        Me.TasksToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.TasksToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_MoveTaskStartDate, Me.ToolStripSeparator1, Me.ts_QuickTask, Me.ToolStripSeparator2, Me.ts_TaskPainer, Me.ToolStripSeparator3, Me.ts_Tasks_Exit})
        Me.TasksToolStrip.LauncherStyle = Syncfusion.Windows.Forms.Tools.LauncherStyle.VS2010
        Me.TasksToolStrip.Location = New System.Drawing.Point(0, 14)
        Me.TasksToolStrip.Name = "TasksToolStrip"
        Me.TasksToolStrip.Office12Mode = False
        Me.TasksToolStrip.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
        Me.TasksToolStrip.Padding = New System.Windows.Forms.Padding(1)
        Me.TasksToolStrip.ShowCaption = False
        Me.TasksToolStrip.ShowItemToolTips = True
        Me.TasksToolStrip.ShowLauncher = False
        Me.TasksToolStrip.Size = New System.Drawing.Size(355, 53)
        Me.TasksToolStrip.TabIndex = 1
        Me.TasksToolStrip.Text = "Map Navigation"
        Me.TasksToolStrip.VisualStyle = Syncfusion.Windows.Forms.Tools.ToolStripExStyle.VS2010
        '
        'ts_MoveTaskStartDate
        '
        Me.ts_MoveTaskStartDate.Image = My.Resources.Resources.Move_Task_Start_Date_32_New
        Me.ts_MoveTaskStartDate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_MoveTaskStartDate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_MoveTaskStartDate.Name = "ts_MoveTaskStartDate"
        Me.ts_MoveTaskStartDate.Size = New System.Drawing.Size(120, 48)
        Me.ts_MoveTaskStartDate.Text = "Move Task Start Date"
        Me.ts_MoveTaskStartDate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 51)
        '
        'ts_QuickTask
        '
        Me.ts_QuickTask.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem})
        Me.ts_QuickTask.Image = My.Resources.Resources.Quick_Task_32_New
        Me.ts_QuickTask.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_QuickTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_QuickTask.Name = "ts_QuickTask"
        Me.ts_QuickTask.Size = New System.Drawing.Size(79, 48)
        Me.ts_QuickTask.Text = "Quick Task"
        Me.ts_QuickTask.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ApplyQuickTaskToSelectedTopicToolStripMenuItem
        '
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Image = My.Resources.Resources.BW_Quick_Task_161
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Name = "ApplyQuickTaskToSelectedTopicToolStripMenuItem"
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Text = "Apply Quick Task to Selected Topic"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 51)
        '
        'ts_TaskPainer
        '
        Me.ts_TaskPainer.Image = My.Resources.Resources.Task_Painter_32_New
        Me.ts_TaskPainer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_TaskPainer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_TaskPainer.Name = "ts_TaskPainer"
        Me.ts_TaskPainer.Size = New System.Drawing.Size(73, 48)
        Me.ts_TaskPainer.Text = "Task Painter"
        Me.ts_TaskPainer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 51)
        '
        'ts_Tasks_Exit
        '
        Me.ts_Tasks_Exit.Image = My.Resources.Resources.door_exit1
        Me.ts_Tasks_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_Tasks_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Tasks_Exit.Name = "ts_Tasks_Exit"
        Me.ts_Tasks_Exit.Size = New System.Drawing.Size(40, 48)
        Me.ts_Tasks_Exit.Text = "Close"
        Me.ts_Tasks_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frm_Tasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(357, 69)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Tasks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tasks"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TasksToolStrip.ResumeLayout(False)
        Me.TasksToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TasksToolStrip As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_Tasks_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_MoveTaskStartDate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_QuickTask As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ApplyQuickTaskToSelectedTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ts_TaskPainer As System.Windows.Forms.ToolStripButton
End Class
