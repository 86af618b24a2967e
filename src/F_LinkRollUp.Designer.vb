<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_LinkRollUp
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxRemoveOriginals = New System.Windows.Forms.CheckBox()
        Me.cbxAttachments = New System.Windows.Forms.CheckBox()
        Me.cbxHyperlinks = New System.Windows.Forms.CheckBox()
        Me.btnRollUp = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btnRollUp)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 173)
        Me.Panel1.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cbxRemoveOriginals)
        Me.GroupBox1.Controls.Add(Me.cbxAttachments)
        Me.GroupBox1.Controls.Add(Me.cbxHyperlinks)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 101)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Items to Roll-up"
        '
        'cbxRemoveOriginals
        '
        Me.cbxRemoveOriginals.AutoSize = True
        Me.cbxRemoveOriginals.Location = New System.Drawing.Point(17, 53)
        Me.cbxRemoveOriginals.Name = "cbxRemoveOriginals"
        Me.cbxRemoveOriginals.Size = New System.Drawing.Size(167, 17)
        Me.cbxRemoveOriginals.TabIndex = 4
        Me.cbxRemoveOriginals.Text = "Remove Originals from Topics"
        Me.cbxRemoveOriginals.UseVisualStyleBackColor = True
        '
        'cbxAttachments
        '
        Me.cbxAttachments.AutoSize = True
        Me.cbxAttachments.Location = New System.Drawing.Point(134, 30)
        Me.cbxAttachments.Name = "cbxAttachments"
        Me.cbxAttachments.Size = New System.Drawing.Size(121, 17)
        Me.cbxAttachments.TabIndex = 3
        Me.cbxAttachments.Text = "Roll-up Attachments"
        Me.cbxAttachments.UseVisualStyleBackColor = True
        '
        'cbxHyperlinks
        '
        Me.cbxHyperlinks.AutoSize = True
        Me.cbxHyperlinks.Checked = True
        Me.cbxHyperlinks.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxHyperlinks.Location = New System.Drawing.Point(17, 30)
        Me.cbxHyperlinks.Name = "cbxHyperlinks"
        Me.cbxHyperlinks.Size = New System.Drawing.Size(111, 17)
        Me.cbxHyperlinks.TabIndex = 2
        Me.cbxHyperlinks.Text = "Roll-up Hyperlinks"
        Me.cbxHyperlinks.UseVisualStyleBackColor = True
        '
        'btnRollUp
        '
        Me.btnRollUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRollUp.Appearance = CType(8, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnRollUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnRollUp.BeforeTouchSize = New System.Drawing.Size(75, 25)
        Me.btnRollUp.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRollUp.ForeColor = System.Drawing.Color.White
        Me.btnRollUp.IsBackStageButton = False
        Me.btnRollUp.Location = New System.Drawing.Point(182, 135)
        Me.btnRollUp.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnRollUp.Name = "btnRollUp"
        Me.btnRollUp.Size = New System.Drawing.Size(75, 25)
        Me.btnRollUp.TabIndex = 14
        Me.btnRollUp.Text = "Roll-Up"
        Me.ToolTip1.SetToolTip(Me.btnRollUp, "Insert the recording into the selected Map Topic.")
        Me.btnRollUp.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = CType(8, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(75, 25)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(102, 135)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this dialog.")
        Me.btnClose.UseVisualStyle = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(268, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Link/Attachment Roll-up"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.UseWaitCursor = True
        '
        'F_LinkRollUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(270, 173)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "F_LinkRollUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Link Roll-up"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxRemoveOriginals As System.Windows.Forms.CheckBox
    Friend WithEvents cbxAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHyperlinks As System.Windows.Forms.CheckBox
    Friend WithEvents btnRollUp As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
