<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Linking
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImportsExportsToolStrip = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ts_Linking_Exit = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ts_LinkToPdfPage = New System.Windows.Forms.ToolStripButton()
        Me.ts_LinkedMapRollUp = New System.Windows.Forms.ToolStripButton()
        Me.ts_MultiFileLinker = New System.Windows.Forms.ToolStripButton()
        Me.ts_SendToLinkedMaps = New System.Windows.Forms.ToolStripButton()
        Me.ts_HyperlinkAttachment = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1.SuspendLayout()
        Me.ImportsExportsToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ImportsExportsToolStrip)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 106)
        Me.Panel1.TabIndex = 4
        '
        'ImportsExportsToolStrip
        '
        Me.ImportsExportsToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ImportsExportsToolStrip.CaptionAlignment = Syncfusion.Windows.Forms.Tools.CaptionAlignment.Far
        Me.ImportsExportsToolStrip.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ImportsExportsToolStrip.CaptionStyle = Syncfusion.Windows.Forms.Tools.CaptionStyle.Glass
        Me.ImportsExportsToolStrip.CaptionTextStyle = Syncfusion.Windows.Forms.Tools.CaptionTextStyle.Glass
        Me.ImportsExportsToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImportsExportsToolStrip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ImportsExportsToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ImportsExportsToolStrip.Image = Nothing
        Me.ImportsExportsToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ImportsExportsToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_HyperlinkAttachment, Me.ToolStripSeparator1, Me.ts_LinkToPdfPage, Me.ToolStripSeparator2, Me.ts_LinkedMapRollUp, Me.ToolStripSeparator3, Me.ts_MultiFileLinker, Me.ToolStripSeparator4, Me.ts_SendToLinkedMaps, Me.ToolStripSeparator5, Me.ts_Linking_Exit})
        Me.ImportsExportsToolStrip.LauncherStyle = Syncfusion.Windows.Forms.Tools.LauncherStyle.Office12
        Me.ImportsExportsToolStrip.Location = New System.Drawing.Point(0, 22)
        Me.ImportsExportsToolStrip.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ImportsExportsToolStrip.Name = "ImportsExportsToolStrip"
        Me.ImportsExportsToolStrip.Office12Mode = False
        Me.ImportsExportsToolStrip.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
        Me.ImportsExportsToolStrip.Padding = New System.Windows.Forms.Padding(2)
        Me.ImportsExportsToolStrip.ShowCaption = False
        Me.ImportsExportsToolStrip.ShowItemToolTips = True
        Me.ImportsExportsToolStrip.ShowLauncher = False
        Me.ImportsExportsToolStrip.Size = New System.Drawing.Size(984, 82)
        Me.ImportsExportsToolStrip.TabIndex = 1
        Me.ImportsExportsToolStrip.Text = "Map Navigation"
        Me.ImportsExportsToolStrip.VisualStyle = Syncfusion.Windows.Forms.Tools.ToolStripExStyle.Office2007
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 78)
        '
        'ts_Linking_Exit
        '
        Me.ts_Linking_Exit.Image = Global.MAPforMindManager.My.Resources.Resources.door_exit1
        Me.ts_Linking_Exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_Linking_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_Linking_Exit.Name = "ts_Linking_Exit"
        Me.ts_Linking_Exit.Size = New System.Drawing.Size(59, 73)
        Me.ts_Linking_Exit.Text = "Close"
        Me.ts_Linking_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(984, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Linking"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ts_LinkToPdfPage
        '
        Me.ts_LinkToPdfPage.Image = Global.MAPforMindManager.My.Resources.Resources.PdfLinkToPage_32
        Me.ts_LinkToPdfPage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_LinkToPdfPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_LinkToPdfPage.Name = "ts_LinkToPdfPage"
        Me.ts_LinkToPdfPage.Size = New System.Drawing.Size(165, 73)
        Me.ts_LinkToPdfPage.Text = "Link to PDF Page #"
        Me.ts_LinkToPdfPage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ts_LinkedMapRollUp
        '
        Me.ts_LinkedMapRollUp.Image = Global.MAPforMindManager.My.Resources.Resources.MM_Map_Roll_Up_32
        Me.ts_LinkedMapRollUp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_LinkedMapRollUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_LinkedMapRollUp.Name = "ts_LinkedMapRollUp"
        Me.ts_LinkedMapRollUp.Size = New System.Drawing.Size(170, 73)
        Me.ts_LinkedMapRollUp.Text = "Linked Map Roll-up"
        Me.ts_LinkedMapRollUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ts_MultiFileLinker
        '
        Me.ts_MultiFileLinker.Image = Global.MAPforMindManager.My.Resources.Resources.Multi_File_Link_32_New
        Me.ts_MultiFileLinker.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_MultiFileLinker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_MultiFileLinker.Name = "ts_MultiFileLinker"
        Me.ts_MultiFileLinker.Size = New System.Drawing.Size(140, 73)
        Me.ts_MultiFileLinker.Text = "Multi-File Linker"
        Me.ts_MultiFileLinker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ts_SendToLinkedMaps
        '
        Me.ts_SendToLinkedMaps.Image = Global.MAPforMindManager.My.Resources.Resources.Linked_Maps_32_New
        Me.ts_SendToLinkedMaps.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_SendToLinkedMaps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_SendToLinkedMaps.Name = "ts_SendToLinkedMaps"
        Me.ts_SendToLinkedMaps.Size = New System.Drawing.Size(179, 73)
        Me.ts_SendToLinkedMaps.Text = "SendTo Linked Maps"
        Me.ts_SendToLinkedMaps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ts_HyperlinkAttachment
        '
        Me.ts_HyperlinkAttachment.Image = Global.MAPforMindManager.My.Resources.Resources.Link_To_Attachment_32_New
        Me.ts_HyperlinkAttachment.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_HyperlinkAttachment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_HyperlinkAttachment.Name = "ts_HyperlinkAttachment"
        Me.ts_HyperlinkAttachment.Size = New System.Drawing.Size(210, 73)
        Me.ts_HyperlinkAttachment.Text = "Hyperlink to Attachment"
        Me.ts_HyperlinkAttachment.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.ts_HyperlinkAttachment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 78)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 78)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 78)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 78)
        '
        'frm_Linking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(986, 106)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Linking"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Linking"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ImportsExportsToolStrip.ResumeLayout(False)
        Me.ImportsExportsToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImportsExportsToolStrip As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ts_HyperlinkAttachment As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_LinkToPdfPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_LinkedMapRollUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_MultiFileLinker As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_SendToLinkedMaps As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_Linking_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
