Namespace Capabilities.MediaPlayer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_MediaPlayerNewTopic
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnInsert = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.rbDisplayUrl = New System.Windows.Forms.RadioButton()
        Me.rbDisplayNotes = New System.Windows.Forms.RadioButton()
        Me.cbxAutoplay = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVideoID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnInsert)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.txtUrl)
        Me.Panel1.Controls.Add(Me.rbDisplayUrl)
        Me.Panel1.Controls.Add(Me.rbDisplayNotes)
        Me.Panel1.Controls.Add(Me.cbxAutoplay)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtVideoID)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 286)
        Me.Panel1.TabIndex = 7
        '
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2010
        Me.btnInsert.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnInsert.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnInsert.Enabled = False
        Me.btnInsert.ForeColor = System.Drawing.Color.White
        Me.btnInsert.IsBackStageButton = False
        Me.btnInsert.Location = New System.Drawing.Point(267, 232)
        Me.btnInsert.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnInsert.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(112, 34)
        Me.btnInsert.TabIndex = 18
        Me.btnInsert.Text = "Insert"
        Me.btnInsert.UseVisualStyle = True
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
        Me.btnClose.Location = New System.Drawing.Point(145, 232)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'txtUrl
        '
        Me.txtUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUrl.Enabled = False
        Me.txtUrl.Location = New System.Drawing.Point(24, 162)
        Me.txtUrl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(356, 26)
        Me.txtUrl.TabIndex = 15
        '
        'rbDisplayUrl
        '
        Me.rbDisplayUrl.AutoSize = True
        Me.rbDisplayUrl.Location = New System.Drawing.Point(204, 94)
        Me.rbDisplayUrl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbDisplayUrl.Name = "rbDisplayUrl"
        Me.rbDisplayUrl.Size = New System.Drawing.Size(122, 24)
        Me.rbDisplayUrl.TabIndex = 14
        Me.rbDisplayUrl.Text = "Display URL"
        Me.rbDisplayUrl.UseVisualStyleBackColor = True
        '
        'rbDisplayNotes
        '
        Me.rbDisplayNotes.AutoSize = True
        Me.rbDisplayNotes.Checked = True
        Me.rbDisplayNotes.Location = New System.Drawing.Point(24, 94)
        Me.rbDisplayNotes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbDisplayNotes.Name = "rbDisplayNotes"
        Me.rbDisplayNotes.Size = New System.Drawing.Size(165, 24)
        Me.rbDisplayNotes.TabIndex = 13
        Me.rbDisplayNotes.TabStop = True
        Me.rbDisplayNotes.Text = "Display Text Notes"
        Me.rbDisplayNotes.UseVisualStyleBackColor = True
        '
        'cbxAutoplay
        '
        Me.cbxAutoplay.AutoSize = True
        Me.cbxAutoplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxAutoplay.Location = New System.Drawing.Point(105, 208)
        Me.cbxAutoplay.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxAutoplay.Name = "cbxAutoplay"
        Me.cbxAutoplay.Size = New System.Drawing.Size(17, 16)
        Me.cbxAutoplay.TabIndex = 12
        Me.cbxAutoplay.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 206)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Autoplay:"
        '
        'txtVideoID
        '
        Me.txtVideoID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVideoID.Location = New System.Drawing.Point(172, 56)
        Me.txtVideoID.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtVideoID.Name = "txtVideoID"
        Me.txtVideoID.Size = New System.Drawing.Size(205, 26)
        Me.txtVideoID.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 60)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "YouTube Video ID:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(397, 38)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "YouTube Video Topic"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 136)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 20)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "URL to display"
        '
        'F_MediaPlayerNewTopic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(399, 286)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "F_MediaPlayerNewTopic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Media Player Options"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxAutoplay As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVideoID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents rbDisplayUrl As System.Windows.Forms.RadioButton
    Friend WithEvents rbDisplayNotes As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnInsert As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
