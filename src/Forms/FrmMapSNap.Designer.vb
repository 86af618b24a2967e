Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMapSNap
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
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv
        Me.btnSnap = New Syncfusion.Windows.Forms.ButtonAdv
        Me.cbxUnlimited = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv
        Me.cbxComment = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv
        Me.cbxSnapToClipboard = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv
        Me.cbxSnapImage = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv
        Me.nudSnapsToStore = New Syncfusion.Windows.Forms.Tools.NumericUpDownExt
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbxSnapInterval = New Syncfusion.Windows.Forms.Tools.ComboBoxAdv
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.cbxUnlimited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxSnapToClipboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxSnapImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSnapsToStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxSnapInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSnap)
        Me.Panel1.Controls.Add(Me.cbxUnlimited)
        Me.Panel1.Controls.Add(Me.cbxComment)
        Me.Panel1.Controls.Add(Me.cbxSnapToClipboard)
        Me.Panel1.Controls.Add(Me.cbxSnapImage)
        Me.Panel1.Controls.Add(Me.nudSnapsToStore)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbxSnapInterval)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(438, 321)
        Me.Panel1.TabIndex = 18
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(185, 268)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 34
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'btnSnap
        '
        Me.btnSnap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSnap.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnSnap.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnSnap.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnSnap.ForeColor = System.Drawing.Color.White
        Me.btnSnap.IsBackStageButton = False
        Me.btnSnap.Location = New System.Drawing.Point(307, 268)
        Me.btnSnap.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSnap.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnSnap.Name = "btnSnap"
        Me.btnSnap.Size = New System.Drawing.Size(112, 34)
        Me.btnSnap.TabIndex = 33
        Me.btnSnap.Text = "Snap Map"
        Me.btnSnap.UseVisualStyle = True
        '
        'cbxUnlimited
        '
        Me.cbxUnlimited.BeforeTouchSize = New System.Drawing.Size(128, 32)
        Me.cbxUnlimited.DrawFocusRectangle = False
        Me.cbxUnlimited.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxUnlimited.Location = New System.Drawing.Point(309, 94)
        Me.cbxUnlimited.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxUnlimited.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxUnlimited.Name = "cbxUnlimited"
        Me.cbxUnlimited.Size = New System.Drawing.Size(128, 32)
        Me.cbxUnlimited.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxUnlimited.TabIndex = 32
        Me.cbxUnlimited.Text = "Unlimited"
        Me.cbxUnlimited.ThemesEnabled = False
        '
        'cbxComment
        '
        Me.cbxComment.BeforeTouchSize = New System.Drawing.Size(356, 32)
        Me.cbxComment.DrawFocusRectangle = False
        Me.cbxComment.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxComment.Location = New System.Drawing.Point(21, 212)
        Me.cbxComment.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxComment.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxComment.Name = "cbxComment"
        Me.cbxComment.Size = New System.Drawing.Size(356, 32)
        Me.cbxComment.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxComment.TabIndex = 31
        Me.cbxComment.Text = "Insert Review Comment on Quick Snap"
        Me.cbxComment.ThemesEnabled = False
        '
        'cbxSnapToClipboard
        '
        Me.cbxSnapToClipboard.BeforeTouchSize = New System.Drawing.Size(356, 32)
        Me.cbxSnapToClipboard.DrawFocusRectangle = False
        Me.cbxSnapToClipboard.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxSnapToClipboard.Location = New System.Drawing.Point(21, 176)
        Me.cbxSnapToClipboard.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxSnapToClipboard.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxSnapToClipboard.Name = "cbxSnapToClipboard"
        Me.cbxSnapToClipboard.Size = New System.Drawing.Size(356, 32)
        Me.cbxSnapToClipboard.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxSnapToClipboard.TabIndex = 30
        Me.cbxSnapToClipboard.Text = "Send image to Clipboard on Quick Snap"
        Me.cbxSnapToClipboard.ThemesEnabled = False
        '
        'cbxSnapImage
        '
        Me.cbxSnapImage.BeforeTouchSize = New System.Drawing.Size(356, 32)
        Me.cbxSnapImage.DrawFocusRectangle = False
        Me.cbxSnapImage.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxSnapImage.Location = New System.Drawing.Point(21, 140)
        Me.cbxSnapImage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxSnapImage.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxSnapImage.Name = "cbxSnapImage"
        Me.cbxSnapImage.Size = New System.Drawing.Size(356, 32)
        Me.cbxSnapImage.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxSnapImage.TabIndex = 28
        Me.cbxSnapImage.Text = "Create Snap Image"
        Me.cbxSnapImage.ThemesEnabled = False
        '
        'nudSnapsToStore
        '
        Me.nudSnapsToStore.BeforeTouchSize = New System.Drawing.Size(64, 26)
        Me.nudSnapsToStore.BorderColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.nudSnapsToStore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudSnapsToStore.Location = New System.Drawing.Point(220, 94)
        Me.nudSnapsToStore.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.nudSnapsToStore.MetroColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.nudSnapsToStore.Name = "nudSnapsToStore"
        Me.nudSnapsToStore.Size = New System.Drawing.Size(64, 26)
        Me.nudSnapsToStore.TabIndex = 26
        Me.nudSnapsToStore.VisualStyle = Syncfusion.Windows.Forms.VisualStyle.Metro
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 60)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 20)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Auto-Snap Interval:"
        '
        'cbxSnapInterval
        '
        Me.cbxSnapInterval.BackColor = System.Drawing.Color.White
        Me.cbxSnapInterval.BeforeTouchSize = New System.Drawing.Size(110, 28)
        Me.cbxSnapInterval.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.cbxSnapInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSnapInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxSnapInterval.Items.AddRange(New Object() {"Off", "5 Minutes", "10 Minutes", "15 Minutes", "30 Minutes", "60 Minutes"})
        Me.cbxSnapInterval.Location = New System.Drawing.Point(220, 54)
        Me.cbxSnapInterval.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxSnapInterval.Name = "cbxSnapInterval"
        Me.cbxSnapInterval.Size = New System.Drawing.Size(110, 28)
        Me.cbxSnapInterval.Style = Syncfusion.Windows.Forms.VisualStyle.Metro
        Me.cbxSnapInterval.TabIndex = 24
        Me.cbxSnapInterval.Text = "Off"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 100)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Number of Snaps to store:"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(436, 38)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Map Snap"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmMapSNap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(438, 321)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmMapSNap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Excel Property Details"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxUnlimited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxSnapToClipboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxSnapImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSnapsToStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxSnapInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudSnapsToStore As Syncfusion.Windows.Forms.Tools.NumericUpDownExt
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbxSnapInterval As Syncfusion.Windows.Forms.Tools.ComboBoxAdv
    Friend WithEvents cbxSnapImage As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents cbxSnapToClipboard As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents cbxComment As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents cbxUnlimited As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents btnSnap As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
