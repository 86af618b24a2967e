Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpdateExcelProperty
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
        Me.cboSpreadsheetFile = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSpreadsheetWorkbook = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRow = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCol = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboPropertyType = New System.Windows.Forms.ComboBox()
        Me.cboCurrencySymbol = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboSelectEditProperty = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpdate = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnRemove = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 246)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Spreadsheet"
        '
        'cboSpreadsheetFile
        '
        Me.cboSpreadsheetFile.FormattingEnabled = True
        Me.cboSpreadsheetFile.Location = New System.Drawing.Point(21, 272)
        Me.cboSpreadsheetFile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboSpreadsheetFile.Name = "cboSpreadsheetFile"
        Me.cboSpreadsheetFile.Size = New System.Drawing.Size(292, 28)
        Me.cboSpreadsheetFile.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 309)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select Workbook"
        '
        'cboSpreadsheetWorkbook
        '
        Me.cboSpreadsheetWorkbook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpreadsheetWorkbook.Enabled = False
        Me.cboSpreadsheetWorkbook.FormattingEnabled = True
        Me.cboSpreadsheetWorkbook.Location = New System.Drawing.Point(21, 334)
        Me.cboSpreadsheetWorkbook.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboSpreadsheetWorkbook.Name = "cboSpreadsheetWorkbook"
        Me.cboSpreadsheetWorkbook.Size = New System.Drawing.Size(364, 28)
        Me.cboSpreadsheetWorkbook.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 372)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Edit Cell Reference"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(208, 404)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Row:"
        '
        'txtRow
        '
        Me.txtRow.CausesValidation = False
        Me.txtRow.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRow.Enabled = False
        Me.txtRow.Location = New System.Drawing.Point(266, 399)
        Me.txtRow.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRow.Name = "txtRow"
        Me.txtRow.Size = New System.Drawing.Size(120, 26)
        Me.txtRow.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 404)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Col:"
        '
        'txtCol
        '
        Me.txtCol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCol.Enabled = False
        Me.txtCol.Location = New System.Drawing.Point(64, 399)
        Me.txtCol.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCol.Name = "txtCol"
        Me.txtCol.Size = New System.Drawing.Size(133, 26)
        Me.txtCol.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 120)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(195, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Select/Edit Property Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 183)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Edit Property Type"
        '
        'cboPropertyType
        '
        Me.cboPropertyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropertyType.Enabled = False
        Me.cboPropertyType.FormattingEnabled = True
        Me.cboPropertyType.Items.AddRange(New Object() {"Currency", "Number", "Percentage"})
        Me.cboPropertyType.Location = New System.Drawing.Point(21, 208)
        Me.cboPropertyType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboPropertyType.Name = "cboPropertyType"
        Me.cboPropertyType.Size = New System.Drawing.Size(234, 28)
        Me.cboPropertyType.TabIndex = 15
        '
        'cboCurrencySymbol
        '
        Me.cboCurrencySymbol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrencySymbol.Enabled = False
        Me.cboCurrencySymbol.FormattingEnabled = True
        Me.cboCurrencySymbol.Items.AddRange(New Object() {"£", "$", "€", "¥"})
        Me.cboCurrencySymbol.Location = New System.Drawing.Point(266, 208)
        Me.cboCurrencySymbol.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboCurrencySymbol.Name = "cboCurrencySymbol"
        Me.cboCurrencySymbol.Size = New System.Drawing.Size(120, 28)
        Me.cboCurrencySymbol.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(261, 183)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Edit Symbol"
        '
        'cboSelectEditProperty
        '
        Me.cboSelectEditProperty.FormattingEnabled = True
        Me.cboSelectEditProperty.Location = New System.Drawing.Point(21, 146)
        Me.cboSelectEditProperty.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboSelectEditProperty.Name = "cboSelectEditProperty"
        Me.cboSelectEditProperty.Size = New System.Drawing.Size(364, 28)
        Me.cboSelectEditProperty.TabIndex = 19
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtCol)
        Me.Panel1.Controls.Add(Me.cboSpreadsheetWorkbook)
        Me.Panel1.Controls.Add(Me.cboSpreadsheetFile)
        Me.Panel1.Controls.Add(Me.cboPropertyType)
        Me.Panel1.Controls.Add(Me.cboCurrencySymbol)
        Me.Panel1.Controls.Add(Me.cboSelectEditProperty)
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnRemove)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.LinkLabel4)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtRow)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(411, 502)
        Me.Panel1.TabIndex = 20
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2010
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnUpdate.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.IsBackStageButton = False
        Me.btnUpdate.Location = New System.Drawing.Point(275, 448)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnUpdate.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 34)
        Me.btnUpdate.TabIndex = 28
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyle = True
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2010
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnRemove.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnRemove.Enabled = False
        Me.btnRemove.ForeColor = System.Drawing.Color.White
        Me.btnRemove.IsBackStageButton = False
        Me.btnRemove.Location = New System.Drawing.Point(154, 448)
        Me.btnRemove.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRemove.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(112, 34)
        Me.btnRemove.TabIndex = 27
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2010
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(33, 448)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(324, 276)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(62, 20)
        Me.LinkLabel4.TabIndex = 25
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Browse"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(18, 51)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(375, 69)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Edit the details in the form below to change the Topic Property with a different " & _
    "Excel Cell value."
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(409, 38)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Update Excel Property"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmUpdateExcelProperty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(411, 502)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmUpdateExcelProperty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Update Excel Property Details"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSpreadsheetFile As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSpreadsheetWorkbook As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRow As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCol As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboPropertyType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCurrencySymbol As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboSelectEditProperty As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnRemove As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnUpdate As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
