Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcMapSweepFrm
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
        Me.components = New System.ComponentModel.Container()
        Me.cbMsBullets = New System.Windows.Forms.CheckBox()
        Me.cbMsBoundary = New System.Windows.Forms.CheckBox()
        Me.cbMsTasks = New System.Windows.Forms.CheckBox()
        Me.cbMsAttachments = New System.Windows.Forms.CheckBox()
        Me.cbMsReviews = New System.Windows.Forms.CheckBox()
        Me.cbMsImages = New System.Windows.Forms.CheckBox()
        Me.cbMsResources = New System.Windows.Forms.CheckBox()
        Me.cbMsCallOuts = New System.Windows.Forms.CheckBox()
        Me.cbMsRelationships = New System.Windows.Forms.CheckBox()
        Me.cbMsHyperlinks = New System.Windows.Forms.CheckBox()
        Me.cbMsNotes = New System.Windows.Forms.CheckBox()
        Me.cbMsIcons = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CbMsProperties = New System.Windows.Forms.CheckBox()
        Me.CbMsFormulas = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbMsBullets
        '
        Me.cbMsBullets.AutoSize = True
        Me.cbMsBullets.Location = New System.Drawing.Point(378, 110)
        Me.cbMsBullets.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsBullets.Name = "cbMsBullets"
        Me.cbMsBullets.Size = New System.Drawing.Size(83, 24)
        Me.cbMsBullets.TabIndex = 25
        Me.cbMsBullets.Text = "Bullets"
        Me.cbMsBullets.UseVisualStyleBackColor = True
        '
        'cbMsBoundary
        '
        Me.cbMsBoundary.Location = New System.Drawing.Point(201, 108)
        Me.cbMsBoundary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsBoundary.Name = "cbMsBoundary"
        Me.cbMsBoundary.Size = New System.Drawing.Size(132, 27)
        Me.cbMsBoundary.TabIndex = 22
        Me.cbMsBoundary.Text = "Boundaries"
        Me.cbMsBoundary.UseVisualStyleBackColor = True
        '
        'cbMsTasks
        '
        Me.cbMsTasks.AutoSize = True
        Me.cbMsTasks.Location = New System.Drawing.Point(201, 248)
        Me.cbMsTasks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsTasks.Name = "cbMsTasks"
        Me.cbMsTasks.Size = New System.Drawing.Size(77, 24)
        Me.cbMsTasks.TabIndex = 21
        Me.cbMsTasks.Text = "Tasks"
        Me.cbMsTasks.UseVisualStyleBackColor = True
        '
        'cbMsAttachments
        '
        Me.cbMsAttachments.AutoSize = True
        Me.cbMsAttachments.Location = New System.Drawing.Point(21, 110)
        Me.cbMsAttachments.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsAttachments.Name = "cbMsAttachments"
        Me.cbMsAttachments.Size = New System.Drawing.Size(126, 24)
        Me.cbMsAttachments.TabIndex = 12
        Me.cbMsAttachments.Text = "Attachments"
        Me.cbMsAttachments.UseVisualStyleBackColor = True
        '
        'cbMsReviews
        '
        Me.cbMsReviews.AutoSize = True
        Me.cbMsReviews.Location = New System.Drawing.Point(21, 248)
        Me.cbMsReviews.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsReviews.Name = "cbMsReviews"
        Me.cbMsReviews.Size = New System.Drawing.Size(167, 24)
        Me.cbMsReviews.TabIndex = 20
        Me.cbMsReviews.Text = "Review Comments"
        Me.cbMsReviews.UseVisualStyleBackColor = True
        '
        'cbMsImages
        '
        Me.cbMsImages.AutoSize = True
        Me.cbMsImages.Location = New System.Drawing.Point(201, 178)
        Me.cbMsImages.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsImages.Name = "cbMsImages"
        Me.cbMsImages.Size = New System.Drawing.Size(88, 24)
        Me.cbMsImages.TabIndex = 16
        Me.cbMsImages.Text = "Images"
        Me.cbMsImages.UseVisualStyleBackColor = True
        '
        'cbMsResources
        '
        Me.cbMsResources.AutoSize = True
        Me.cbMsResources.Location = New System.Drawing.Point(201, 213)
        Me.cbMsResources.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsResources.Name = "cbMsResources"
        Me.cbMsResources.Size = New System.Drawing.Size(112, 24)
        Me.cbMsResources.TabIndex = 19
        Me.cbMsResources.Text = "Resources"
        Me.cbMsResources.UseVisualStyleBackColor = True
        '
        'cbMsCallOuts
        '
        Me.cbMsCallOuts.AutoSize = True
        Me.cbMsCallOuts.Location = New System.Drawing.Point(21, 144)
        Me.cbMsCallOuts.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsCallOuts.Name = "cbMsCallOuts"
        Me.cbMsCallOuts.Size = New System.Drawing.Size(99, 24)
        Me.cbMsCallOuts.TabIndex = 13
        Me.cbMsCallOuts.Text = "Call Outs"
        Me.cbMsCallOuts.UseVisualStyleBackColor = True
        '
        'cbMsRelationships
        '
        Me.cbMsRelationships.AutoSize = True
        Me.cbMsRelationships.Location = New System.Drawing.Point(378, 213)
        Me.cbMsRelationships.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsRelationships.Name = "cbMsRelationships"
        Me.cbMsRelationships.Size = New System.Drawing.Size(131, 24)
        Me.cbMsRelationships.TabIndex = 18
        Me.cbMsRelationships.Text = "Relationships"
        Me.cbMsRelationships.UseVisualStyleBackColor = True
        '
        'cbMsHyperlinks
        '
        Me.cbMsHyperlinks.AutoSize = True
        Me.cbMsHyperlinks.Location = New System.Drawing.Point(378, 144)
        Me.cbMsHyperlinks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsHyperlinks.Name = "cbMsHyperlinks"
        Me.cbMsHyperlinks.Size = New System.Drawing.Size(108, 24)
        Me.cbMsHyperlinks.TabIndex = 14
        Me.cbMsHyperlinks.Text = "Hyperlinks"
        Me.cbMsHyperlinks.UseVisualStyleBackColor = True
        '
        'cbMsNotes
        '
        Me.cbMsNotes.AutoSize = True
        Me.cbMsNotes.Location = New System.Drawing.Point(378, 178)
        Me.cbMsNotes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsNotes.Name = "cbMsNotes"
        Me.cbMsNotes.Size = New System.Drawing.Size(77, 24)
        Me.cbMsNotes.TabIndex = 17
        Me.cbMsNotes.Text = "Notes"
        Me.cbMsNotes.UseVisualStyleBackColor = True
        '
        'cbMsIcons
        '
        Me.cbMsIcons.AutoSize = True
        Me.cbMsIcons.Location = New System.Drawing.Point(21, 178)
        Me.cbMsIcons.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMsIcons.Name = "cbMsIcons"
        Me.cbMsIcons.Size = New System.Drawing.Size(74, 24)
        Me.cbMsIcons.TabIndex = 15
        Me.cbMsIcons.Text = "Icons"
        Me.cbMsIcons.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CbMsProperties)
        Me.Panel1.Controls.Add(Me.CbMsFormulas)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cbMsBullets)
        Me.Panel1.Controls.Add(Me.cbMsBoundary)
        Me.Panel1.Controls.Add(Me.cbMsTasks)
        Me.Panel1.Controls.Add(Me.cbMsIcons)
        Me.Panel1.Controls.Add(Me.cbMsAttachments)
        Me.Panel1.Controls.Add(Me.cbMsNotes)
        Me.Panel1.Controls.Add(Me.cbMsReviews)
        Me.Panel1.Controls.Add(Me.cbMsHyperlinks)
        Me.Panel1.Controls.Add(Me.cbMsImages)
        Me.Panel1.Controls.Add(Me.cbMsRelationships)
        Me.Panel1.Controls.Add(Me.cbMsResources)
        Me.Panel1.Controls.Add(Me.cbMsCallOuts)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 358)
        Me.Panel1.TabIndex = 17
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(409, 304)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 31
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 290)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 20)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "* Properties sweep includes Formulas"
        '
        'CbMsProperties
        '
        Me.CbMsProperties.AutoSize = True
        Me.CbMsProperties.Location = New System.Drawing.Point(21, 213)
        Me.CbMsProperties.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CbMsProperties.Name = "CbMsProperties"
        Me.CbMsProperties.Size = New System.Drawing.Size(113, 24)
        Me.CbMsProperties.TabIndex = 29
        Me.CbMsProperties.Text = "Properties*"
        Me.CbMsProperties.UseVisualStyleBackColor = True
        '
        'CbMsFormulas
        '
        Me.CbMsFormulas.AutoSize = True
        Me.CbMsFormulas.Location = New System.Drawing.Point(201, 144)
        Me.CbMsFormulas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CbMsFormulas.Name = "CbMsFormulas"
        Me.CbMsFormulas.Size = New System.Drawing.Size(101, 24)
        Me.CbMsFormulas.TabIndex = 28
        Me.CbMsFormulas.Text = "Formulas"
        Me.CbMsFormulas.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(16, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(505, 54)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Choose which Topic Elements will be ""swept"" from the Map when you use the default " & _
    "Map Sweep."
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(538, 38)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Map Sweep Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UcMapSweepFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(540, 358)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "UcMapSweepFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ucMapSweepFrm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbMsBoundary As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsTasks As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsReviews As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsImages As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsResources As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsCallOuts As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsRelationships As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsHyperlinks As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsNotes As System.Windows.Forms.CheckBox
    Friend WithEvents cbMsIcons As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbMsBullets As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CbMsProperties As System.Windows.Forms.CheckBox
    Friend WithEvents CbMsFormulas As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
