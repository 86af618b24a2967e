Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcFixedTopicWidthFrm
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
        Me.cbxFixedTopicWidthDefaultWidth = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cbxFixedTopicWidthImagePosition = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cbxEnableMarginAdjust = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtFixedTopicWidthTopMargin = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtFixedTopicWidthBottomMargin = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxFixedTopicWidthDefaultWidth
        '
        Me.cbxFixedTopicWidthDefaultWidth.FormattingEnabled = True
        Me.cbxFixedTopicWidthDefaultWidth.Items.AddRange(New Object() {"50 Pixels", "75 Pixels", "100 Pixels", "125 Pixels", "150 Pixels", "175 Pixels", "200 Pixels", "225 Pixels", "250 Pixels", "275 Pixels", "300 Pixels", "325 Pixels", "350 Pixels", "375 Pixels", "400 Pixels"})
        Me.cbxFixedTopicWidthDefaultWidth.Location = New System.Drawing.Point(146, 114)
        Me.cbxFixedTopicWidthDefaultWidth.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxFixedTopicWidthDefaultWidth.Name = "cbxFixedTopicWidthDefaultWidth"
        Me.cbxFixedTopicWidthDefaultWidth.Size = New System.Drawing.Size(180, 28)
        Me.cbxFixedTopicWidthDefaultWidth.TabIndex = 21
        Me.cbxFixedTopicWidthDefaultWidth.Text = "150 Pixels"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(18, 118)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(110, 20)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Default Width:"
        '
        'cbxFixedTopicWidthImagePosition
        '
        Me.cbxFixedTopicWidthImagePosition.FormattingEnabled = True
        Me.cbxFixedTopicWidthImagePosition.Items.AddRange(New Object() {"Above Text", "Below Text"})
        Me.cbxFixedTopicWidthImagePosition.Location = New System.Drawing.Point(464, 114)
        Me.cbxFixedTopicWidthImagePosition.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxFixedTopicWidthImagePosition.Name = "cbxFixedTopicWidthImagePosition"
        Me.cbxFixedTopicWidthImagePosition.Size = New System.Drawing.Size(180, 28)
        Me.cbxFixedTopicWidthImagePosition.TabIndex = 19
        Me.cbxFixedTopicWidthImagePosition.Text = "Above Text"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(336, 118)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(118, 20)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "Image Position:"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(18, 51)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(663, 54)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Choose the default settings for image alignment, margins, padding and the defaul" & _
    "t width."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.cbxEnableMarginAdjust)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.txtFixedTopicWidthTopMargin)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.txtFixedTopicWidthBottomMargin)
        Me.GroupBox5.Location = New System.Drawing.Point(22, 152)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(648, 142)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Margin Adjust"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(248, 24)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(384, 102)
        Me.Label49.TabIndex = 15
        Me.Label49.Text = "Enable Margin Adjust to automatically pad the Topic." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTE: Can cause MindMana" & _
    "ger to throw an exception on some occassions."
        '
        'cbxEnableMarginAdjust
        '
        Me.cbxEnableMarginAdjust.AutoSize = True
        Me.cbxEnableMarginAdjust.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxEnableMarginAdjust.Location = New System.Drawing.Point(20, 28)
        Me.cbxEnableMarginAdjust.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxEnableMarginAdjust.Name = "cbxEnableMarginAdjust"
        Me.cbxEnableMarginAdjust.Size = New System.Drawing.Size(94, 24)
        Me.cbxEnableMarginAdjust.TabIndex = 14
        Me.cbxEnableMarginAdjust.Text = "Enabled"
        Me.cbxEnableMarginAdjust.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(20, 100)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(113, 20)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "Bottom Margin"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(20, 62)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 20)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "Top Margin"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(196, 100)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(35, 20)
        Me.Label45.TabIndex = 13
        Me.Label45.Text = "mm"
        '
        'txtFixedTopicWidthTopMargin
        '
        Me.txtFixedTopicWidthTopMargin.Enabled = False
        Me.txtFixedTopicWidthTopMargin.Location = New System.Drawing.Point(147, 57)
        Me.txtFixedTopicWidthTopMargin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFixedTopicWidthTopMargin.Name = "txtFixedTopicWidthTopMargin"
        Me.txtFixedTopicWidthTopMargin.Size = New System.Drawing.Size(38, 26)
        Me.txtFixedTopicWidthTopMargin.TabIndex = 10
        Me.txtFixedTopicWidthTopMargin.Text = "2"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(196, 62)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 20)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "mm"
        '
        'txtFixedTopicWidthBottomMargin
        '
        Me.txtFixedTopicWidthBottomMargin.Enabled = False
        Me.txtFixedTopicWidthBottomMargin.Location = New System.Drawing.Point(147, 96)
        Me.txtFixedTopicWidthBottomMargin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFixedTopicWidthBottomMargin.Name = "txtFixedTopicWidthBottomMargin"
        Me.txtFixedTopicWidthBottomMargin.Size = New System.Drawing.Size(38, 26)
        Me.txtFixedTopicWidthBottomMargin.TabIndex = 11
        Me.txtFixedTopicWidthBottomMargin.Text = "2"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.cbxFixedTopicWidthDefaultWidth)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.cbxFixedTopicWidthImagePosition)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(699, 364)
        Me.Panel1.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(559, 310)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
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
        Me.Label1.Size = New System.Drawing.Size(697, 34)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Fixed Topic Width Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UcFixedTopicWidthFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(699, 364)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "UcFixedTopicWidthFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ucFixedTopicWidthFrm"
        Me.TopMost = True
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxFixedTopicWidthDefaultWidth As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cbxFixedTopicWidthImagePosition As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents cbxEnableMarginAdjust As System.Windows.Forms.CheckBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtFixedTopicWidthTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtFixedTopicWidthBottomMargin As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
