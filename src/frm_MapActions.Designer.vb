<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MapActions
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
        Me.ts_LeftMap = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_MapSweep = New System.Windows.Forms.ToolStripSplitButton()
        Me.SweepAttachmentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepBoundariesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepBulletsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepCallOutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepFormulasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepHyperlinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepRelationshipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepReseourcesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepReviewCommenstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SweepTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_MapActions_Exit = New System.Windows.Forms.ToolStripButton()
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
        Me.Label1.Size = New System.Drawing.Size(213, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Map Actions"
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
        Me.Panel1.Size = New System.Drawing.Size(215, 69)
        Me.Panel1.TabIndex = 6
        '
        'TasksToolStrip
        '
        Me.TasksToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.TasksToolStrip.CaptionAlignment = CType(2, Syncfusion.Windows.Forms.Tools.CaptionAlignment)
        Me.TasksToolStrip.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TasksToolStrip.CaptionStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionStyle)
        Me.TasksToolStrip.CaptionTextStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionTextStyle)
        Me.TasksToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TasksToolStrip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TasksToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TasksToolStrip.Image = Nothing
        Me.TasksToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.TasksToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_LeftMap, Me.ToolStripSeparator1, Me.ts_MapSweep, Me.ToolStripSeparator2, Me.ts_MapActions_Exit})
        Me.TasksToolStrip.LauncherStyle = CType(3, Syncfusion.Windows.Forms.Tools.LauncherStyle)
        Me.TasksToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TasksToolStrip.Location = New System.Drawing.Point(0, 14)
        Me.TasksToolStrip.Name = "TasksToolStrip"
        Me.TasksToolStrip.Office12Mode = False
        Me.TasksToolStrip.OfficeColorScheme = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme)
        Me.TasksToolStrip.Padding = New System.Windows.Forms.Padding(1)
        Me.TasksToolStrip.ShowCaption = False
        Me.TasksToolStrip.ShowItemToolTips = True
        Me.TasksToolStrip.ShowLauncher = False
        Me.TasksToolStrip.Size = New System.Drawing.Size(213, 53)
        Me.TasksToolStrip.TabIndex = 1
        Me.TasksToolStrip.Text = "Map Navigation"
        Me.TasksToolStrip.VisualStyle = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripExStyle)
        '
        'ts_LeftMap
        '
        Me.ts_LeftMap.Image = My.Resources.Resources.Left_Map_32_New
        Me.ts_LeftMap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_LeftMap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_LeftMap.Name = "ts_LeftMap"
        Me.ts_LeftMap.Size = New System.Drawing.Size(58, 48)
        Me.ts_LeftMap.Text = "Left Map"
        Me.ts_LeftMap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 51)
        '
        'ts_MapSweep
        '
        Me.ts_MapSweep.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SweepAttachmentsToolStripMenuItem, Me.SweepBoundariesToolStripMenuItem, Me.SweepBulletsToolStripMenuItem, Me.SweepCallOutsToolStripMenuItem, Me.SweepFormulasToolStripMenuItem, Me.SweepHyperlinksToolStripMenuItem, Me.SweepIconsToolStripMenuItem, Me.SweepImagesToolStripMenuItem, Me.SweepNotesToolStripMenuItem, Me.SweepPropertiesToolStripMenuItem, Me.SweepRelationshipsToolStripMenuItem, Me.SweepReseourcesToolStripMenuItem, Me.SweepReviewCommenstToolStripMenuItem, Me.SweepTasksToolStripMenuItem})
        Me.ts_MapSweep.Image = My.Resources.Resources.Map_Sweep_32_New
        Me.ts_MapSweep.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_MapSweep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_MapSweep.Name = "ts_MapSweep"
        Me.ts_MapSweep.Size = New System.Drawing.Size(84, 48)
        Me.ts_MapSweep.Text = "Map Sweep"
        Me.ts_MapSweep.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SweepAttachmentsToolStripMenuItem
        '
        Me.SweepAttachmentsToolStripMenuItem.Image = My.Resources.Resources.SweepAttachments
        Me.SweepAttachmentsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepAttachmentsToolStripMenuItem.Name = "SweepAttachmentsToolStripMenuItem"
        Me.SweepAttachmentsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepAttachmentsToolStripMenuItem.Text = "Sweep Attachments"
        '
        'SweepBoundariesToolStripMenuItem
        '
        Me.SweepBoundariesToolStripMenuItem.Image = My.Resources.Resources.SweepBoundary
        Me.SweepBoundariesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepBoundariesToolStripMenuItem.Name = "SweepBoundariesToolStripMenuItem"
        Me.SweepBoundariesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepBoundariesToolStripMenuItem.Text = "Sweep Boundaries"
        '
        'SweepBulletsToolStripMenuItem
        '
        Me.SweepBulletsToolStripMenuItem.Image = My.Resources.Resources.SweepBullets
        Me.SweepBulletsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepBulletsToolStripMenuItem.Name = "SweepBulletsToolStripMenuItem"
        Me.SweepBulletsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepBulletsToolStripMenuItem.Text = "Sweep Bullets"
        '
        'SweepCallOutsToolStripMenuItem
        '
        Me.SweepCallOutsToolStripMenuItem.Image = My.Resources.Resources.SweepCallOuts
        Me.SweepCallOutsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepCallOutsToolStripMenuItem.Name = "SweepCallOutsToolStripMenuItem"
        Me.SweepCallOutsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepCallOutsToolStripMenuItem.Text = "Sweep Call-Outs"
        '
        'SweepFormulasToolStripMenuItem
        '
        Me.SweepFormulasToolStripMenuItem.Image = My.Resources.Resources.Copy_Formulas_16
        Me.SweepFormulasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepFormulasToolStripMenuItem.Name = "SweepFormulasToolStripMenuItem"
        Me.SweepFormulasToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepFormulasToolStripMenuItem.Text = "Sweep Formulas"
        '
        'SweepHyperlinksToolStripMenuItem
        '
        Me.SweepHyperlinksToolStripMenuItem.Image = My.Resources.Resources.SweepHyperlinks
        Me.SweepHyperlinksToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepHyperlinksToolStripMenuItem.Name = "SweepHyperlinksToolStripMenuItem"
        Me.SweepHyperlinksToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepHyperlinksToolStripMenuItem.Text = "Sweep Hyperlinks"
        '
        'SweepIconsToolStripMenuItem
        '
        Me.SweepIconsToolStripMenuItem.Image = My.Resources.Resources.SweepIcons
        Me.SweepIconsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepIconsToolStripMenuItem.Name = "SweepIconsToolStripMenuItem"
        Me.SweepIconsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepIconsToolStripMenuItem.Text = "Sweep Icons"
        '
        'SweepImagesToolStripMenuItem
        '
        Me.SweepImagesToolStripMenuItem.Image = My.Resources.Resources.SweepImages
        Me.SweepImagesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepImagesToolStripMenuItem.Name = "SweepImagesToolStripMenuItem"
        Me.SweepImagesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepImagesToolStripMenuItem.Text = "Sweep Images"
        '
        'SweepNotesToolStripMenuItem
        '
        Me.SweepNotesToolStripMenuItem.Image = My.Resources.Resources.SweepNotes
        Me.SweepNotesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepNotesToolStripMenuItem.Name = "SweepNotesToolStripMenuItem"
        Me.SweepNotesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepNotesToolStripMenuItem.Text = "Sweep Notes"
        '
        'SweepPropertiesToolStripMenuItem
        '
        Me.SweepPropertiesToolStripMenuItem.Image = My.Resources.Resources.Copy_Properties_16
        Me.SweepPropertiesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepPropertiesToolStripMenuItem.Name = "SweepPropertiesToolStripMenuItem"
        Me.SweepPropertiesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepPropertiesToolStripMenuItem.Text = "Sweep Properties"
        '
        'SweepRelationshipsToolStripMenuItem
        '
        Me.SweepRelationshipsToolStripMenuItem.Image = My.Resources.Resources.SweepRelationship
        Me.SweepRelationshipsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepRelationshipsToolStripMenuItem.Name = "SweepRelationshipsToolStripMenuItem"
        Me.SweepRelationshipsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepRelationshipsToolStripMenuItem.Text = "Sweep Relationships"
        '
        'SweepReseourcesToolStripMenuItem
        '
        Me.SweepReseourcesToolStripMenuItem.Image = My.Resources.Resources.SweepResources
        Me.SweepReseourcesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepReseourcesToolStripMenuItem.Name = "SweepReseourcesToolStripMenuItem"
        Me.SweepReseourcesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepReseourcesToolStripMenuItem.Text = "Sweep Resources"
        '
        'SweepReviewCommenstToolStripMenuItem
        '
        Me.SweepReviewCommenstToolStripMenuItem.Image = My.Resources.Resources.SweepReviews
        Me.SweepReviewCommenstToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepReviewCommenstToolStripMenuItem.Name = "SweepReviewCommenstToolStripMenuItem"
        Me.SweepReviewCommenstToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepReviewCommenstToolStripMenuItem.Text = "Sweep Review Comments"
        '
        'SweepTasksToolStripMenuItem
        '
        Me.SweepTasksToolStripMenuItem.Image = My.Resources.Resources.SweepTasks
        Me.SweepTasksToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SweepTasksToolStripMenuItem.Name = "SweepTasksToolStripMenuItem"
        Me.SweepTasksToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SweepTasksToolStripMenuItem.Text = "Sweep Tasks"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 51)
        '
        'ts_MapActions_Exit
        '
        Me.ts_MapActions_Exit.Image = My.Resources.Resources.door_exit1
        Me.ts_MapActions_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_MapActions_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_MapActions_Exit.Name = "ts_MapActions_Exit"
        Me.ts_MapActions_Exit.Size = New System.Drawing.Size(40, 48)
        Me.ts_MapActions_Exit.Text = "Close"
        Me.ts_MapActions_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frm_MapActions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(215, 69)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_MapActions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Map Actions"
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
    Friend WithEvents ts_MapActions_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_LeftMap As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_MapSweep As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SweepAttachmentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepBoundariesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepBulletsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepCallOutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepFormulasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepHyperlinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepRelationshipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepReseourcesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepReviewCommenstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SweepTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
