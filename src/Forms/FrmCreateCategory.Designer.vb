Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCreateCategory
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
        Me.lblCategoryName = New System.Windows.Forms.Label()
        Me.txtCategoryName = New System.Windows.Forms.TextBox()
        Me.lblCategoryDescription = New System.Windows.Forms.Label()
        Me.txtCategoryDescription = New System.Windows.Forms.TextBox()
        Me.btnImage = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCategoryName
        '
        Me.lblCategoryName.AutoSize = True
        Me.lblCategoryName.ForeColor = System.Drawing.Color.DimGray
        Me.lblCategoryName.Location = New System.Drawing.Point(10, 12)
        Me.lblCategoryName.Name = "lblCategoryName"
        Me.lblCategoryName.Size = New System.Drawing.Size(41, 13)
        Me.lblCategoryName.TabIndex = 0
        Me.lblCategoryName.Text = "Name :"
        '
        'txtCategoryName
        '
        Me.txtCategoryName.ForeColor = System.Drawing.Color.DimGray
        Me.txtCategoryName.Location = New System.Drawing.Point(90, 10)
        Me.txtCategoryName.MaxLength = 50
        Me.txtCategoryName.Name = "txtCategoryName"
        Me.txtCategoryName.Size = New System.Drawing.Size(160, 20)
        Me.txtCategoryName.TabIndex = 1
        '
        'lblCategoryDescription
        '
        Me.lblCategoryDescription.AutoSize = True
        Me.lblCategoryDescription.ForeColor = System.Drawing.Color.DimGray
        Me.lblCategoryDescription.Location = New System.Drawing.Point(10, 40)
        Me.lblCategoryDescription.Name = "lblCategoryDescription"
        Me.lblCategoryDescription.Size = New System.Drawing.Size(66, 13)
        Me.lblCategoryDescription.TabIndex = 2
        Me.lblCategoryDescription.Text = "Description :"
        '
        'txtCategoryDescription
        '
        Me.txtCategoryDescription.ForeColor = System.Drawing.Color.DimGray
        Me.txtCategoryDescription.Location = New System.Drawing.Point(90, 38)
        Me.txtCategoryDescription.MaxLength = 255
        Me.txtCategoryDescription.Multiline = True
        Me.txtCategoryDescription.Name = "txtCategoryDescription"
        Me.txtCategoryDescription.Size = New System.Drawing.Size(160, 59)
        Me.txtCategoryDescription.TabIndex = 3
        '
        'btnImage
        '
        Me.btnImage.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImage.ForeColor = System.Drawing.Color.DimGray
        Me.btnImage.Location = New System.Drawing.Point(256, 10)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.Size = New System.Drawing.Size(86, 87)
        Me.btnImage.TabIndex = 4
        Me.btnImage.Text = "Category Image"
        Me.btnImage.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.ForeColor = System.Drawing.Color.Gray
        Me.btnCancel.Location = New System.Drawing.Point(188, 105)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Enabled = False
        Me.btnApply.ForeColor = System.Drawing.Color.DimGray
        Me.btnApply.Location = New System.Drawing.Point(268, 105)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(74, 28)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'FrmCreateCategory
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(351, 141)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnImage)
        Me.Controls.Add(Me.txtCategoryDescription)
        Me.Controls.Add(Me.lblCategoryDescription)
        Me.Controls.Add(Me.txtCategoryName)
        Me.Controls.Add(Me.lblCategoryName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmCreateCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Map Tracker Category"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCategoryName As System.Windows.Forms.Label
    Friend WithEvents txtCategoryName As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoryDescription As System.Windows.Forms.Label
    Friend WithEvents txtCategoryDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnImage As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
End Namespace
