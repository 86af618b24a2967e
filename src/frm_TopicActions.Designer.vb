<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TopicActions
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
        Me.ts_TopicActions_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TopicActionsToolStrip = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ts_CombineSubTopics = New System.Windows.Forms.ToolStripSplitButton()
        Me.ts_QuickSort = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_ToggleCallOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_TopicCount = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_VerticalText = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CombineStackedTopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RollupChildTopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STartDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicActionsToolStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts_TopicActions_Exit
        '
        Me.ts_TopicActions_Exit.Image = My.Resources.Resources.door_exit1
        Me.ts_TopicActions_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_TopicActions_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_TopicActions_Exit.Name = "ts_TopicActions_Exit"
        Me.ts_TopicActions_Exit.Size = New System.Drawing.Size(40, 48)
        Me.ts_TopicActions_Exit.Text = "Close"
        Me.ts_TopicActions_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 51)
        '
        'TopicActionsToolStrip
        '
        Me.TopicActionsToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.TopicActionsToolStrip.CaptionAlignment = CType(2, Syncfusion.Windows.Forms.Tools.CaptionAlignment)
        Me.TopicActionsToolStrip.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TopicActionsToolStrip.CaptionStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionStyle)
        Me.TopicActionsToolStrip.CaptionTextStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionTextStyle)
        Me.TopicActionsToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopicActionsToolStrip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TopicActionsToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TopicActionsToolStrip.Image = Nothing
        Me.TopicActionsToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.TopicActionsToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_CombineSubTopics, Me.ToolStripSeparator1, Me.ts_QuickSort, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ts_ToggleCallOut, Me.ToolStripSeparator5, Me.ts_TopicCount, Me.ToolStripSeparator6, Me.ts_VerticalText, Me.ToolStripSeparator7, Me.ts_TopicActions_Exit})
        Me.TopicActionsToolStrip.LauncherStyle = CType(3, Syncfusion.Windows.Forms.Tools.LauncherStyle)
        Me.TopicActionsToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TopicActionsToolStrip.Location = New System.Drawing.Point(0, 14)
        Me.TopicActionsToolStrip.Name = "TopicActionsToolStrip"
        Me.TopicActionsToolStrip.Office12Mode = False
        Me.TopicActionsToolStrip.OfficeColorScheme = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme)
        Me.TopicActionsToolStrip.Padding = New System.Windows.Forms.Padding(1)
        Me.TopicActionsToolStrip.ShowCaption = False
        Me.TopicActionsToolStrip.ShowItemToolTips = True
        Me.TopicActionsToolStrip.ShowLauncher = False
        Me.TopicActionsToolStrip.Size = New System.Drawing.Size(751, 53)
        Me.TopicActionsToolStrip.TabIndex = 1
        Me.TopicActionsToolStrip.Text = "Map Navigation"
        Me.TopicActionsToolStrip.VisualStyle = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripExStyle)
        '
        'ts_CombineSubTopics
        '
        Me.ts_CombineSubTopics.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CombineStackedTopicsToolStripMenuItem, Me.RollupChildTopicsToolStripMenuItem})
        Me.ts_CombineSubTopics.Image = My.Resources.Resources.Combine_Topics_32_New
        Me.ts_CombineSubTopics.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_CombineSubTopics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_CombineSubTopics.Name = "ts_CombineSubTopics"
        Me.ts_CombineSubTopics.Size = New System.Drawing.Size(139, 48)
        Me.ts_CombineSubTopics.Text = "Combine Sub-Topics1"
        Me.ts_CombineSubTopics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ts_CombineSubTopics.ToolTipText = "Combine Sub-Topics1"
        '
        'ts_QuickSort
        '
        Me.ts_QuickSort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DueDateToolStripMenuItem, Me.DurationToolStripMenuItem, Me.EffortToolStripMenuItem, Me.PriorityToolStripMenuItem, Me.ProgressToolStripMenuItem, Me.STartDateToolStripMenuItem, Me.TopicTextToolStripMenuItem})
        Me.ts_QuickSort.Image = My.Resources.Resources.Quick_Sort_32_New
        Me.ts_QuickSort.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_QuickSort.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_QuickSort.Name = "ts_QuickSort"
        Me.ts_QuickSort.Size = New System.Drawing.Size(78, 48)
        Me.ts_QuickSort.Text = "Quick Sort"
        Me.ts_QuickSort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 51)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.Split_Topic_32
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(132, 48)
        Me.ToolStripButton2.Text = "Split Topic by Delimiter"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 51)
        '
        'ts_ToggleCallOut
        '
        Me.ts_ToggleCallOut.Image = My.Resources.Resources.Topic_CallOut_32_New
        Me.ts_ToggleCallOut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_ToggleCallOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_ToggleCallOut.Name = "ts_ToggleCallOut"
        Me.ts_ToggleCallOut.Size = New System.Drawing.Size(125, 48)
        Me.ts_ToggleCallOut.Text = "Toggle Call-out/Topic"
        Me.ts_ToggleCallOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 51)
        '
        'ts_TopicCount
        '
        Me.ts_TopicCount.Image = My.Resources.Resources.Count_Topics_32
        Me.ts_TopicCount.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_TopicCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_TopicCount.Name = "ts_TopicCount"
        Me.ts_TopicCount.Size = New System.Drawing.Size(75, 48)
        Me.ts_TopicCount.Text = "Topic Count"
        Me.ts_TopicCount.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 51)
        '
        'ts_VerticalText
        '
        Me.ts_VerticalText.Image = My.Resources.Resources.Vertical_Text_32_New
        Me.ts_VerticalText.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_VerticalText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_VerticalText.Name = "ts_VerticalText"
        Me.ts_VerticalText.Size = New System.Drawing.Size(104, 48)
        Me.ts_VerticalText.Text = "Vertical Topic Text"
        Me.ts_VerticalText.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 51)
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TopicActionsToolStrip)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(753, 69)
        Me.Panel1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(751, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Topic Actions"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CombineStackedTopicsToolStripMenuItem
        '
        Me.CombineStackedTopicsToolStripMenuItem.Image = My.Resources.Resources.Combine_Sub_Topics_16
        Me.CombineStackedTopicsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CombineStackedTopicsToolStripMenuItem.Name = "CombineStackedTopicsToolStripMenuItem"
        Me.CombineStackedTopicsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CombineStackedTopicsToolStripMenuItem.Text = "Combine Stacked Topics"
        '
        'RollupChildTopicsToolStripMenuItem
        '
        Me.RollupChildTopicsToolStripMenuItem.Name = "RollupChildTopicsToolStripMenuItem"
        Me.RollupChildTopicsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.RollupChildTopicsToolStripMenuItem.Text = "Roll-up Child Topics"
        '
        'DueDateToolStripMenuItem
        '
        Me.DueDateToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.DueDateToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DueDateToolStripMenuItem.Name = "DueDateToolStripMenuItem"
        Me.DueDateToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DueDateToolStripMenuItem.Text = "Due Date"
        '
        'DurationToolStripMenuItem
        '
        Me.DurationToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.DurationToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DurationToolStripMenuItem.Name = "DurationToolStripMenuItem"
        Me.DurationToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DurationToolStripMenuItem.Text = "Duration"
        '
        'EffortToolStripMenuItem
        '
        Me.EffortToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.EffortToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EffortToolStripMenuItem.Name = "EffortToolStripMenuItem"
        Me.EffortToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EffortToolStripMenuItem.Text = "Effort"
        '
        'PriorityToolStripMenuItem
        '
        Me.PriorityToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.PriorityToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PriorityToolStripMenuItem.Name = "PriorityToolStripMenuItem"
        Me.PriorityToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PriorityToolStripMenuItem.Text = "Priority"
        '
        'ProgressToolStripMenuItem
        '
        Me.ProgressToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.ProgressToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProgressToolStripMenuItem.Name = "ProgressToolStripMenuItem"
        Me.ProgressToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ProgressToolStripMenuItem.Text = "Progress"
        '
        'STartDateToolStripMenuItem
        '
        Me.STartDateToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.STartDateToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.STartDateToolStripMenuItem.Name = "STartDateToolStripMenuItem"
        Me.STartDateToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.STartDateToolStripMenuItem.Text = "Start Date"
        '
        'TopicTextToolStripMenuItem
        '
        Me.TopicTextToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.TopicTextToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TopicTextToolStripMenuItem.Name = "TopicTextToolStripMenuItem"
        Me.TopicTextToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TopicTextToolStripMenuItem.Text = "Topic Text"
        '
        'frm_TopicActions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(753, 69)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_TopicActions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Topic Actions"
        Me.TopMost = True
        Me.TopicActionsToolStrip.ResumeLayout(False)
        Me.TopicActionsToolStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ts_TopicActions_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TopicActionsToolStrip As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ts_CombineSubTopics As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ts_QuickSort As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_ToggleCallOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_TopicCount As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_VerticalText As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CombineStackedTopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RollupChildTopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DueDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriorityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STartDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
