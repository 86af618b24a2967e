Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcExtendedPropertiesOptionsFrm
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
        Me.cbxExtendedPropertiesReadOnly = New System.Windows.Forms.CheckBox()
        Me.cbxAutoRemoveExtendedProperties = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxExtendedPropertiesReadOnly
        '
        Me.cbxExtendedPropertiesReadOnly.AutoSize = True
        Me.cbxExtendedPropertiesReadOnly.Location = New System.Drawing.Point(22, 126)
        Me.cbxExtendedPropertiesReadOnly.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxExtendedPropertiesReadOnly.Name = "cbxExtendedPropertiesReadOnly"
        Me.cbxExtendedPropertiesReadOnly.Size = New System.Drawing.Size(258, 24)
        Me.cbxExtendedPropertiesReadOnly.TabIndex = 1
        Me.cbxExtendedPropertiesReadOnly.Text = "Extended Properties Read-Only"
        Me.cbxExtendedPropertiesReadOnly.UseVisualStyleBackColor = True
        '
        'cbxAutoRemoveExtendedProperties
        '
        Me.cbxAutoRemoveExtendedProperties.AutoSize = True
        Me.cbxAutoRemoveExtendedProperties.Location = New System.Drawing.Point(22, 160)
        Me.cbxAutoRemoveExtendedProperties.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxAutoRemoveExtendedProperties.Name = "cbxAutoRemoveExtendedProperties"
        Me.cbxAutoRemoveExtendedProperties.Size = New System.Drawing.Size(352, 24)
        Me.cbxAutoRemoveExtendedProperties.TabIndex = 2
        Me.cbxAutoRemoveExtendedProperties.Text = "Automatically Remove Redundant Properties"
        Me.cbxAutoRemoveExtendedProperties.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbxAutoRemoveExtendedProperties)
        Me.Panel1.Controls.Add(Me.cbxExtendedPropertiesReadOnly)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(510, 248)
        Me.Panel1.TabIndex = 3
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
        Me.btnClose.Location = New System.Drawing.Point(379, 196)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(18, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(473, 70)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Choose whether you would like Extended Properties to be Read-Only and whether any" & _
    " redundant Properties should be removed automatically."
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
        Me.Label1.Size = New System.Drawing.Size(508, 38)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Extended Property Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UcExtendedPropertiesOptionsFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(510, 248)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "UcExtendedPropertiesOptionsFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ucExtendedPropertiesOptionsFrm"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxExtendedPropertiesReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents cbxAutoRemoveExtendedProperties As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
