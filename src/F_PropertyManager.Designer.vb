<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_PropertyManager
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxPropertyList = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNewPropertyName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbxPropertyType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.cbxSelectionOnly = New System.Windows.Forms.CheckBox()
        Me.cbVisible = New System.Windows.Forms.CheckBox()
        Me.gbFormat = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudDecimal = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCurrencySymbol = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudMinInteger = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nudMaxInteger = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nudTextMax = New System.Windows.Forms.NumericUpDown()
        Me.cbFileLink = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMask = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtLiteral = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtValidChars = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtListOptions = New System.Windows.Forms.TextBox()
        Me.cbAllowEdit = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnColour = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.gbFormat.SuspendLayout()
        CType(Me.nudDecimal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinInteger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxInteger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(496, 30)
        Me.Label3.Text = "Property Manager"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(465, 42)
        Me.Label4.Text = "Choose a Property, then change its name, type, format or value and press Apply, or press Delete to remove it. Leave the value empty to keep each Topic's own value."
        Me.Label4.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.Text = "Property:"
        Me.Label1.TabIndex = 2
        '
        'cbxPropertyList
        '
        Me.cbxPropertyList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPropertyList.FormattingEnabled = True
        Me.cbxPropertyList.Location = New System.Drawing.Point(150, 88)
        Me.cbxPropertyList.Name = "cbxPropertyList"
        Me.cbxPropertyList.Size = New System.Drawing.Size(330, 21)
        Me.cbxPropertyList.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.Text = "New Name:"
        Me.Label2.TabIndex = 4
        '
        'txtNewPropertyName
        '
        Me.txtNewPropertyName.Location = New System.Drawing.Point(150, 144)
        Me.txtNewPropertyName.Name = "txtNewPropertyName"
        Me.txtNewPropertyName.Size = New System.Drawing.Size(330, 21)
        Me.txtNewPropertyName.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.Text = "Type:"
        Me.Label5.TabIndex = 6
        '
        'cbxPropertyType
        '
        Me.cbxPropertyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPropertyType.FormattingEnabled = True
        Me.cbxPropertyType.Items.AddRange(New Object() {"Text", "Multiline Text", "Number", "Currency", "Percentage", "Integer", "List", "Masked Field", "Date", "Time", "Date and Time", "Boolean", "File / Folder", "Colour"})
        Me.cbxPropertyType.Location = New System.Drawing.Point(150, 172)
        Me.cbxPropertyType.Name = "cbxPropertyType"
        Me.cbxPropertyType.Size = New System.Drawing.Size(330, 21)
        Me.cbxPropertyType.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.Text = "New Value:"
        Me.Label6.TabIndex = 8
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(150, 200)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(330, 21)
        Me.txtValue.TabIndex = 9
        '
        'cbxSelectionOnly
        '
        Me.cbxSelectionOnly.AutoSize = True
        Me.cbxSelectionOnly.Location = New System.Drawing.Point(18, 116)
        Me.cbxSelectionOnly.Name = "cbxSelectionOnly"
        Me.cbxSelectionOnly.Size = New System.Drawing.Size(300, 17)
        Me.cbxSelectionOnly.Text = "Manage Properties in selected Topics only"
        Me.cbxSelectionOnly.UseVisualStyleBackColor = True
        Me.cbxSelectionOnly.TabIndex = 10
        '
        'cbVisible
        '
        Me.cbVisible.AutoSize = True
        Me.cbVisible.Checked = True
        Me.cbVisible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbVisible.Location = New System.Drawing.Point(18, 228)
        Me.cbVisible.Name = "cbVisible"
        Me.cbVisible.Size = New System.Drawing.Size(200, 17)
        Me.cbVisible.Text = "Show Property in the Map"
        Me.cbVisible.UseVisualStyleBackColor = True
        Me.cbVisible.TabIndex = 11
        '
        'gbFormat
        '
        Me.gbFormat.Controls.Add(Me.btnColour)
        Me.gbFormat.Controls.Add(Me.Label16)
        Me.gbFormat.Controls.Add(Me.cbAllowEdit)
        Me.gbFormat.Controls.Add(Me.txtListOptions)
        Me.gbFormat.Controls.Add(Me.Label15)
        Me.gbFormat.Controls.Add(Me.txtValidChars)
        Me.gbFormat.Controls.Add(Me.Label14)
        Me.gbFormat.Controls.Add(Me.txtLiteral)
        Me.gbFormat.Controls.Add(Me.Label13)
        Me.gbFormat.Controls.Add(Me.txtMask)
        Me.gbFormat.Controls.Add(Me.Label12)
        Me.gbFormat.Controls.Add(Me.cbFileLink)
        Me.gbFormat.Controls.Add(Me.nudTextMax)
        Me.gbFormat.Controls.Add(Me.Label11)
        Me.gbFormat.Controls.Add(Me.nudMaxInteger)
        Me.gbFormat.Controls.Add(Me.Label10)
        Me.gbFormat.Controls.Add(Me.nudMinInteger)
        Me.gbFormat.Controls.Add(Me.Label9)
        Me.gbFormat.Controls.Add(Me.txtCurrencySymbol)
        Me.gbFormat.Controls.Add(Me.Label8)
        Me.gbFormat.Controls.Add(Me.nudDecimal)
        Me.gbFormat.Controls.Add(Me.Label7)
        Me.gbFormat.Location = New System.Drawing.Point(15, 252)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Size = New System.Drawing.Size(465, 252)
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Format"
        Me.gbFormat.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.Text = "Decimal Places:"
        Me.Label7.TabIndex = 13
        '
        'nudDecimal
        '
        Me.nudDecimal.Location = New System.Drawing.Point(125, 22)
        Me.nudDecimal.Name = "nudDecimal"
        Me.nudDecimal.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDecimal.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudDecimal.Size = New System.Drawing.Size(80, 20)
        Me.nudDecimal.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(230, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.Text = "Currency Symbol:"
        Me.Label8.TabIndex = 15
        '
        'txtCurrencySymbol
        '
        Me.txtCurrencySymbol.Location = New System.Drawing.Point(345, 22)
        Me.txtCurrencySymbol.Name = "txtCurrencySymbol"
        Me.txtCurrencySymbol.Size = New System.Drawing.Size(80, 20)
        Me.txtCurrencySymbol.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.Text = "Minimum Integer:"
        Me.Label9.TabIndex = 17
        '
        'nudMinInteger
        '
        Me.nudMinInteger.Location = New System.Drawing.Point(125, 50)
        Me.nudMinInteger.Name = "nudMinInteger"
        Me.nudMinInteger.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.nudMinInteger.Minimum = New Decimal(New Integer() {2147483647, 0, 0, -2147483648})
        Me.nudMinInteger.Size = New System.Drawing.Size(80, 20)
        Me.nudMinInteger.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(230, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.Text = "Maximum Integer:"
        Me.Label10.TabIndex = 19
        '
        'nudMaxInteger
        '
        Me.nudMaxInteger.Location = New System.Drawing.Point(345, 50)
        Me.nudMaxInteger.Name = "nudMaxInteger"
        Me.nudMaxInteger.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.nudMaxInteger.Minimum = New Decimal(New Integer() {2147483647, 0, 0, -2147483648})
        Me.nudMaxInteger.Size = New System.Drawing.Size(80, 20)
        Me.nudMaxInteger.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 13)
        Me.Label11.Text = "Max Text Length:"
        Me.Label11.TabIndex = 21
        '
        'nudTextMax
        '
        Me.nudTextMax.Location = New System.Drawing.Point(125, 78)
        Me.nudTextMax.Name = "nudTextMax"
        Me.nudTextMax.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.nudTextMax.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudTextMax.Size = New System.Drawing.Size(80, 20)
        Me.nudTextMax.TabIndex = 22
        '
        'cbFileLink
        '
        Me.cbFileLink.AutoSize = True
        Me.cbFileLink.Checked = True
        Me.cbFileLink.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFileLink.Location = New System.Drawing.Point(233, 79)
        Me.cbFileLink.Name = "cbFileLink"
        Me.cbFileLink.Size = New System.Drawing.Size(220, 17)
        Me.cbFileLink.Text = "Link to a File (unticked: a Folder)"
        Me.cbFileLink.UseVisualStyleBackColor = True
        Me.cbFileLink.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.Text = "Mask:"
        Me.Label12.TabIndex = 24
        '
        'txtMask
        '
        Me.txtMask.Location = New System.Drawing.Point(125, 106)
        Me.txtMask.Name = "txtMask"
        Me.txtMask.Size = New System.Drawing.Size(300, 20)
        Me.txtMask.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 13)
        Me.Label13.Text = "Literal:"
        Me.Label13.TabIndex = 26
        '
        'txtLiteral
        '
        Me.txtLiteral.Location = New System.Drawing.Point(125, 134)
        Me.txtLiteral.Name = "txtLiteral"
        Me.txtLiteral.Size = New System.Drawing.Size(80, 20)
        Me.txtLiteral.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(230, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 13)
        Me.Label14.Text = "Valid Characters:"
        Me.Label14.TabIndex = 28
        '
        'txtValidChars
        '
        Me.txtValidChars.Location = New System.Drawing.Point(345, 134)
        Me.txtValidChars.Name = "txtValidChars"
        Me.txtValidChars.Size = New System.Drawing.Size(80, 20)
        Me.txtValidChars.TabIndex = 29
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.Text = "List Options:"
        Me.Label15.TabIndex = 30
        '
        'txtListOptions
        '
        Me.txtListOptions.Location = New System.Drawing.Point(125, 162)
        Me.txtListOptions.Name = "txtListOptions"
        Me.txtListOptions.Multiline = True
        Me.txtListOptions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtListOptions.Size = New System.Drawing.Size(200, 56)
        Me.txtListOptions.TabIndex = 31
        '
        'cbAllowEdit
        '
        Me.cbAllowEdit.AutoSize = True
        Me.cbAllowEdit.Location = New System.Drawing.Point(345, 164)
        Me.cbAllowEdit.Name = "cbAllowEdit"
        Me.cbAllowEdit.Size = New System.Drawing.Size(80, 17)
        Me.cbAllowEdit.Text = "Allow Edit"
        Me.cbAllowEdit.UseVisualStyleBackColor = True
        Me.cbAllowEdit.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 226)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 13)
        Me.Label16.Text = "Colour:"
        Me.Label16.TabIndex = 33
        '
        'btnColour
        '
        Me.btnColour.BackColor = System.Drawing.Color.White
        Me.btnColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColour.Location = New System.Drawing.Point(125, 222)
        Me.btnColour.Name = "btnColour"
        Me.btnColour.Size = New System.Drawing.Size(80, 22)
        Me.btnColour.UseVisualStyleBackColor = False
        Me.btnColour.TabIndex = 34
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Location = New System.Drawing.Point(15, 514)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(104, 30)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.TabIndex = 35
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(272, 514)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 30)
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        Me.btnClose.TabIndex = 36
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnApply.Enabled = False
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApply.ForeColor = System.Drawing.Color.White
        Me.btnApply.Location = New System.Drawing.Point(376, 514)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(104, 30)
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = False
        Me.btnApply.TabIndex = 37
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnApply)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.gbFormat)
        Me.Panel1.Controls.Add(Me.cbVisible)
        Me.Panel1.Controls.Add(Me.cbxSelectionOnly)
        Me.Panel1.Controls.Add(Me.txtValue)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cbxPropertyType)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtNewPropertyName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbxPropertyList)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(498, 556)
        Me.Panel1.TabIndex = 0
        '
        'F_PropertyManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(498, 556)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "F_PropertyManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Property Manager"
        Me.TopMost = True
        CType(Me.nudDecimal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinInteger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxInteger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormat.ResumeLayout(False)
        Me.gbFormat.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxPropertyList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewPropertyName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxPropertyType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents cbxSelectionOnly As System.Windows.Forms.CheckBox
    Friend WithEvents cbVisible As System.Windows.Forms.CheckBox
    Friend WithEvents gbFormat As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudDecimal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCurrencySymbol As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudMinInteger As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nudMaxInteger As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudTextMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbFileLink As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMask As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLiteral As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtValidChars As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtListOptions As System.Windows.Forms.TextBox
    Friend WithEvents cbAllowEdit As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnColour As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
