Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMultiFileLinker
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
        Me.cbAbsoluteLinks = New System.Windows.Forms.CheckBox()
        Me.txtFiles = New System.Windows.Forms.TextBox()
        Me.rbFiles = New System.Windows.Forms.RadioButton()
        Me.rbFolder = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbMmap = New System.Windows.Forms.CheckBox()
        Me.cbHtml = New System.Windows.Forms.CheckBox()
        Me.cbGif = New System.Windows.Forms.CheckBox()
        Me.cbJpg = New System.Windows.Forms.CheckBox()
        Me.cbPng = New System.Windows.Forms.CheckBox()
        Me.cbPdf = New System.Windows.Forms.CheckBox()
        Me.cbPowerPoint = New System.Windows.Forms.CheckBox()
        Me.cbTxt = New System.Windows.Forms.CheckBox()
        Me.cbExcel = New System.Windows.Forms.CheckBox()
        Me.cbWord = New System.Windows.Forms.CheckBox()
        Me.cbAllFiles = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbBoth = New System.Windows.Forms.RadioButton()
        Me.rbAttachment = New System.Windows.Forms.RadioButton()
        Me.rbHyperlink = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbOverwriteExisting = New System.Windows.Forms.CheckBox()
        Me.cbClearAttachments = New System.Windows.Forms.CheckBox()
        Me.cbClearHyperlinks = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnLinkFiles = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbAbsoluteLinks
        '
        Me.cbAbsoluteLinks.AutoSize = True
        Me.cbAbsoluteLinks.Location = New System.Drawing.Point(16, 28)
        Me.cbAbsoluteLinks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAbsoluteLinks.Name = "cbAbsoluteLinks"
        Me.cbAbsoluteLinks.Size = New System.Drawing.Size(258, 24)
        Me.cbAbsoluteLinks.TabIndex = 2
        Me.cbAbsoluteLinks.Text = "Use absolute urls for Hyperlinks"
        Me.cbAbsoluteLinks.UseVisualStyleBackColor = True
        '
        'txtFiles
        '
        Me.txtFiles.Location = New System.Drawing.Point(16, 33)
        Me.txtFiles.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFiles.Name = "txtFiles"
        Me.txtFiles.ReadOnly = True
        Me.txtFiles.Size = New System.Drawing.Size(432, 26)
        Me.txtFiles.TabIndex = 5
        '
        'rbFiles
        '
        Me.rbFiles.AutoSize = True
        Me.rbFiles.Checked = True
        Me.rbFiles.Location = New System.Drawing.Point(33, 34)
        Me.rbFiles.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbFiles.Name = "rbFiles"
        Me.rbFiles.Size = New System.Drawing.Size(59, 24)
        Me.rbFiles.TabIndex = 7
        Me.rbFiles.TabStop = True
        Me.rbFiles.Text = "File"
        Me.rbFiles.UseVisualStyleBackColor = True
        '
        'rbFolder
        '
        Me.rbFolder.AutoSize = True
        Me.rbFolder.Location = New System.Drawing.Point(104, 34)
        Me.rbFolder.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbFolder.Name = "rbFolder"
        Me.rbFolder.Size = New System.Drawing.Size(79, 24)
        Me.rbFolder.TabIndex = 8
        Me.rbFolder.Text = "Folder"
        Me.rbFolder.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbMmap)
        Me.GroupBox1.Controls.Add(Me.cbHtml)
        Me.GroupBox1.Controls.Add(Me.cbGif)
        Me.GroupBox1.Controls.Add(Me.cbJpg)
        Me.GroupBox1.Controls.Add(Me.cbPng)
        Me.GroupBox1.Controls.Add(Me.cbPdf)
        Me.GroupBox1.Controls.Add(Me.cbPowerPoint)
        Me.GroupBox1.Controls.Add(Me.cbTxt)
        Me.GroupBox1.Controls.Add(Me.cbExcel)
        Me.GroupBox1.Controls.Add(Me.cbWord)
        Me.GroupBox1.Controls.Add(Me.cbAllFiles)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 302)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(561, 144)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Folder Options"
        '
        'cbMmap
        '
        Me.cbMmap.AutoSize = True
        Me.cbMmap.Location = New System.Drawing.Point(150, 64)
        Me.cbMmap.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMmap.Name = "cbMmap"
        Me.cbMmap.Size = New System.Drawing.Size(118, 24)
        Me.cbMmap.TabIndex = 10
        Me.cbMmap.Text = ".map/mmap"
        Me.cbMmap.UseVisualStyleBackColor = True
        '
        'cbHtml
        '
        Me.cbHtml.AutoSize = True
        Me.cbHtml.Location = New System.Drawing.Point(417, 30)
        Me.cbHtml.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbHtml.Name = "cbHtml"
        Me.cbHtml.Size = New System.Drawing.Size(100, 24)
        Me.cbHtml.TabIndex = 9
        Me.cbHtml.Text = ".htm/html"
        Me.cbHtml.UseVisualStyleBackColor = True
        '
        'cbGif
        '
        Me.cbGif.AutoSize = True
        Me.cbGif.Location = New System.Drawing.Point(300, 30)
        Me.cbGif.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbGif.Name = "cbGif"
        Me.cbGif.Size = New System.Drawing.Size(56, 24)
        Me.cbGif.TabIndex = 8
        Me.cbGif.Text = ".gif"
        Me.cbGif.UseVisualStyleBackColor = True
        '
        'cbJpg
        '
        Me.cbJpg.AutoSize = True
        Me.cbJpg.Location = New System.Drawing.Point(21, 64)
        Me.cbJpg.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbJpg.Name = "cbJpg"
        Me.cbJpg.Size = New System.Drawing.Size(94, 24)
        Me.cbJpg.TabIndex = 7
        Me.cbJpg.Text = ".jpg/jpeg"
        Me.cbJpg.UseVisualStyleBackColor = True
        '
        'cbPng
        '
        Me.cbPng.AutoSize = True
        Me.cbPng.Location = New System.Drawing.Point(417, 64)
        Me.cbPng.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbPng.Name = "cbPng"
        Me.cbPng.Size = New System.Drawing.Size(66, 24)
        Me.cbPng.TabIndex = 6
        Me.cbPng.Text = ".png"
        Me.cbPng.UseVisualStyleBackColor = True
        '
        'cbPdf
        '
        Me.cbPdf.AutoSize = True
        Me.cbPdf.Location = New System.Drawing.Point(300, 64)
        Me.cbPdf.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbPdf.Name = "cbPdf"
        Me.cbPdf.Size = New System.Drawing.Size(62, 24)
        Me.cbPdf.TabIndex = 5
        Me.cbPdf.Text = ".pdf"
        Me.cbPdf.UseVisualStyleBackColor = True
        '
        'cbPowerPoint
        '
        Me.cbPowerPoint.AutoSize = True
        Me.cbPowerPoint.Location = New System.Drawing.Point(21, 99)
        Me.cbPowerPoint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbPowerPoint.Name = "cbPowerPoint"
        Me.cbPowerPoint.Size = New System.Drawing.Size(96, 24)
        Me.cbPowerPoint.TabIndex = 4
        Me.cbPowerPoint.Text = ".ppt/pptx"
        Me.cbPowerPoint.UseVisualStyleBackColor = True
        '
        'cbTxt
        '
        Me.cbTxt.AutoSize = True
        Me.cbTxt.Location = New System.Drawing.Point(150, 99)
        Me.cbTxt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbTxt.Name = "cbTxt"
        Me.cbTxt.Size = New System.Drawing.Size(56, 24)
        Me.cbTxt.TabIndex = 3
        Me.cbTxt.Text = ".txt"
        Me.cbTxt.UseVisualStyleBackColor = True
        '
        'cbExcel
        '
        Me.cbExcel.AutoSize = True
        Me.cbExcel.Location = New System.Drawing.Point(300, 99)
        Me.cbExcel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbExcel.Name = "cbExcel"
        Me.cbExcel.Size = New System.Drawing.Size(86, 24)
        Me.cbExcel.TabIndex = 2
        Me.cbExcel.Text = ".xls/xlsx"
        Me.cbExcel.UseVisualStyleBackColor = True
        '
        'cbWord
        '
        Me.cbWord.AutoSize = True
        Me.cbWord.Location = New System.Drawing.Point(150, 30)
        Me.cbWord.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbWord.Name = "cbWord"
        Me.cbWord.Size = New System.Drawing.Size(102, 24)
        Me.cbWord.TabIndex = 1
        Me.cbWord.Text = ".doc/docx"
        Me.cbWord.UseVisualStyleBackColor = True
        '
        'cbAllFiles
        '
        Me.cbAllFiles.AutoSize = True
        Me.cbAllFiles.Checked = True
        Me.cbAllFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllFiles.Location = New System.Drawing.Point(21, 30)
        Me.cbAllFiles.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbAllFiles.Name = "cbAllFiles"
        Me.cbAllFiles.Size = New System.Drawing.Size(89, 24)
        Me.cbAllFiles.TabIndex = 0
        Me.cbAllFiles.Text = "All Files"
        Me.cbAllFiles.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbBoth)
        Me.GroupBox2.Controls.Add(Me.rbAttachment)
        Me.GroupBox2.Controls.Add(Me.rbHyperlink)
        Me.GroupBox2.Location = New System.Drawing.Point(237, 110)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(346, 88)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Link Type"
        '
        'rbBoth
        '
        Me.rbBoth.AutoSize = True
        Me.rbBoth.Location = New System.Drawing.Point(267, 34)
        Me.rbBoth.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbBoth.Name = "rbBoth"
        Me.rbBoth.Size = New System.Drawing.Size(68, 24)
        Me.rbBoth.TabIndex = 2
        Me.rbBoth.TabStop = True
        Me.rbBoth.Text = "Both"
        Me.rbBoth.UseVisualStyleBackColor = True
        '
        'rbAttachment
        '
        Me.rbAttachment.AutoSize = True
        Me.rbAttachment.Location = New System.Drawing.Point(140, 34)
        Me.rbAttachment.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbAttachment.Name = "rbAttachment"
        Me.rbAttachment.Size = New System.Drawing.Size(117, 24)
        Me.rbAttachment.TabIndex = 1
        Me.rbAttachment.Text = "Attachment"
        Me.rbAttachment.UseVisualStyleBackColor = True
        '
        'rbHyperlink
        '
        Me.rbHyperlink.AutoSize = True
        Me.rbHyperlink.Checked = True
        Me.rbHyperlink.Location = New System.Drawing.Point(27, 34)
        Me.rbHyperlink.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbHyperlink.Name = "rbHyperlink"
        Me.rbHyperlink.Size = New System.Drawing.Size(99, 24)
        Me.rbHyperlink.TabIndex = 0
        Me.rbHyperlink.TabStop = True
        Me.rbHyperlink.Text = "Hyperlink"
        Me.rbHyperlink.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbFiles)
        Me.GroupBox3.Controls.Add(Me.rbFolder)
        Me.GroupBox3.Location = New System.Drawing.Point(22, 110)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(206, 88)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Select Source Type"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LinkLabel3)
        Me.GroupBox4.Controls.Add(Me.txtFiles)
        Me.GroupBox4.Location = New System.Drawing.Point(22, 207)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(561, 86)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Select Files/Folder"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(459, 38)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(91, 20)
        Me.LinkLabel3.TabIndex = 14
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Select Files"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbOverwriteExisting)
        Me.GroupBox5.Controls.Add(Me.cbClearAttachments)
        Me.GroupBox5.Controls.Add(Me.cbClearHyperlinks)
        Me.GroupBox5.Controls.Add(Me.cbAbsoluteLinks)
        Me.GroupBox5.Location = New System.Drawing.Point(22, 454)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(561, 104)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "General Options"
        '
        'cbOverwriteExisting
        '
        Me.cbOverwriteExisting.AutoSize = True
        Me.cbOverwriteExisting.Location = New System.Drawing.Point(302, 28)
        Me.cbOverwriteExisting.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbOverwriteExisting.Name = "cbOverwriteExisting"
        Me.cbOverwriteExisting.Size = New System.Drawing.Size(200, 24)
        Me.cbOverwriteExisting.TabIndex = 5
        Me.cbOverwriteExisting.Text = "Overwrite existing items"
        Me.cbOverwriteExisting.UseVisualStyleBackColor = True
        '
        'cbClearAttachments
        '
        Me.cbClearAttachments.AutoSize = True
        Me.cbClearAttachments.Location = New System.Drawing.Point(302, 63)
        Me.cbClearAttachments.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbClearAttachments.Name = "cbClearAttachments"
        Me.cbClearAttachments.Size = New System.Drawing.Size(224, 24)
        Me.cbClearAttachments.TabIndex = 4
        Me.cbClearAttachments.Text = "Clear existing Attachments"
        Me.cbClearAttachments.UseVisualStyleBackColor = True
        '
        'cbClearHyperlinks
        '
        Me.cbClearHyperlinks.AutoSize = True
        Me.cbClearHyperlinks.Location = New System.Drawing.Point(16, 63)
        Me.cbClearHyperlinks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbClearHyperlinks.Name = "cbClearHyperlinks"
        Me.cbClearHyperlinks.Size = New System.Drawing.Size(209, 24)
        Me.cbClearHyperlinks.TabIndex = 3
        Me.cbClearHyperlinks.Text = "Clear exisiting Hyperlinks"
        Me.cbClearHyperlinks.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnLinkFiles)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 627)
        Me.Panel1.TabIndex = 14
        '
        'btnLinkFiles
        '
        Me.btnLinkFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLinkFiles.Appearance = CType(8, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnLinkFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnLinkFiles.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnLinkFiles.Enabled = False
        Me.btnLinkFiles.ForeColor = System.Drawing.Color.White
        Me.btnLinkFiles.IsBackStageButton = False
        Me.btnLinkFiles.Location = New System.Drawing.Point(472, 574)
        Me.btnLinkFiles.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnLinkFiles.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnLinkFiles.Name = "btnLinkFiles"
        Me.btnLinkFiles.Size = New System.Drawing.Size(112, 34)
        Me.btnLinkFiles.TabIndex = 17
        Me.btnLinkFiles.Text = "Link Files"
        Me.btnLinkFiles.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = CType(8, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(351, 574)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(18, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(575, 54)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Specify the link type and file(s) you would like to link to the selected Topic."
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(610, 38)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Multi-File Linker"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmMultiFileLinker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(612, 627)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmMultiFileLinker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Multi-File Linker"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbAbsoluteLinks As System.Windows.Forms.CheckBox
    Friend WithEvents txtFiles As System.Windows.Forms.TextBox
    Friend WithEvents rbFiles As System.Windows.Forms.RadioButton
    Friend WithEvents rbFolder As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbHtml As System.Windows.Forms.CheckBox
    Friend WithEvents cbGif As System.Windows.Forms.CheckBox
    Friend WithEvents cbJpg As System.Windows.Forms.CheckBox
    Friend WithEvents cbPng As System.Windows.Forms.CheckBox
    Friend WithEvents cbPdf As System.Windows.Forms.CheckBox
    Friend WithEvents cbPowerPoint As System.Windows.Forms.CheckBox
    Friend WithEvents cbTxt As System.Windows.Forms.CheckBox
    Friend WithEvents cbExcel As System.Windows.Forms.CheckBox
    Friend WithEvents cbWord As System.Windows.Forms.CheckBox
    Friend WithEvents cbAllFiles As System.Windows.Forms.CheckBox
    Friend WithEvents cbMmap As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBoth As System.Windows.Forms.RadioButton
    Friend WithEvents rbAttachment As System.Windows.Forms.RadioButton
    Friend WithEvents rbHyperlink As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cbOverwriteExisting As System.Windows.Forms.CheckBox
    Friend WithEvents cbClearAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents cbClearHyperlinks As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnLinkFiles As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
