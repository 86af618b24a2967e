<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TopicPrefix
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
    'It Is possible To modify it using the Windows Form Designer.  
    'Do Not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TopicPrefix))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbxSelection = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nupNumberOfTopics = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboPrefixStyle = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.btnFilter = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nupNumberOfTopics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btnFilter)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(568, 554)
        Me.Panel1.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbxSelection)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.nupNumberOfTopics)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 329)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(555, 155)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "New Topic(s) or Current Selection"
        '
        'cbxSelection
        '
        Me.cbxSelection.AutoSize = True
        Me.cbxSelection.Checked = True
        Me.cbxSelection.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxSelection.Location = New System.Drawing.Point(159, 109)
        Me.cbxSelection.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxSelection.Name = "cbxSelection"
        Me.cbxSelection.Size = New System.Drawing.Size(159, 24)
        Me.cbxSelection.TabIndex = 19
        Me.cbxSelection.Text = "Apply to selection"
        Me.cbxSelection.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Location = New System.Drawing.Point(9, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(534, 78)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Use the Num Up/Down control to set the number of new Topics to generate or check " &
    "the Apply to selection check box to apply to currently selected Topic(s)."
        '
        'nupNumberOfTopics
        '
        Me.nupNumberOfTopics.Location = New System.Drawing.Point(18, 108)
        Me.nupNumberOfTopics.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nupNumberOfTopics.Name = "nupNumberOfTopics"
        Me.nupNumberOfTopics.Size = New System.Drawing.Size(94, 26)
        Me.nupNumberOfTopics.TabIndex = 18
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cboPrefixStyle)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 206)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(555, 114)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Set Indexing Style"
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Location = New System.Drawing.Point(14, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(530, 34)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Using the drop-down, select the desired indexing of the prefix."
        '
        'cboPrefixStyle
        '
        Me.cboPrefixStyle.FormattingEnabled = True
        Me.cboPrefixStyle.Items.AddRange(New Object() {"A, B, C, ...", "a, b, c, ...", "1, 2, 3, ...", ".1, .2, .3, ...", ".01, .02, .03, ...", "i, ii, iii, ...", "I, II, III, ..."})
        Me.cboPrefixStyle.Location = New System.Drawing.Point(18, 63)
        Me.cboPrefixStyle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboPrefixStyle.Name = "cboPrefixStyle"
        Me.cboPrefixStyle.Size = New System.Drawing.Size(199, 28)
        Me.cboPrefixStyle.TabIndex = 20
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPrefix)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 43)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(555, 158)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Prefix Format"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(14, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 80)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'txtPrefix
        '
        Me.txtPrefix.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrefix.Location = New System.Drawing.Point(18, 109)
        Me.txtPrefix.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(523, 26)
        Me.txtPrefix.TabIndex = 16
        Me.txtPrefix.Text = "<-%%->"
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2016
        Me.btnFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnFilter.BeforeTouchSize = New System.Drawing.Size(112, 35)
        Me.btnFilter.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFilter.ForeColor = System.Drawing.Color.White
        Me.btnFilter.IsBackStageButton = False
        Me.btnFilter.Location = New System.Drawing.Point(436, 499)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFilter.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(112, 35)
        Me.btnFilter.TabIndex = 13
        Me.btnFilter.Text = "Apply"
        Me.btnFilter.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2016
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 35)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(315, 499)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 35)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(566, 38)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Topic Prefix"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F_TopicPrefix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(568, 554)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "F_TopicPrefix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "F_TopicPrefix"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nupNumberOfTopics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnFilter As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPrefix As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cboPrefixStyle As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents nupNumberOfTopics As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cbxSelection As CheckBox
End Class
