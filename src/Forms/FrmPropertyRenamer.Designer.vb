Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPropertyRenamer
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxPropertyList = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNewPropertyName = New System.Windows.Forms.TextBox()
        Me.cbCheckFormulas = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnRename = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.cbxSelectionOnly = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 136)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Property:"
        '
        'cbxPropertyList
        '
        Me.cbxPropertyList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxPropertyList.FormattingEnabled = True
        Me.cbxPropertyList.Location = New System.Drawing.Point(150, 132)
        Me.cbxPropertyList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxPropertyList.Name = "cbxPropertyList"
        Me.cbxPropertyList.Size = New System.Drawing.Size(327, 28)
        Me.cbxPropertyList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 177)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "New Name:"
        '
        'txtNewPropertyName
        '
        Me.txtNewPropertyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNewPropertyName.Location = New System.Drawing.Point(150, 172)
        Me.txtNewPropertyName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNewPropertyName.Name = "txtNewPropertyName"
        Me.txtNewPropertyName.Size = New System.Drawing.Size(327, 26)
        Me.txtNewPropertyName.TabIndex = 3
        '
        'cbCheckFormulas
        '
        Me.cbCheckFormulas.AutoSize = True
        Me.cbCheckFormulas.Checked = True
        Me.cbCheckFormulas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCheckFormulas.Location = New System.Drawing.Point(22, 246)
        Me.cbCheckFormulas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbCheckFormulas.Name = "cbCheckFormulas"
        Me.cbCheckFormulas.Size = New System.Drawing.Size(245, 24)
        Me.cbCheckFormulas.TabIndex = 6
        Me.cbCheckFormulas.Text = "Rename Property in Formulas"
        Me.cbCheckFormulas.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnRename)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.cbxSelectionOnly)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtNewPropertyName)
        Me.Panel1.Controls.Add(Me.cbCheckFormulas)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbxPropertyList)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(498, 338)
        Me.Panel1.TabIndex = 7
        '
        'btnRename
        '
        Me.btnRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRename.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnRename.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnRename.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnRename.Enabled = False
        Me.btnRename.ForeColor = System.Drawing.Color.White
        Me.btnRename.IsBackStageButton = False
        Me.btnRename.Location = New System.Drawing.Point(367, 286)
        Me.btnRename.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRename.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(112, 34)
        Me.btnRename.TabIndex = 11
        Me.btnRename.Text = "Rename"
        Me.btnRename.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(245, 286)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'cbxSelectionOnly
        '
        Me.cbxSelectionOnly.AutoSize = True
        Me.cbxSelectionOnly.Location = New System.Drawing.Point(22, 212)
        Me.cbxSelectionOnly.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxSelectionOnly.Name = "cbxSelectionOnly"
        Me.cbxSelectionOnly.Size = New System.Drawing.Size(334, 24)
        Me.cbxSelectionOnly.TabIndex = 9
        Me.cbxSelectionOnly.Text = "Rename Properties in selected Topics only"
        Me.cbxSelectionOnly.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(18, 51)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(461, 72)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Choose the Property to rename from the Drop-Down menu and enter the new name. You " & _
    "can also choose whether or not to update any Formulas."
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
        Me.Label3.Size = New System.Drawing.Size(496, 38)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Property Renamer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmPropertyRenamer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(498, 338)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmPropertyRenamer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Property Renamer"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxPropertyList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewPropertyName As System.Windows.Forms.TextBox
    Friend WithEvents cbCheckFormulas As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxSelectionOnly As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnRename As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
