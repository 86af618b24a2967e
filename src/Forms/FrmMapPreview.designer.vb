Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMapPreview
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnMaxWindow = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblClickToClose = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Maximize Window (Full Screen)"
        '
        'btnMaxWindow
        '
        Me.btnMaxWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMaxWindow.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnMaxWindow.BackgroundImage = My.Resources.Resources.MaxWindow
        Me.btnMaxWindow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMaxWindow.FlatAppearance.BorderSize = 0
        Me.btnMaxWindow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMaxWindow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMaxWindow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaxWindow.Location = New System.Drawing.Point(1008, 18)
        Me.btnMaxWindow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMaxWindow.Name = "btnMaxWindow"
        Me.btnMaxWindow.Size = New System.Drawing.Size(48, 49)
        Me.btnMaxWindow.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnMaxWindow, "Toggle Full Scrren View")
        Me.btnMaxWindow.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1074, 765)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblClickToClose
        '
        Me.lblClickToClose.AutoSize = True
        Me.lblClickToClose.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblClickToClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClickToClose.ForeColor = System.Drawing.Color.DimGray
        Me.lblClickToClose.Location = New System.Drawing.Point(18, 18)
        Me.lblClickToClose.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClickToClose.Name = "lblClickToClose"
        Me.lblClickToClose.Size = New System.Drawing.Size(114, 20)
        Me.lblClickToClose.TabIndex = 2
        Me.lblClickToClose.Text = "Click to close."
        '
        'FrmMapPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1074, 765)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblClickToClose)
        Me.Controls.Add(Me.btnMaxWindow)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmMapPreview"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnMaxWindow As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblClickToClose As System.Windows.Forms.Label
End Class
End Namespace
