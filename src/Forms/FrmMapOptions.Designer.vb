Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMapOptions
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
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.cbEnabledTopicChangeReviewLog = New System.Windows.Forms.CheckBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.cbxSmartForms = New System.Windows.Forms.CheckBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.cbEnableCheckForUpdatesDialog = New System.Windows.Forms.CheckBox()
        Me.btnUpdate = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cbUseUsernameForCurrentMap = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbDisplayFormsInCenterScreen = New System.Windows.Forms.CheckBox()
        Me.cbUseLeftHandInterface = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbEnableDualRibbons = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.cbEnabledTopicChangeReviewLog)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.cbxSmartForms)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.cbEnableCheckForUpdatesDialog)
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.cbUseUsernameForCurrentMap)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbDisplayFormsInCenterScreen)
        Me.Panel1.Controls.Add(Me.cbUseLeftHandInterface)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cbEnableDualRibbons)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(507, 637)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.help1
        Me.PictureBox9.Location = New System.Drawing.Point(450, 286)
        Me.PictureBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 25
        Me.PictureBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Enable the loggin of changes in Review Comments" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when using the Topic Chnage Date/T" & _
                "ime Exended Property." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uncheck to disable this.")
        '
        'cbEnabledTopicChangeReviewLog
        '
        Me.cbEnabledTopicChangeReviewLog.AutoSize = True
        Me.cbEnabledTopicChangeReviewLog.Location = New System.Drawing.Point(34, 286)
        Me.cbEnabledTopicChangeReviewLog.Margin = New System.Windows.Forms.Padding(4)
        Me.cbEnabledTopicChangeReviewLog.Name = "cbEnabledTopicChangeReviewLog"
        Me.cbEnabledTopicChangeReviewLog.Size = New System.Drawing.Size(387, 24)
        Me.cbEnabledTopicChangeReviewLog.TabIndex = 24
        Me.cbEnabledTopicChangeReviewLog.Text = "Enable log of Topic changes in Review Comments"
        Me.cbEnabledTopicChangeReviewLog.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.help1
        Me.PictureBox8.Location = New System.Drawing.Point(450, 155)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 23
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Open dialogs at the mouse location to speed up workflow")
        '
        'cbxSmartForms
        '
        Me.cbxSmartForms.AutoSize = True
        Me.cbxSmartForms.Location = New System.Drawing.Point(34, 152)
        Me.cbxSmartForms.Margin = New System.Windows.Forms.Padding(4)
        Me.cbxSmartForms.Name = "cbxSmartForms"
        Me.cbxSmartForms.Size = New System.Drawing.Size(206, 24)
        Me.cbxSmartForms.TabIndex = 22
        Me.cbxSmartForms.Text = "Use MAP Smart Dialogs"
        Me.cbxSmartForms.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxSmartForms.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.help1
        Me.PictureBox7.Location = New System.Drawing.Point(450, 254)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 21
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Enable the check for updates when" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MindManager starts." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uncheck to disable this.")
        '
        'cbEnableCheckForUpdatesDialog
        '
        Me.cbEnableCheckForUpdatesDialog.AutoSize = True
        Me.cbEnableCheckForUpdatesDialog.Location = New System.Drawing.Point(34, 254)
        Me.cbEnableCheckForUpdatesDialog.Margin = New System.Windows.Forms.Padding(4)
        Me.cbEnableCheckForUpdatesDialog.Name = "cbEnableCheckForUpdatesDialog"
        Me.cbEnableCheckForUpdatesDialog.Size = New System.Drawing.Size(222, 24)
        Me.cbEnableCheckForUpdatesDialog.TabIndex = 20
        Me.cbEnableCheckForUpdatesDialog.Text = "Enable Check for Updates"
        Me.cbEnableCheckForUpdatesDialog.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnUpdate.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.IsBackStageButton = False
        Me.btnUpdate.Location = New System.Drawing.Point(363, 584)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 34)
        Me.btnUpdate.TabIndex = 19
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyle = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnClose.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.IsBackStageButton = False
        Me.btnClose.Location = New System.Drawing.Point(239, 584)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.help1
        Me.PictureBox6.Location = New System.Drawing.Point(450, 219)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 17
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Choose whether MAP will split commands" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "across two Ribbon Tabs to allow more commands" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to be enabled. Requires" & _
                " a restart of MindManager" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to take effect.")
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(30, 58)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(436, 51)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Set the options you wish to use while using MAP. Hover your mouse pointer over th" & _
    "e Help icons for more details."
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.help1
        Me.PictureBox5.Location = New System.Drawing.Point(450, 497)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 14
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Set the Username and Email Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as the values for the current Map.")
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.help1
        Me.PictureBox4.Location = New System.Drawing.Point(450, 457)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 13
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Enter the email address you want to use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with this copy of MindManager.")
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.help1
        Me.PictureBox3.Location = New System.Drawing.Point(450, 394)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Enter the username you want to use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with this copy of MindManager.")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.help1
        Me.PictureBox2.Location = New System.Drawing.Point(450, 186)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Check to display all MAP releated forms in the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "center of the screen rather than" & _
                " on the left/right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the MindManager application window.")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.help1
        Me.PictureBox1.Location = New System.Drawing.Point(450, 123)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Set MindManager to display Task Panes and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MAP related forms on the left hand side" & _
                " of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the application.")
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(34, 457)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(404, 26)
        Me.TextBox2.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(34, 393)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(404, 26)
        Me.TextBox1.TabIndex = 6
        '
        'cbUseUsernameForCurrentMap
        '
        Me.cbUseUsernameForCurrentMap.AutoSize = True
        Me.cbUseUsernameForCurrentMap.Location = New System.Drawing.Point(34, 496)
        Me.cbUseUsernameForCurrentMap.Margin = New System.Windows.Forms.Padding(4)
        Me.cbUseUsernameForCurrentMap.Name = "cbUseUsernameForCurrentMap"
        Me.cbUseUsernameForCurrentMap.Size = New System.Drawing.Size(303, 24)
        Me.cbUseUsernameForCurrentMap.TabIndex = 5
        Me.cbUseUsernameForCurrentMap.Text = "Update current Map with these details"
        Me.cbUseUsernameForCurrentMap.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 430)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "MindManager User Email Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 365)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "MindManager User Name"
        '
        'cbDisplayFormsInCenterScreen
        '
        Me.cbDisplayFormsInCenterScreen.AutoSize = True
        Me.cbDisplayFormsInCenterScreen.Location = New System.Drawing.Point(34, 184)
        Me.cbDisplayFormsInCenterScreen.Margin = New System.Windows.Forms.Padding(4)
        Me.cbDisplayFormsInCenterScreen.Name = "cbDisplayFormsInCenterScreen"
        Me.cbDisplayFormsInCenterScreen.Size = New System.Drawing.Size(269, 24)
        Me.cbDisplayFormsInCenterScreen.TabIndex = 2
        Me.cbDisplayFormsInCenterScreen.Text = "Display MAP forms center screen"
        Me.cbDisplayFormsInCenterScreen.UseVisualStyleBackColor = True
        '
        'cbUseLeftHandInterface
        '
        Me.cbUseLeftHandInterface.AutoSize = True
        Me.cbUseLeftHandInterface.Location = New System.Drawing.Point(34, 120)
        Me.cbUseLeftHandInterface.Margin = New System.Windows.Forms.Padding(4)
        Me.cbUseLeftHandInterface.Name = "cbUseLeftHandInterface"
        Me.cbUseLeftHandInterface.Size = New System.Drawing.Size(297, 24)
        Me.cbUseLeftHandInterface.TabIndex = 1
        Me.cbUseLeftHandInterface.Text = "Use MindManager left hand interface"
        Me.cbUseLeftHandInterface.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbUseLeftHandInterface.UseVisualStyleBackColor = True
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
        Me.Label1.Size = New System.Drawing.Size(505, 38)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "MAP Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbEnableDualRibbons
        '
        Me.cbEnableDualRibbons.AutoSize = True
        Me.cbEnableDualRibbons.Location = New System.Drawing.Point(34, 219)
        Me.cbEnableDualRibbons.Margin = New System.Windows.Forms.Padding(4)
        Me.cbEnableDualRibbons.Name = "cbEnableDualRibbons"
        Me.cbEnableDualRibbons.Size = New System.Drawing.Size(337, 24)
        Me.cbEnableDualRibbons.TabIndex = 16
        Me.cbEnableDualRibbons.Text = "Enable Dual Ribbon Tabs (requires restart)"
        Me.cbEnableDualRibbons.UseVisualStyleBackColor = True
        '
        'FrmMapOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(507, 637)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmMapOptions"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMapOptions"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cbUseUsernameForCurrentMap As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbDisplayFormsInCenterScreen As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseLeftHandInterface As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents cbEnableDualRibbons As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdate As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents cbEnableCheckForUpdatesDialog As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents cbxSmartForms As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents cbEnabledTopicChangeReviewLog As System.Windows.Forms.CheckBox
End Class
End Namespace
