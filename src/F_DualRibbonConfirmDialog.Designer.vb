<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")>
Partial Class F_DualRibbonConfirmDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_DualRibbonConfirmDialog))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxShowDualRibbonDIalog = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.rbSingleRibbon = New System.Windows.Forms.RadioButton()
        Me.rbDualRibbon = New System.Windows.Forms.RadioButton()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(21, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(662, 153)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'cbxShowDualRibbonDIalog
        '
        Me.cbxShowDualRibbonDIalog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbxShowDualRibbonDIalog.AutoSize = True
        Me.cbxShowDualRibbonDIalog.Checked = True
        Me.cbxShowDualRibbonDIalog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxShowDualRibbonDIalog.Location = New System.Drawing.Point(21, 407)
        Me.cbxShowDualRibbonDIalog.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxShowDualRibbonDIalog.Name = "cbxShowDualRibbonDIalog"
        Me.cbxShowDualRibbonDIalog.Size = New System.Drawing.Size(226, 24)
        Me.cbxShowDualRibbonDIalog.TabIndex = 1
        Me.cbxShowDualRibbonDIalog.Text = "Show this dialog on startup"
        Me.cbxShowDualRibbonDIalog.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.MAP_Dual_Single
        Me.PictureBox1.Location = New System.Drawing.Point(20, 206)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(214, 118)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.MAP_Dual_Dual
        Me.PictureBox2.Location = New System.Drawing.Point(360, 206)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(214, 118)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'rbSingleRibbon
        '
        Me.rbSingleRibbon.AutoSize = True
        Me.rbSingleRibbon.Location = New System.Drawing.Point(21, 171)
        Me.rbSingleRibbon.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbSingleRibbon.Name = "rbSingleRibbon"
        Me.rbSingleRibbon.Size = New System.Drawing.Size(133, 24)
        Me.rbSingleRibbon.TabIndex = 4
        Me.rbSingleRibbon.TabStop = True
        Me.rbSingleRibbon.Text = "Single Ribbon"
        Me.rbSingleRibbon.UseVisualStyleBackColor = True
        '
        'rbDualRibbon
        '
        Me.rbDualRibbon.AutoSize = True
        Me.rbDualRibbon.Location = New System.Drawing.Point(360, 171)
        Me.rbDualRibbon.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbDualRibbon.Name = "rbDualRibbon"
        Me.rbDualRibbon.Size = New System.Drawing.Size(122, 24)
        Me.rbDualRibbon.TabIndex = 5
        Me.rbDualRibbon.TabStop = True
        Me.rbDualRibbon.Text = "Dual Ribbon"
        Me.rbDualRibbon.UseVisualStyleBackColor = True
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
        Me.btnClose.Location = New System.Drawing.Point(572, 396)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'F_DualRibbonConfirmDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(702, 448)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.rbDualRibbon)
        Me.Controls.Add(Me.rbSingleRibbon)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cbxShowDualRibbonDIalog)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "F_DualRibbonConfirmDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MAP Dual Ribbon Tabs"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents cbxShowDualRibbonDIalog As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents rbSingleRibbon As RadioButton
    Friend WithEvents rbDualRibbon As RadioButton
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
