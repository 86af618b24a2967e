Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditCategoryName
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
        Me.txtEditCategoryName = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblCurrentName = New System.Windows.Forms.Label()
        Me.lblCurrentNameData = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCategoryName
        '
        Me.lblCategoryName.AutoSize = True
        Me.lblCategoryName.ForeColor = System.Drawing.Color.DimGray
        Me.lblCategoryName.Location = New System.Drawing.Point(10, 42)
        Me.lblCategoryName.Name = "lblCategoryName"
        Me.lblCategoryName.Size = New System.Drawing.Size(101, 20)
        Me.lblCategoryName.TabIndex = 0
        Me.lblCategoryName.Text = "New Name :"
        '
        'txtEditCategoryName
        '
        Me.txtEditCategoryName.ForeColor = System.Drawing.Color.DimGray
        Me.txtEditCategoryName.Location = New System.Drawing.Point(133, 42)
        Me.txtEditCategoryName.Name = "txtEditCategoryName"
        Me.txtEditCategoryName.Size = New System.Drawing.Size(276, 26)
        Me.txtEditCategoryName.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.ForeColor = System.Drawing.Color.Gray
        Me.btnCancel.Location = New System.Drawing.Point(229, 74)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(94, 38)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Enabled = False
        Me.btnApply.ForeColor = System.Drawing.Color.DimGray
        Me.btnApply.Location = New System.Drawing.Point(329, 74)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(64, 38)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblCurrentName
        '
        Me.lblCurrentName.AutoSize = True
        Me.lblCurrentName.ForeColor = System.Drawing.Color.DimGray
        Me.lblCurrentName.Location = New System.Drawing.Point(10, 9)
        Me.lblCurrentName.Name = "lblCurrentName"
        Me.lblCurrentName.Size = New System.Drawing.Size(124, 20)
        Me.lblCurrentName.TabIndex = 4
        Me.lblCurrentName.Text = "Current Name :"
        '
        'lblCurrentNameData
        '
        Me.lblCurrentNameData.AutoSize = True
        Me.lblCurrentNameData.ForeColor = System.Drawing.Color.DimGray
        Me.lblCurrentNameData.Location = New System.Drawing.Point(140, 9)
        Me.lblCurrentNameData.Name = "lblCurrentNameData"
        Me.lblCurrentNameData.Size = New System.Drawing.Size(0, 20)
        Me.lblCurrentNameData.TabIndex = 5
        '
        'FrmEditCategoryName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(421, 125)
        Me.Controls.Add(Me.lblCurrentNameData)
        Me.Controls.Add(Me.lblCurrentName)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtEditCategoryName)
        Me.Controls.Add(Me.lblCategoryName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmEditCategoryName"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Map Tracker Category"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCategoryName As System.Windows.Forms.Label
    Friend WithEvents txtEditCategoryName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblCurrentName As Label
    Friend WithEvents lblCurrentNameData As Label
End Class
End Namespace
