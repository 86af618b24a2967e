Imports Syncfusion.Windows.Forms
Namespace Capabilities.OutMap
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_OutMap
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
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnImport = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxProperties = New System.Windows.Forms.CheckBox()
        Me.cbxRecursive = New System.Windows.Forms.CheckBox()
        Me.cbxIncludeAttachments = New System.Windows.Forms.CheckBox()
        Me.cbxIncludeReturnAddress = New System.Windows.Forms.CheckBox()
        Me.cbxAttachMsg = New System.Windows.Forms.CheckBox()
        Me.cbxIncludeTopicNotes = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(16, 120)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(412, 286)
        Me.TreeView1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnImport)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(450, 729)
        Me.Panel1.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnCancel.BeforeTouchSize = New System.Drawing.Size(112, 35)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(194, 675)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancel.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 35)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.ThemeName = "Metro"
        Me.btnCancel.UseVisualStyle = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 52)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(411, 63)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select the Outlook folder to process." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Choose the options you wish to include" & _
    " from the Options box below."
        '
        'btnImport
        '
        Me.btnImport.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnImport.BeforeTouchSize = New System.Drawing.Size(112, 35)
        Me.btnImport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnImport.ForeColor = System.Drawing.Color.White
        Me.btnImport.Location = New System.Drawing.Point(315, 675)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImport.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(112, 35)
        Me.btnImport.TabIndex = 3
        Me.btnImport.Text = "Import"
        Me.btnImport.ThemeName = "Metro"
        Me.btnImport.UseVisualStyle = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxProperties)
        Me.GroupBox1.Controls.Add(Me.cbxRecursive)
        Me.GroupBox1.Controls.Add(Me.cbxIncludeAttachments)
        Me.GroupBox1.Controls.Add(Me.cbxIncludeReturnAddress)
        Me.GroupBox1.Controls.Add(Me.cbxAttachMsg)
        Me.GroupBox1.Controls.Add(Me.cbxIncludeTopicNotes)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 417)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(414, 249)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'cbxProperties
        '
        Me.cbxProperties.AutoSize = True
        Me.cbxProperties.Location = New System.Drawing.Point(9, 211)
        Me.cbxProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxProperties.Name = "cbxProperties"
        Me.cbxProperties.Size = New System.Drawing.Size(206, 24)
        Me.cbxProperties.TabIndex = 5
        Me.cbxProperties.Text = "Include Email Properties"
        Me.cbxProperties.UseVisualStyleBackColor = True
        '
        'cbxRecursive
        '
        Me.cbxRecursive.AutoSize = True
        Me.cbxRecursive.Location = New System.Drawing.Point(9, 34)
        Me.cbxRecursive.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxRecursive.Name = "cbxRecursive"
        Me.cbxRecursive.Size = New System.Drawing.Size(170, 24)
        Me.cbxRecursive.TabIndex = 4
        Me.cbxRecursive.Text = "Include sub-folders"
        Me.cbxRecursive.UseVisualStyleBackColor = True
        '
        'cbxIncludeAttachments
        '
        Me.cbxIncludeAttachments.AutoSize = True
        Me.cbxIncludeAttachments.Location = New System.Drawing.Point(9, 175)
        Me.cbxIncludeAttachments.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxIncludeAttachments.Name = "cbxIncludeAttachments"
        Me.cbxIncludeAttachments.Size = New System.Drawing.Size(379, 24)
        Me.cbxIncludeAttachments.TabIndex = 3
        Me.cbxIncludeAttachments.Text = "Include email attachments as Topic Attachments"
        Me.cbxIncludeAttachments.UseVisualStyleBackColor = True
        '
        'cbxIncludeReturnAddress
        '
        Me.cbxIncludeReturnAddress.AutoSize = True
        Me.cbxIncludeReturnAddress.Location = New System.Drawing.Point(9, 140)
        Me.cbxIncludeReturnAddress.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxIncludeReturnAddress.Name = "cbxIncludeReturnAddress"
        Me.cbxIncludeReturnAddress.Size = New System.Drawing.Size(367, 24)
        Me.cbxIncludeReturnAddress.TabIndex = 2
        Me.cbxIncludeReturnAddress.Text = "Include return email address as Topic Hyperlink"
        Me.cbxIncludeReturnAddress.UseVisualStyleBackColor = True
        '
        'cbxAttachMsg
        '
        Me.cbxAttachMsg.AutoSize = True
        Me.cbxAttachMsg.Location = New System.Drawing.Point(9, 105)
        Me.cbxAttachMsg.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxAttachMsg.Name = "cbxAttachMsg"
        Me.cbxAttachMsg.Size = New System.Drawing.Size(309, 24)
        Me.cbxAttachMsg.TabIndex = 1
        Me.cbxAttachMsg.Text = "Attach original message in .msg format"
        Me.cbxAttachMsg.UseVisualStyleBackColor = True
        '
        'cbxIncludeTopicNotes
        '
        Me.cbxIncludeTopicNotes.AutoSize = True
        Me.cbxIncludeTopicNotes.Location = New System.Drawing.Point(9, 69)
        Me.cbxIncludeTopicNotes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxIncludeTopicNotes.Name = "cbxIncludeTopicNotes"
        Me.cbxIncludeTopicNotes.Size = New System.Drawing.Size(275, 24)
        Me.cbxIncludeTopicNotes.TabIndex = 0
        Me.cbxIncludeTopicNotes.Text = "Include email body as Topic Notes"
        Me.cbxIncludeTopicNotes.UseVisualStyleBackColor = True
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
        Me.Label4.Size = New System.Drawing.Size(448, 38)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Select Outlook Folder"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F_OutMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(450, 729)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "F_OutMap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "F_OutMap"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxIncludeAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents cbxIncludeReturnAddress As System.Windows.Forms.CheckBox
    Friend WithEvents cbxAttachMsg As System.Windows.Forms.CheckBox
    Friend WithEvents cbxIncludeTopicNotes As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As ButtonAdv
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnImport As ButtonAdv
    Friend WithEvents cbxRecursive As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProperties As System.Windows.Forms.CheckBox
End Class
End Namespace
