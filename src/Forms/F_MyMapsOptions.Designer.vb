Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_MyMapsOptions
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txbBoxSyncDirectory = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txbDropboxSyncDirectory = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txbGoogleDriveSyncDirectory = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txbOneDriveSyncDirectory = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbShowNotifications = New System.Windows.Forms.CheckBox
        Me.cbEnhancedMode = New System.Windows.Forms.CheckBox
        Me.cbShowMapFilesOnly = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Box"
        '
        'txbBoxSyncDirectory
        '
        Me.txbBoxSyncDirectory.Location = New System.Drawing.Point(122, 44)
        Me.txbBoxSyncDirectory.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txbBoxSyncDirectory.Name = "txbBoxSyncDirectory"
        Me.txbBoxSyncDirectory.Size = New System.Drawing.Size(346, 26)
        Me.txbBoxSyncDirectory.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 87)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Dropbox"
        '
        'txbDropboxSyncDirectory
        '
        Me.txbDropboxSyncDirectory.Location = New System.Drawing.Point(122, 82)
        Me.txbDropboxSyncDirectory.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txbDropboxSyncDirectory.Name = "txbDropboxSyncDirectory"
        Me.txbDropboxSyncDirectory.Size = New System.Drawing.Size(346, 26)
        Me.txbDropboxSyncDirectory.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 126)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Google Drive"
        '
        'txbGoogleDriveSyncDirectory
        '
        Me.txbGoogleDriveSyncDirectory.Location = New System.Drawing.Point(122, 122)
        Me.txbGoogleDriveSyncDirectory.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txbGoogleDriveSyncDirectory.Name = "txbGoogleDriveSyncDirectory"
        Me.txbGoogleDriveSyncDirectory.Size = New System.Drawing.Size(346, 26)
        Me.txbGoogleDriveSyncDirectory.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 165)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "OneDrive"
        '
        'txbOneDriveSyncDirectory
        '
        Me.txbOneDriveSyncDirectory.Location = New System.Drawing.Point(122, 160)
        Me.txbOneDriveSyncDirectory.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txbOneDriveSyncDirectory.Name = "txbOneDriveSyncDirectory"
        Me.txbOneDriveSyncDirectory.Size = New System.Drawing.Size(346, 26)
        Me.txbOneDriveSyncDirectory.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 558)
        Me.Panel1.TabIndex = 13
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(425, 505)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbShowNotifications)
        Me.GroupBox2.Controls.Add(Me.cbEnhancedMode)
        Me.GroupBox2.Controls.Add(Me.cbShowMapFilesOnly)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 336)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(519, 154)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Treeview Options"
        '
        'cbShowNotifications
        '
        Me.cbShowNotifications.AutoSize = True
        Me.cbShowNotifications.Location = New System.Drawing.Point(14, 111)
        Me.cbShowNotifications.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbShowNotifications.Name = "cbShowNotifications"
        Me.cbShowNotifications.Size = New System.Drawing.Size(258, 24)
        Me.cbShowNotifications.TabIndex = 2
        Me.cbShowNotifications.Text = "Show Notifications on Left-Click"
        Me.cbShowNotifications.UseVisualStyleBackColor = True
        '
        'cbEnhancedMode
        '
        Me.cbEnhancedMode.AutoSize = True
        Me.cbEnhancedMode.Location = New System.Drawing.Point(14, 76)
        Me.cbEnhancedMode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbEnhancedMode.Name = "cbEnhancedMode"
        Me.cbEnhancedMode.Size = New System.Drawing.Size(206, 24)
        Me.cbEnhancedMode.TabIndex = 1
        Me.cbEnhancedMode.Text = "Enable Enhanced Mode"
        Me.cbEnhancedMode.UseVisualStyleBackColor = True
        '
        'cbShowMapFilesOnly
        '
        Me.cbShowMapFilesOnly.AutoSize = True
        Me.cbShowMapFilesOnly.Location = New System.Drawing.Point(14, 42)
        Me.cbShowMapFilesOnly.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbShowMapFilesOnly.Name = "cbShowMapFilesOnly"
        Me.cbShowMapFilesOnly.Size = New System.Drawing.Size(248, 24)
        Me.cbShowMapFilesOnly.TabIndex = 0
        Me.cbShowMapFilesOnly.Text = "Show MindManager Files Only"
        Me.cbShowMapFilesOnly.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txbOneDriveSyncDirectory)
        Me.GroupBox1.Controls.Add(Me.txbGoogleDriveSyncDirectory)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txbDropboxSyncDirectory)
        Me.GroupBox1.Controls.Add(Me.txbBoxSyncDirectory)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 114)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(519, 213)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Local Cloud Storage Directories"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.MAPforMindManager.My.Resources.Resources.OneDrive_16
        Me.PictureBox4.Location = New System.Drawing.Point(478, 164)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 15
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Click to browse to your local OneDrive directory")
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.MAPforMindManager.My.Resources.Resources.Google_16
        Me.PictureBox3.Location = New System.Drawing.Point(478, 124)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 14
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Click to browse to your local Google Drive directory")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.MAPforMindManager.My.Resources.Resources.Dropbox_16
        Me.PictureBox2.Location = New System.Drawing.Point(478, 86)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Click to browse to your local Dropbox directory")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MAPforMindManager.My.Resources.Resources.Box_16
        Me.PictureBox1.Location = New System.Drawing.Point(478, 46)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Click to browse to your local Box directory")
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(12, 58)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(526, 51)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Set the local directories for your cloud storage apps here. Click the app icon to" & _
            " browse to the directory."
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(558, 38)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "MyMapsPlus Options"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F_MyMapsOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(560, 558)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "F_MyMapsOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MyMapsPlus Options"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txbBoxSyncDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txbDropboxSyncDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txbGoogleDriveSyncDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txbOneDriveSyncDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbEnhancedMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowMapFilesOnly As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents cbShowNotifications As System.Windows.Forms.CheckBox
End Class
End Namespace
