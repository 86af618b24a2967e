<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImportsExportsMenu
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
        Me.ImportsExportsToolStrip = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ts_OutlookMailMap = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_ImageExport = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImageExportPowerPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExportWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_QuickPDF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_ImportExport_Exit = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImportsExportsToolStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImportsExportsToolStrip
        '
        Me.ImportsExportsToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ImportsExportsToolStrip.CaptionAlignment = Syncfusion.Windows.Forms.Tools.CaptionAlignment.Far
        Me.ImportsExportsToolStrip.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ImportsExportsToolStrip.CaptionStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionStyle)
        Me.ImportsExportsToolStrip.CaptionTextStyle = CType(2, Syncfusion.Windows.Forms.Tools.CaptionTextStyle)
        Me.ImportsExportsToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImportsExportsToolStrip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ImportsExportsToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ImportsExportsToolStrip.Image = Nothing
        Me.ImportsExportsToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ImportsExportsToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_OutlookMailMap, Me.ToolStripSeparator2, Me.ts_ImageExport, Me.ToolStripSeparator3, Me.ts_QuickPDF, Me.ToolStripSeparator1, Me.ts_ImportExport_Exit})
        Me.ImportsExportsToolStrip.LauncherStyle = CType(3, Syncfusion.Windows.Forms.Tools.LauncherStyle)
        Me.ImportsExportsToolStrip.Location = New System.Drawing.Point(0, 22)
        Me.ImportsExportsToolStrip.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ImportsExportsToolStrip.Name = "ImportsExportsToolStrip"
        Me.ImportsExportsToolStrip.Office12Mode = False
        Me.ImportsExportsToolStrip.OfficeColorScheme = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme)
        Me.ImportsExportsToolStrip.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ImportsExportsToolStrip.ShowCaption = False
        Me.ImportsExportsToolStrip.ShowItemToolTips = True
        Me.ImportsExportsToolStrip.ShowLauncher = False
        Me.ImportsExportsToolStrip.Size = New System.Drawing.Size(511, 92)
        Me.ImportsExportsToolStrip.TabIndex = 1
        Me.ImportsExportsToolStrip.Text = "Map Navigation"
        Me.ImportsExportsToolStrip.VisualStyle = CType(1, Syncfusion.Windows.Forms.Tools.ToolStripExStyle)
        '
        'ts_OutlookMailMap
        '
        Me.ts_OutlookMailMap.Image = My.Resources.Resources.OutMap_32
        Me.ts_OutlookMailMap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_OutlookMailMap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_OutlookMailMap.Name = "ts_OutlookMailMap"
        Me.ts_OutlookMailMap.Size = New System.Drawing.Size(160, 83)
        Me.ts_OutlookMailMap.Text = "Outlook Mail Map"
        Me.ts_OutlookMailMap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 88)
        '
        'ts_ImageExport
        '
        Me.ts_ImageExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageExportPowerPointToolStripMenuItem, Me.ImageExportWordToolStripMenuItem})
        Me.ts_ImageExport.Image = My.Resources.Resources.Image_Export_32_New
        Me.ts_ImageExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_ImageExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_ImageExport.Name = "ts_ImageExport"
        Me.ts_ImageExport.Size = New System.Drawing.Size(139, 83)
        Me.ts_ImageExport.Text = "Image Export"
        Me.ts_ImageExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImageExportPowerPointToolStripMenuItem
        '
        Me.ImageExportPowerPointToolStripMenuItem.Image = My.Resources.Resources.PowerPoint_icon
        Me.ImageExportPowerPointToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImageExportPowerPointToolStripMenuItem.Name = "ImageExportPowerPointToolStripMenuItem"
        Me.ImageExportPowerPointToolStripMenuItem.Size = New System.Drawing.Size(323, 34)
        Me.ImageExportPowerPointToolStripMenuItem.Text = "Image Export (PowerPoint)"
        '
        'ImageExportWordToolStripMenuItem
        '
        Me.ImageExportWordToolStripMenuItem.Image = My.Resources.Resources.Word_icon
        Me.ImageExportWordToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImageExportWordToolStripMenuItem.Name = "ImageExportWordToolStripMenuItem"
        Me.ImageExportWordToolStripMenuItem.Size = New System.Drawing.Size(323, 34)
        Me.ImageExportWordToolStripMenuItem.Text = "Image Export (Word)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 88)
        '
        'ts_QuickPDF
        '
        Me.ts_QuickPDF.Image = My.Resources.Resources.Quick_PDF_32
        Me.ts_QuickPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_QuickPDF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_QuickPDF.Name = "ts_QuickPDF"
        Me.ts_QuickPDF.Size = New System.Drawing.Size(98, 83)
        Me.ts_QuickPDF.Text = "Quick PDF"
        Me.ts_QuickPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 88)
        '
        'ts_ImportExport_Exit
        '
        Me.ts_ImportExport_Exit.Image = My.Resources.Resources.door_exit1
        Me.ts_ImportExport_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_ImportExport_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_ImportExport_Exit.Name = "ts_ImportExport_Exit"
        Me.ts_ImportExport_Exit.Size = New System.Drawing.Size(79, 83)
        Me.ts_ImportExport_Exit.Text = "  Close  "
        Me.ts_ImportExport_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(511, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Imports & Exports"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ImportsExportsToolStrip)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 116)
        Me.Panel1.TabIndex = 3
        '
        'frm_ImportsExportsMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(513, 116)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ImportsExportsMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Imports & Exports"
        Me.TopMost = True
        Me.ImportsExportsToolStrip.ResumeLayout(False)
        Me.ImportsExportsToolStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImportsExportsToolStrip As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_ImportExport_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ts_OutlookMailMap As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_ImageExport As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImageExportPowerPointToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageExportWordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_QuickPDF As System.Windows.Forms.ToolStripButton
End Class
