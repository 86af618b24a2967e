Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MtFrmSettings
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
        Me.lblDatabasePath = New System.Windows.Forms.Label()
        Me.lblDefaultRightClickAction = New System.Windows.Forms.Label()
        Me.txtDefaultDatabasePathData = New System.Windows.Forms.TextBox()
        Me.rbPreview = New System.Windows.Forms.RadioButton()
        Me.rbOpen = New System.Windows.Forms.RadioButton()
        Me.btnChangeDatabasePath = New System.Windows.Forms.Button()
        Me.lblDefaultCategory = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblDefaultImageDirectoryText = New System.Windows.Forms.Label()
        Me.txtDefaultImageDirectoryData = New System.Windows.Forms.TextBox()
        Me.btnChnageImageDirectory = New System.Windows.Forms.Button()
        Me.cbxCategoryList = New System.Windows.Forms.ComboBox()
        Me.lblConfirmations = New System.Windows.Forms.Label()
        Me.checkConfirmations = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblDatabasePath
        '
        Me.lblDatabasePath.AutoSize = True
        Me.lblDatabasePath.Location = New System.Drawing.Point(11, 15)
        Me.lblDatabasePath.Name = "lblDatabasePath"
        Me.lblDatabasePath.Size = New System.Drawing.Size(184, 20)
        Me.lblDatabasePath.TabIndex = 0
        Me.lblDatabasePath.Text = "Default Database Path:"
        '
        'lblDefaultRightClickAction
        '
        Me.lblDefaultRightClickAction.AutoSize = True
        Me.lblDefaultRightClickAction.Location = New System.Drawing.Point(11, 113)
        Me.lblDefaultRightClickAction.Name = "lblDefaultRightClickAction"
        Me.lblDefaultRightClickAction.Size = New System.Drawing.Size(261, 20)
        Me.lblDefaultRightClickAction.TabIndex = 1
        Me.lblDefaultRightClickAction.Text = "Default Right Mouse Click Action:"
        '
        'txtDefaultDatabasePathData
        '
        Me.txtDefaultDatabasePathData.ForeColor = System.Drawing.Color.DimGray
        Me.txtDefaultDatabasePathData.Location = New System.Drawing.Point(205, 12)
        Me.txtDefaultDatabasePathData.Name = "txtDefaultDatabasePathData"
        Me.txtDefaultDatabasePathData.Size = New System.Drawing.Size(336, 26)
        Me.txtDefaultDatabasePathData.TabIndex = 2
        '
        'rbPreview
        '
        Me.rbPreview.AutoSize = True
        Me.rbPreview.Checked = True
        Me.rbPreview.Location = New System.Drawing.Point(280, 111)
        Me.rbPreview.Name = "rbPreview"
        Me.rbPreview.Size = New System.Drawing.Size(130, 24)
        Me.rbPreview.TabIndex = 3
        Me.rbPreview.TabStop = True
        Me.rbPreview.Text = "Map Preview"
        Me.rbPreview.UseVisualStyleBackColor = True
        '
        'rbOpen
        '
        Me.rbOpen.AutoSize = True
        Me.rbOpen.Location = New System.Drawing.Point(416, 111)
        Me.rbOpen.Name = "rbOpen"
        Me.rbOpen.Size = New System.Drawing.Size(111, 24)
        Me.rbOpen.TabIndex = 4
        Me.rbOpen.Text = "Open Map"
        Me.rbOpen.UseVisualStyleBackColor = True
        '
        'btnChangeDatabasePath
        '
        Me.btnChangeDatabasePath.Location = New System.Drawing.Point(547, 12)
        Me.btnChangeDatabasePath.Name = "btnChangeDatabasePath"
        Me.btnChangeDatabasePath.Size = New System.Drawing.Size(79, 26)
        Me.btnChangeDatabasePath.TabIndex = 5
        Me.btnChangeDatabasePath.Text = "Select"
        Me.btnChangeDatabasePath.UseVisualStyleBackColor = True
        '
        'lblDefaultCategory
        '
        Me.lblDefaultCategory.AutoSize = True
        Me.lblDefaultCategory.Location = New System.Drawing.Point(11, 78)
        Me.lblDefaultCategory.Name = "lblDefaultCategory"
        Me.lblDefaultCategory.Size = New System.Drawing.Size(140, 20)
        Me.lblDefaultCategory.TabIndex = 6
        Me.lblDefaultCategory.Text = "Default Category:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(464, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 35)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(547, 176)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(81, 35)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblDefaultImageDirectoryText
        '
        Me.lblDefaultImageDirectoryText.AutoSize = True
        Me.lblDefaultImageDirectoryText.Location = New System.Drawing.Point(11, 47)
        Me.lblDefaultImageDirectoryText.Name = "lblDefaultImageDirectoryText"
        Me.lblDefaultImageDirectoryText.Size = New System.Drawing.Size(192, 20)
        Me.lblDefaultImageDirectoryText.TabIndex = 10
        Me.lblDefaultImageDirectoryText.Text = "Default Image Directory:"
        '
        'txtDefaultImageDirectoryData
        '
        Me.txtDefaultImageDirectoryData.ForeColor = System.Drawing.Color.DimGray
        Me.txtDefaultImageDirectoryData.Location = New System.Drawing.Point(205, 44)
        Me.txtDefaultImageDirectoryData.Name = "txtDefaultImageDirectoryData"
        Me.txtDefaultImageDirectoryData.Size = New System.Drawing.Size(336, 26)
        Me.txtDefaultImageDirectoryData.TabIndex = 11
        '
        'btnChnageImageDirectory
        '
        Me.btnChnageImageDirectory.Location = New System.Drawing.Point(547, 44)
        Me.btnChnageImageDirectory.Name = "btnChnageImageDirectory"
        Me.btnChnageImageDirectory.Size = New System.Drawing.Size(79, 26)
        Me.btnChnageImageDirectory.TabIndex = 12
        Me.btnChnageImageDirectory.Text = "Select"
        Me.btnChnageImageDirectory.UseVisualStyleBackColor = True
        '
        'cbxCategoryList
        '
        Me.cbxCategoryList.ForeColor = System.Drawing.Color.DimGray
        Me.cbxCategoryList.FormattingEnabled = True
        Me.cbxCategoryList.Location = New System.Drawing.Point(205, 75)
        Me.cbxCategoryList.Name = "cbxCategoryList"
        Me.cbxCategoryList.Size = New System.Drawing.Size(336, 28)
        Me.cbxCategoryList.TabIndex = 13
        Me.cbxCategoryList.Text = "Uncategorized"
        '
        'lblConfirmations
        '
        Me.lblConfirmations.AutoSize = True
        Me.lblConfirmations.Location = New System.Drawing.Point(11, 143)
        Me.lblConfirmations.Name = "lblConfirmations"
        Me.lblConfirmations.Size = New System.Drawing.Size(155, 20)
        Me.lblConfirmations.TabIndex = 14
        Me.lblConfirmations.Text = "Map Confirmations:"
        '
        'checkConfirmations
        '
        Me.checkConfirmations.AutoSize = True
        Me.checkConfirmations.Checked = True
        Me.checkConfirmations.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkConfirmations.Location = New System.Drawing.Point(205, 143)
        Me.checkConfirmations.Name = "checkConfirmations"
        Me.checkConfirmations.Size = New System.Drawing.Size(155, 24)
        Me.checkConfirmations.TabIndex = 15
        Me.checkConfirmations.Text = "Check to enable"
        Me.checkConfirmations.UseVisualStyleBackColor = True
        '
        'MtFrmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(636, 223)
        Me.Controls.Add(Me.checkConfirmations)
        Me.Controls.Add(Me.lblConfirmations)
        Me.Controls.Add(Me.cbxCategoryList)
        Me.Controls.Add(Me.btnChnageImageDirectory)
        Me.Controls.Add(Me.txtDefaultImageDirectoryData)
        Me.Controls.Add(Me.lblDefaultImageDirectoryText)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDefaultCategory)
        Me.Controls.Add(Me.btnChangeDatabasePath)
        Me.Controls.Add(Me.rbOpen)
        Me.Controls.Add(Me.rbPreview)
        Me.Controls.Add(Me.txtDefaultDatabasePathData)
        Me.Controls.Add(Me.lblDefaultRightClickAction)
        Me.Controls.Add(Me.lblDatabasePath)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "MtFrmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Map Tracker Settings"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDatabasePath As System.Windows.Forms.Label
    Friend WithEvents lblDefaultRightClickAction As System.Windows.Forms.Label
    Friend WithEvents txtDefaultDatabasePathData As System.Windows.Forms.TextBox
    Friend WithEvents rbPreview As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpen As System.Windows.Forms.RadioButton
    Friend WithEvents btnChangeDatabasePath As System.Windows.Forms.Button
    Friend WithEvents lblDefaultCategory As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblDefaultImageDirectoryText As System.Windows.Forms.Label
    Friend WithEvents txtDefaultImageDirectoryData As System.Windows.Forms.TextBox
    Friend WithEvents btnChnageImageDirectory As System.Windows.Forms.Button
    Friend WithEvents cbxCategoryList As System.Windows.Forms.ComboBox
    Friend WithEvents lblConfirmations As System.Windows.Forms.Label
    Friend WithEvents checkConfirmations As System.Windows.Forms.CheckBox
End Class
End Namespace
