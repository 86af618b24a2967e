Namespace Capabilities.TopicCount
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_TopicCountOptions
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
        Me.btnCount = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.cbxDescendantsIncChild = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbxDisplayMsgBox = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbxDefault = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxCallOut = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescendants = New System.Windows.Forms.TextBox()
        Me.txtChildren = New System.Windows.Forms.TextBox()
        Me.cbxProperties = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.cbxDescendantsIncChild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDisplayMsgBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCallOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnCount)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.cbxDescendantsIncChild)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cbxDisplayMsgBox)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cbxDefault)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cbxCallOut)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtDescendants)
        Me.Panel1.Controls.Add(Me.txtChildren)
        Me.Panel1.Controls.Add(Me.cbxProperties)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 399)
        Me.Panel1.TabIndex = 6
        '
        'btnCount
        '
        Me.btnCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCount.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnCount.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnCount.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCount.ForeColor = System.Drawing.Color.White
        Me.btnCount.IsBackStageButton = False
        Me.btnCount.Location = New System.Drawing.Point(313, 346)
        Me.btnCount.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCount.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(112, 34)
        Me.btnCount.TabIndex = 18
        Me.btnCount.Text = "Count"
        Me.btnCount.UseVisualStyle = True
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
        Me.btnClose.Location = New System.Drawing.Point(191, 346)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'cbxDescendantsIncChild
        '
        Me.cbxDescendantsIncChild.BeforeTouchSize = New System.Drawing.Size(32, 32)
        Me.cbxDescendantsIncChild.DrawFocusRectangle = False
        Me.cbxDescendantsIncChild.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxDescendantsIncChild.Location = New System.Drawing.Point(244, 136)
        Me.cbxDescendantsIncChild.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDescendantsIncChild.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxDescendantsIncChild.Name = "cbxDescendantsIncChild"
        Me.cbxDescendantsIncChild.Size = New System.Drawing.Size(32, 32)
        Me.cbxDescendantsIncChild.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Office2007
        Me.cbxDescendantsIncChild.TabIndex = 16
        Me.cbxDescendantsIncChild.ThemesEnabled = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 142)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Descendants inc. Children"
        '
        'cbxDisplayMsgBox
        '
        Me.cbxDisplayMsgBox.BeforeTouchSize = New System.Drawing.Size(32, 32)
        Me.cbxDisplayMsgBox.DrawFocusRectangle = False
        Me.cbxDisplayMsgBox.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxDisplayMsgBox.Location = New System.Drawing.Point(244, 177)
        Me.cbxDisplayMsgBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDisplayMsgBox.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxDisplayMsgBox.Name = "cbxDisplayMsgBox"
        Me.cbxDisplayMsgBox.Size = New System.Drawing.Size(32, 32)
        Me.cbxDisplayMsgBox.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Office2007
        Me.cbxDisplayMsgBox.TabIndex = 14
        Me.cbxDisplayMsgBox.ThemesEnabled = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 183)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Display as Msg Box"
        '
        'cbxDefault
        '
        Me.cbxDefault.BeforeTouchSize = New System.Drawing.Size(32, 32)
        Me.cbxDefault.DrawFocusRectangle = False
        Me.cbxDefault.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxDefault.Location = New System.Drawing.Point(244, 298)
        Me.cbxDefault.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDefault.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxDefault.Name = "cbxDefault"
        Me.cbxDefault.Size = New System.Drawing.Size(32, 32)
        Me.cbxDefault.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Office2007
        Me.cbxDefault.TabIndex = 10
        Me.cbxDefault.ThemesEnabled = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 304)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Set as default action"
        '
        'cbxCallOut
        '
        Me.cbxCallOut.BeforeTouchSize = New System.Drawing.Size(32, 32)
        Me.cbxCallOut.DrawFocusRectangle = False
        Me.cbxCallOut.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxCallOut.Location = New System.Drawing.Point(244, 218)
        Me.cbxCallOut.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxCallOut.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxCallOut.Name = "cbxCallOut"
        Me.cbxCallOut.Size = New System.Drawing.Size(32, 32)
        Me.cbxCallOut.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Office2007
        Me.cbxCallOut.TabIndex = 8
        Me.cbxCallOut.ThemesEnabled = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 224)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Add as Call-Out"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 264)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Add as Topic Properties"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 102)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(212, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Label for Descendant Topics"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 63)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label for Child Topics"
        '
        'txtDescendants
        '
        Me.txtDescendants.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescendants.Location = New System.Drawing.Point(244, 98)
        Me.txtDescendants.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDescendants.Name = "txtDescendants"
        Me.txtDescendants.Size = New System.Drawing.Size(179, 26)
        Me.txtDescendants.TabIndex = 3
        '
        'txtChildren
        '
        Me.txtChildren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildren.Location = New System.Drawing.Point(244, 58)
        Me.txtChildren.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtChildren.Name = "txtChildren"
        Me.txtChildren.Size = New System.Drawing.Size(179, 26)
        Me.txtChildren.TabIndex = 2
        '
        'cbxProperties
        '
        Me.cbxProperties.BeforeTouchSize = New System.Drawing.Size(32, 32)
        Me.cbxProperties.DrawFocusRectangle = False
        Me.cbxProperties.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxProperties.Location = New System.Drawing.Point(244, 258)
        Me.cbxProperties.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxProperties.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxProperties.Name = "cbxProperties"
        Me.cbxProperties.Size = New System.Drawing.Size(32, 32)
        Me.cbxProperties.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Office2007
        Me.cbxProperties.TabIndex = 1
        Me.cbxProperties.ThemesEnabled = False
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
        Me.Label4.Size = New System.Drawing.Size(442, 38)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Topic Count Options"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'f_TopicCountOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(444, 399)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "f_TopicCountOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "f_TopicCountOptions"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxDescendantsIncChild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDisplayMsgBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxCallOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbxProperties As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescendants As System.Windows.Forms.TextBox
    Friend WithEvents txtChildren As System.Windows.Forms.TextBox
    Friend WithEvents cbxDisplayMsgBox As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbxDefault As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxCallOut As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents cbxDescendantsIncChild As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCount As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
