Namespace Capabilities.MultiDependency
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_MultiDependency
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbManyToOne = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.rbOneToMany = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.btnSet = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.cbxDependencyType = New Syncfusion.Windows.Forms.Tools.ComboBoxAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.rbManyToOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbOneToMany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDependencyType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rbManyToOne)
        Me.Panel1.Controls.Add(Me.rbOneToMany)
        Me.Panel1.Controls.Add(Me.btnSet)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.cbxDependencyType)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(378, 243)
        Me.Panel1.TabIndex = 7
        '
        'rbManyToOne
        '
        Me.rbManyToOne.BeforeTouchSize = New System.Drawing.Size(142, 32)
        Me.rbManyToOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbManyToOne.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.rbManyToOne.Location = New System.Drawing.Point(194, 146)
        Me.rbManyToOne.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbManyToOne.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.rbManyToOne.Name = "rbManyToOne"
        Me.rbManyToOne.Size = New System.Drawing.Size(142, 32)
        Me.rbManyToOne.Style = Syncfusion.Windows.Forms.Tools.RadioButtonAdvStyle.Metro
        Me.rbManyToOne.TabIndex = 13
        Me.rbManyToOne.TabStop = False
        Me.rbManyToOne.Text = "Many to One"
        Me.rbManyToOne.ThemesEnabled = False
        '
        'rbOneToMany
        '
        Me.rbOneToMany.BeforeTouchSize = New System.Drawing.Size(142, 32)
        Me.rbOneToMany.Checked = True
        Me.rbOneToMany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOneToMany.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.rbOneToMany.Location = New System.Drawing.Point(42, 146)
        Me.rbOneToMany.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbOneToMany.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.rbOneToMany.Name = "rbOneToMany"
        Me.rbOneToMany.Size = New System.Drawing.Size(142, 32)
        Me.rbOneToMany.Style = Syncfusion.Windows.Forms.Tools.RadioButtonAdvStyle.Metro
        Me.rbOneToMany.TabIndex = 12
        Me.rbOneToMany.Text = "One to Many"
        Me.rbOneToMany.ThemesEnabled = False
        '
        'btnSet
        '
        Me.btnSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSet.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnSet.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnSet.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSet.ForeColor = System.Drawing.Color.White
        Me.btnSet.IsBackStageButton = False
        Me.btnSet.Location = New System.Drawing.Point(247, 190)
        Me.btnSet.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSet.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(112, 34)
        Me.btnSet.TabIndex = 11
        Me.btnSet.Text = "Set"
        Me.btnSet.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(125, 190)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'cbxDependencyType
        '
        Me.cbxDependencyType.BackColor = System.Drawing.Color.White
        Me.cbxDependencyType.BeforeTouchSize = New System.Drawing.Size(335, 28)
        Me.cbxDependencyType.Border3DStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.cbxDependencyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDependencyType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDependencyType.Items.AddRange(New Object() {"Start->Finish", "Finish->Start", "Start->Start", "Finish->Finish"})
        Me.cbxDependencyType.Location = New System.Drawing.Point(22, 105)
        Me.cbxDependencyType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDependencyType.MaxDropDownItems = 4
        Me.cbxDependencyType.Name = "cbxDependencyType"
        Me.cbxDependencyType.Size = New System.Drawing.Size(335, 28)
        Me.cbxDependencyType.Style = Syncfusion.Windows.Forms.VisualStyle.Metro
        Me.cbxDependencyType.TabIndex = 9
        Me.cbxDependencyType.Text = "Start->Finish"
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
        Me.Label3.Size = New System.Drawing.Size(376, 38)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Set Multi-Dependency"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(18, 51)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(341, 48)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Choose the Dependency Type you wish to set for the selected Topics."
        '
        'F_MultiDependency
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(378, 243)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "F_MultiDependency"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sort by Property"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        CType(Me.rbManyToOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbOneToMany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDependencyType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxDependencyType As Syncfusion.Windows.Forms.Tools.ComboBoxAdv
    Friend WithEvents btnSet As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents rbManyToOne As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
    Friend WithEvents rbOneToMany As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
End Class
End Namespace
