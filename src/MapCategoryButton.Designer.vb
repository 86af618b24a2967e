<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapCategoryButton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMapCount = New System.Windows.Forms.Label()
        Me.btnText = New System.Windows.Forms.Button()
        Me.btnChangeImage = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnImage = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMapCount
        '
        Me.lblMapCount.AutoSize = True
        Me.lblMapCount.BackColor = System.Drawing.Color.Transparent
        Me.lblMapCount.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMapCount.ForeColor = System.Drawing.Color.DimGray
        Me.lblMapCount.Location = New System.Drawing.Point(25, 229)
        Me.lblMapCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMapCount.Name = "lblMapCount"
        Me.lblMapCount.Size = New System.Drawing.Size(22, 25)
        Me.lblMapCount.TabIndex = 6
        Me.lblMapCount.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblMapCount, "Number of maps in this category")
        '
        'btnText
        '
        Me.btnText.BackColor = System.Drawing.Color.Transparent
        Me.btnText.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.Text
        Me.btnText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnText.FlatAppearance.BorderSize = 0
        Me.btnText.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnText.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnText.Location = New System.Drawing.Point(230, 229)
        Me.btnText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnText.Name = "btnText"
        Me.btnText.Size = New System.Drawing.Size(36, 37)
        Me.btnText.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnText, "Change category name")
        Me.btnText.UseVisualStyleBackColor = False
        '
        'btnChangeImage
        '
        Me.btnChangeImage.BackColor = System.Drawing.Color.Transparent
        Me.btnChangeImage.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.Image
        Me.btnChangeImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnChangeImage.FlatAppearance.BorderSize = 0
        Me.btnChangeImage.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnChangeImage.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnChangeImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeImage.Location = New System.Drawing.Point(186, 229)
        Me.btnChangeImage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnChangeImage.Name = "btnChangeImage"
        Me.btnChangeImage.Size = New System.Drawing.Size(36, 37)
        Me.btnChangeImage.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnChangeImage, "Change category image")
        Me.btnChangeImage.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.Delete
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(142, 229)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(36, 37)
        Me.btnDelete.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete this category")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnImage
        '
        Me.btnImage.ForeColor = System.Drawing.Color.DimGray
        Me.btnImage.Location = New System.Drawing.Point(12, 39)
        Me.btnImage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.Size = New System.Drawing.Size(260, 180)
        Me.btnImage.TabIndex = 2
        Me.btnImage.UseVisualStyleBackColor = False
        '
        'MapCategoryButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.lblMapCount)
        Me.Controls.Add(Me.btnText)
        Me.Controls.Add(Me.btnChangeImage)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnImage)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "MapCategoryButton"
        Me.Size = New System.Drawing.Size(285, 285)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnImage As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnChangeImage As System.Windows.Forms.Button
    Friend WithEvents btnText As System.Windows.Forms.Button
    Friend WithEvents lblMapCount As System.Windows.Forms.Label

End Class
