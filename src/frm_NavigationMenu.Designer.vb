<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_NavigationMenu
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
        Me.NavigationToolStrip = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ts_Navigation_HomeTopic = New System.Windows.Forms.ToolStripSplitButton()
        Me.SetHomeTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearHomeTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_Navigation_MapTracker = New System.Windows.Forms.ToolStripSplitButton()
        Me.AddUpdateCurrentMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToggleAutoModeOnOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_Navigation_MyMapsPlus = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_Navigation_Exit = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NavigationToolStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NavigationToolStrip
        '
        Me.NavigationToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.NavigationToolStrip.CaptionAlignment = CType(2, Syncfusion.Windows.Forms.Tools.CaptionAlignment)
        Me.NavigationToolStrip.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NavigationToolStrip.CaptionStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionStyle)
        Me.NavigationToolStrip.CaptionTextStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionTextStyle)
        Me.NavigationToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigationToolStrip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.NavigationToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.NavigationToolStrip.Image = Nothing
        Me.NavigationToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.NavigationToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_Navigation_HomeTopic, Me.ToolStripSeparator3, Me.ts_Navigation_MapTracker, Me.ToolStripSeparator4, Me.ts_Navigation_MyMapsPlus, Me.ToolStripSeparator1, Me.ts_Navigation_Exit})
        Me.NavigationToolStrip.LauncherStyle = CType(3, Syncfusion.Windows.Forms.Tools.LauncherStyle)
        Me.NavigationToolStrip.Location = New System.Drawing.Point(0, 22)
        Me.NavigationToolStrip.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NavigationToolStrip.Name = "NavigationToolStrip"
        Me.NavigationToolStrip.Office12Mode = False
        Me.NavigationToolStrip.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
        Me.NavigationToolStrip.Padding = New System.Windows.Forms.Padding(2)
        Me.NavigationToolStrip.ShowCaption = False
        Me.NavigationToolStrip.ShowItemToolTips = True
        Me.NavigationToolStrip.ShowLauncher = False
        Me.NavigationToolStrip.Size = New System.Drawing.Size(494, 82)
        Me.NavigationToolStrip.TabIndex = 1
        Me.NavigationToolStrip.Text = "Map Navigation"
        Me.NavigationToolStrip.VisualStyle = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripExStyle)
        '
        'ts_Navigation_HomeTopic
        '
        Me.ts_Navigation_HomeTopic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetHomeTopicToolStripMenuItem, Me.ClearHomeTopicToolStripMenuItem})
        Me.ts_Navigation_HomeTopic.Image = Global.MAPforMindManager.My.Resources.Resources.Home_Topic_32_New
        Me.ts_Navigation_HomeTopic.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_Navigation_HomeTopic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Navigation_HomeTopic.Name = "ts_Navigation_HomeTopic"
        Me.ts_Navigation_HomeTopic.Size = New System.Drawing.Size(128, 73)
        Me.ts_Navigation_HomeTopic.Text = "Home Topic"
        Me.ts_Navigation_HomeTopic.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SetHomeTopicToolStripMenuItem
        '
        Me.SetHomeTopicToolStripMenuItem.Image = Global.MAPforMindManager.My.Resources.Resources.BW_Set_Home_Topic_161
        Me.SetHomeTopicToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SetHomeTopicToolStripMenuItem.Name = "SetHomeTopicToolStripMenuItem"
        Me.SetHomeTopicToolStripMenuItem.Size = New System.Drawing.Size(253, 34)
        Me.SetHomeTopicToolStripMenuItem.Text = "Set Home Topic"
        '
        'ClearHomeTopicToolStripMenuItem
        '
        Me.ClearHomeTopicToolStripMenuItem.Image = Global.MAPforMindManager.My.Resources.Resources.BW_Clear_Home_Topic_16
        Me.ClearHomeTopicToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClearHomeTopicToolStripMenuItem.Name = "ClearHomeTopicToolStripMenuItem"
        Me.ClearHomeTopicToolStripMenuItem.Size = New System.Drawing.Size(253, 34)
        Me.ClearHomeTopicToolStripMenuItem.Text = "Clear Home Topic"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 78)
        '
        'ts_Navigation_MapTracker
        '
        Me.ts_Navigation_MapTracker.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddUpdateCurrentMapToolStripMenuItem, Me.ToggleAutoModeOnOffToolStripMenuItem})
        Me.ts_Navigation_MapTracker.Image = Global.MAPforMindManager.My.Resources.Resources.Map_Tracker_32_New
        Me.ts_Navigation_MapTracker.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_Navigation_MapTracker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Navigation_MapTracker.Name = "ts_Navigation_MapTracker"
        Me.ts_Navigation_MapTracker.Size = New System.Drawing.Size(128, 73)
        Me.ts_Navigation_MapTracker.Text = "Map Tracker"
        Me.ts_Navigation_MapTracker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AddUpdateCurrentMapToolStripMenuItem
        '
        Me.AddUpdateCurrentMapToolStripMenuItem.Name = "AddUpdateCurrentMapToolStripMenuItem"
        Me.AddUpdateCurrentMapToolStripMenuItem.Size = New System.Drawing.Size(327, 34)
        Me.AddUpdateCurrentMapToolStripMenuItem.Text = "Add/Update current map"
        '
        'ToggleAutoModeOnOffToolStripMenuItem
        '
        Me.ToggleAutoModeOnOffToolStripMenuItem.Name = "ToggleAutoModeOnOffToolStripMenuItem"
        Me.ToggleAutoModeOnOffToolStripMenuItem.Size = New System.Drawing.Size(327, 34)
        Me.ToggleAutoModeOnOffToolStripMenuItem.Text = "Toggle Auto-Mode On/Off"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 78)
        '
        'ts_Navigation_MyMapsPlus
        '
        Me.ts_Navigation_MyMapsPlus.Image = Global.MAPforMindManager.My.Resources.Resources.MyMapsPlus_32
        Me.ts_Navigation_MyMapsPlus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_Navigation_MyMapsPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Navigation_MyMapsPlus.Name = "ts_Navigation_MyMapsPlus"
        Me.ts_Navigation_MyMapsPlus.Size = New System.Drawing.Size(122, 73)
        Me.ts_Navigation_MyMapsPlus.Text = "MyMaps Plus"
        Me.ts_Navigation_MyMapsPlus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 78)
        '
        'ts_Navigation_Exit
        '
        Me.ts_Navigation_Exit.Image = Global.MAPforMindManager.My.Resources.Resources.door_exit1
        Me.ts_Navigation_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_Navigation_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Navigation_Exit.Name = "ts_Navigation_Exit"
        Me.ts_Navigation_Exit.Size = New System.Drawing.Size(59, 73)
        Me.ts_Navigation_Exit.Text = "Close"
        Me.ts_Navigation_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.NavigationToolStrip)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 106)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(494, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Map Navigation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_NavigationMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(496, 106)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_NavigationMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Map Navigation"
        Me.TopMost = True
        Me.NavigationToolStrip.ResumeLayout(False)
        Me.NavigationToolStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NavigationToolStrip As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ts_Navigation_HomeTopic As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_Navigation_MapTracker As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_Navigation_MyMapsPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_Navigation_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SetHomeTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearHomeTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddUpdateCurrentMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleAutoModeOnOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
