Namespace Capabilities.ImageExtractor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_ImageExtractor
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExtract = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtPathToExtract = New System.Windows.Forms.TextBox()
        Me.cbxOpenOnExtraction = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.cbxDeleteExisting = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.rbBoth = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.rbIcons = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.rbImages = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.cbxOpenOnExtraction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDeleteExisting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbBoth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(18, 51)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(422, 39)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select the directory to extract the images and/or icons to."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnExtract)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.txtPathToExtract)
        Me.Panel1.Controls.Add(Me.cbxOpenOnExtraction)
        Me.Panel1.Controls.Add(Me.cbxDeleteExisting)
        Me.Panel1.Controls.Add(Me.rbBoth)
        Me.Panel1.Controls.Add(Me.rbIcons)
        Me.Panel1.Controls.Add(Me.rbImages)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(454, 332)
        Me.Panel1.TabIndex = 4
        '
        'btnExtract
        '
        Me.btnExtract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtract.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnExtract.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnExtract.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnExtract.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExtract.Enabled = False
        Me.btnExtract.ForeColor = System.Drawing.Color.White
        Me.btnExtract.IsBackStageButton = False
        Me.btnExtract.Location = New System.Drawing.Point(322, 280)
        Me.btnExtract.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExtract.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnExtract.Name = "btnExtract"
        Me.btnExtract.Size = New System.Drawing.Size(112, 34)
        Me.btnExtract.TabIndex = 19
        Me.btnExtract.Text = "Extract"
        Me.btnExtract.UseVisualStyle = True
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
        Me.btnClose.Location = New System.Drawing.Point(200, 280)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'txtPathToExtract
        '
        Me.txtPathToExtract.Location = New System.Drawing.Point(22, 114)
        Me.txtPathToExtract.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPathToExtract.Name = "txtPathToExtract"
        Me.txtPathToExtract.Size = New System.Drawing.Size(368, 26)
        Me.txtPathToExtract.TabIndex = 8
        '
        'cbxOpenOnExtraction
        '
        Me.cbxOpenOnExtraction.BeforeTouchSize = New System.Drawing.Size(225, 32)
        Me.cbxOpenOnExtraction.DrawFocusRectangle = False
        Me.cbxOpenOnExtraction.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxOpenOnExtraction.Location = New System.Drawing.Point(22, 234)
        Me.cbxOpenOnExtraction.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxOpenOnExtraction.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxOpenOnExtraction.Name = "cbxOpenOnExtraction"
        Me.cbxOpenOnExtraction.Size = New System.Drawing.Size(225, 32)
        Me.cbxOpenOnExtraction.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxOpenOnExtraction.TabIndex = 17
        Me.cbxOpenOnExtraction.Text = "Open folder on extraction"
        Me.cbxOpenOnExtraction.ThemesEnabled = False
        '
        'cbxDeleteExisting
        '
        Me.cbxDeleteExisting.BeforeTouchSize = New System.Drawing.Size(370, 32)
        Me.cbxDeleteExisting.DrawFocusRectangle = False
        Me.cbxDeleteExisting.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxDeleteExisting.Location = New System.Drawing.Point(22, 194)
        Me.cbxDeleteExisting.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDeleteExisting.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxDeleteExisting.Name = "cbxDeleteExisting"
        Me.cbxDeleteExisting.Size = New System.Drawing.Size(370, 32)
        Me.cbxDeleteExisting.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxDeleteExisting.TabIndex = 16
        Me.cbxDeleteExisting.Text = "Delete existing images/icons"
        Me.cbxDeleteExisting.ThemesEnabled = False
        '
        'rbBoth
        '
        Me.rbBoth.BeforeTouchSize = New System.Drawing.Size(78, 32)
        Me.rbBoth.Checked = True
        Me.rbBoth.DrawFocusRectangle = False
        Me.rbBoth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbBoth.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.rbBoth.Location = New System.Drawing.Point(296, 153)
        Me.rbBoth.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbBoth.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.rbBoth.Name = "rbBoth"
        Me.rbBoth.Size = New System.Drawing.Size(78, 32)
        Me.rbBoth.Style = Syncfusion.Windows.Forms.Tools.RadioButtonAdvStyle.Metro
        Me.rbBoth.TabIndex = 15
        Me.rbBoth.Text = "Both"
        Me.rbBoth.ThemesEnabled = False
        '
        'rbIcons
        '
        Me.rbIcons.BeforeTouchSize = New System.Drawing.Size(87, 32)
        Me.rbIcons.DrawFocusRectangle = False
        Me.rbIcons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbIcons.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.rbIcons.Location = New System.Drawing.Point(200, 153)
        Me.rbIcons.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbIcons.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.rbIcons.Name = "rbIcons"
        Me.rbIcons.Size = New System.Drawing.Size(87, 32)
        Me.rbIcons.Style = Syncfusion.Windows.Forms.Tools.RadioButtonAdvStyle.Metro
        Me.rbIcons.TabIndex = 14
        Me.rbIcons.TabStop = False
        Me.rbIcons.Text = "Icons"
        Me.rbIcons.ThemesEnabled = False
        '
        'rbImages
        '
        Me.rbImages.BeforeTouchSize = New System.Drawing.Size(99, 32)
        Me.rbImages.DrawFocusRectangle = False
        Me.rbImages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbImages.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.rbImages.Location = New System.Drawing.Point(92, 153)
        Me.rbImages.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbImages.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.rbImages.Name = "rbImages"
        Me.rbImages.Size = New System.Drawing.Size(99, 32)
        Me.rbImages.Style = Syncfusion.Windows.Forms.Tools.RadioButtonAdvStyle.Metro
        Me.rbImages.TabIndex = 13
        Me.rbImages.TabStop = False
        Me.rbImages.Text = "Images"
        Me.rbImages.ThemesEnabled = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 159)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Extract:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.folder_open_save
        Me.PictureBox1.Location = New System.Drawing.Point(398, 114)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(452, 38)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Image Extrator"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.UseWaitCursor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 90)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Extraction Path"
        '
        'F_ImageExtractor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(454, 332)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "F_ImageExtractor"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxOpenOnExtraction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDeleteExisting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbBoth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPathToExtract As System.Windows.Forms.TextBox
    Friend WithEvents cbxOpenOnExtraction As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents cbxDeleteExisting As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents rbBoth As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
    Friend WithEvents rbIcons As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
    Friend WithEvents rbImages As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExtract As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
