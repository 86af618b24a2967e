<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbCentralTopic = New System.Windows.Forms.RadioButton()
        Me.rbMainTopic = New System.Windows.Forms.RadioButton()
        Me.cbDeleteTopics = New System.Windows.Forms.CheckBox()
        Me.cbCreateLink = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSendTo = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 144)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The marked topics ("
        '
        'rbCentralTopic
        '
        Me.rbCentralTopic.AutoSize = True
        Me.rbCentralTopic.Checked = True
        Me.rbCentralTopic.Location = New System.Drawing.Point(38, 177)
        Me.rbCentralTopic.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbCentralTopic.Name = "rbCentralTopic"
        Me.rbCentralTopic.Size = New System.Drawing.Size(197, 24)
        Me.rbCentralTopic.TabIndex = 1
        Me.rbCentralTopic.TabStop = True
        Me.rbCentralTopic.Text = "Assign to Central Topic"
        Me.rbCentralTopic.UseVisualStyleBackColor = True
        '
        'rbMainTopic
        '
        Me.rbMainTopic.AutoSize = True
        Me.rbMainTopic.Location = New System.Drawing.Point(38, 212)
        Me.rbMainTopic.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbMainTopic.Name = "rbMainTopic"
        Me.rbMainTopic.Size = New System.Drawing.Size(215, 24)
        Me.rbMainTopic.TabIndex = 2
        Me.rbMainTopic.Text = "Assign to New Main Topic"
        Me.rbMainTopic.UseVisualStyleBackColor = True
        '
        'cbDeleteTopics
        '
        Me.cbDeleteTopics.AutoSize = True
        Me.cbDeleteTopics.Checked = True
        Me.cbDeleteTopics.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDeleteTopics.Location = New System.Drawing.Point(38, 246)
        Me.cbDeleteTopics.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbDeleteTopics.Name = "cbDeleteTopics"
        Me.cbDeleteTopics.Size = New System.Drawing.Size(189, 24)
        Me.cbDeleteTopics.TabIndex = 3
        Me.cbDeleteTopics.Text = "Delete Original Topics"
        Me.cbDeleteTopics.UseVisualStyleBackColor = True
        '
        'cbCreateLink
        '
        Me.cbCreateLink.AutoSize = True
        Me.cbCreateLink.Checked = True
        Me.cbCreateLink.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCreateLink.Location = New System.Drawing.Point(38, 280)
        Me.cbCreateLink.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbCreateLink.Name = "cbCreateLink"
        Me.cbCreateLink.Size = New System.Drawing.Size(231, 24)
        Me.cbCreateLink.TabIndex = 4
        Me.cbCreateLink.Text = "Create Reciprocal Hyperlink"
        Me.cbCreateLink.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnSendTo)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbCreateLink)
        Me.Panel1.Controls.Add(Me.cbDeleteTopics)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rbMainTopic)
        Me.Panel1.Controls.Add(Me.rbCentralTopic)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(531, 370)
        Me.Panel1.TabIndex = 7
        '
        'btnSendTo
        '
        Me.btnSendTo.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnSendTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnSendTo.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnSendTo.ForeColor = System.Drawing.Color.White
        Me.btnSendTo.IsBackStageButton = False
        Me.btnSendTo.Location = New System.Drawing.Point(399, 316)
        Me.btnSendTo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSendTo.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnSendTo.Name = "btnSendTo"
        Me.btnSendTo.Size = New System.Drawing.Size(112, 34)
        Me.btnSendTo.TabIndex = 8
        Me.btnSendTo.Text = "SendTo"
        Me.btnSendTo.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(278, 316)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 51)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(495, 90)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Choose whether the Topics are created on the Central Topic or a new Main Topic. Yo" & _
    "u can also choose whether to delete the original Topics and/or create a reciproca" & _
    "l hyperlink back to the source Map."
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(529, 38)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "SendTo Linked Maps"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(531, 370)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SendTo Linked Maps Options"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbCentralTopic As System.Windows.Forms.RadioButton
    Friend WithEvents rbMainTopic As System.Windows.Forms.RadioButton
    Friend WithEvents cbDeleteTopics As System.Windows.Forms.CheckBox
    Friend WithEvents cbCreateLink As System.Windows.Forms.CheckBox
    Friend WithEvents btnSendTo As Syncfusion.Windows.Forms.ButtonAdv
End Class
