Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcMapFavouritesFrm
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
        Me.txtFavouriteCaption = New System.Windows.Forms.TextBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.cbExternalBrowser = New System.Windows.Forms.CheckBox()
        Me.cbDefaultFavourite = New System.Windows.Forms.CheckBox()
        Me.cbxFavouriteEnabled = New System.Windows.Forms.CheckBox()
        Me.txtFavouriteTarget = New System.Windows.Forms.TextBox()
        Me.cboFavourite = New System.Windows.Forms.ComboBox()
        Me.cbShowBiggerplateMnu = New System.Windows.Forms.CheckBox()
        Me.cbShowMapsForThatMnu = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpdate = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnClose = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.lblFavouriteCaption = New System.Windows.Forms.Label()
        Me.lblIlbraryMenus = New System.Windows.Forms.Label()
        Me.lblSelectFavourite = New System.Windows.Forms.Label()
        Me.lblIcon = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFavouriteCaption
        '
        Me.txtFavouriteCaption.Enabled = False
        Me.txtFavouriteCaption.Location = New System.Drawing.Point(166, 174)
        Me.txtFavouriteCaption.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFavouriteCaption.Name = "txtFavouriteCaption"
        Me.txtFavouriteCaption.Size = New System.Drawing.Size(302, 26)
        Me.txtFavouriteCaption.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtFavouriteCaption, "Enter the Caption for the link." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This will appear on the menu.")
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Enabled = False
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"File", "Macro", "Map", "Url"})
        Me.cboType.Location = New System.Drawing.Point(540, 134)
        Me.cboType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(128, 28)
        Me.cboType.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cboType, "Select the type of link of the current MAP Favourite ")
        '
        'cbExternalBrowser
        '
        Me.cbExternalBrowser.AutoSize = True
        Me.cbExternalBrowser.Enabled = False
        Me.cbExternalBrowser.Location = New System.Drawing.Point(372, 252)
        Me.cbExternalBrowser.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbExternalBrowser.Name = "cbExternalBrowser"
        Me.cbExternalBrowser.Size = New System.Drawing.Size(188, 24)
        Me.cbExternalBrowser.TabIndex = 10
        Me.cbExternalBrowser.Text = "Use External Browser"
        Me.ToolTip1.SetToolTip(Me.cbExternalBrowser, "Tells this favourite to use an external" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "browser for web links. Use is web pages are" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "not rendering correctly in the in" & _
        "ternal browser.")
        Me.cbExternalBrowser.UseVisualStyleBackColor = True
        '
        'cbDefaultFavourite
        '
        Me.cbDefaultFavourite.AutoSize = True
        Me.cbDefaultFavourite.Enabled = False
        Me.cbDefaultFavourite.Location = New System.Drawing.Point(273, 252)
        Me.cbDefaultFavourite.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbDefaultFavourite.Name = "cbDefaultFavourite"
        Me.cbDefaultFavourite.Size = New System.Drawing.Size(87, 24)
        Me.cbDefaultFavourite.TabIndex = 9
        Me.cbDefaultFavourite.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.cbDefaultFavourite, "Selects this favourite as the default that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will be accessed when clicking th" & _
        "e top" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "section of the MAP Favourites command.")
        Me.cbDefaultFavourite.UseVisualStyleBackColor = True
        '
        'cbxFavouriteEnabled
        '
        Me.cbxFavouriteEnabled.AutoSize = True
        Me.cbxFavouriteEnabled.Enabled = False
        Me.cbxFavouriteEnabled.Location = New System.Drawing.Point(166, 252)
        Me.cbxFavouriteEnabled.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxFavouriteEnabled.Name = "cbxFavouriteEnabled"
        Me.cbxFavouriteEnabled.Size = New System.Drawing.Size(94, 24)
        Me.cbxFavouriteEnabled.TabIndex = 8
        Me.cbxFavouriteEnabled.Text = "Enabled"
        Me.ToolTip1.SetToolTip(Me.cbxFavouriteEnabled, "Enables the favourite so it appears in the menu.")
        Me.cbxFavouriteEnabled.UseVisualStyleBackColor = True
        '
        'txtFavouriteTarget
        '
        Me.txtFavouriteTarget.Enabled = False
        Me.txtFavouriteTarget.Location = New System.Drawing.Point(166, 213)
        Me.txtFavouriteTarget.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFavouriteTarget.Name = "txtFavouriteTarget"
        Me.txtFavouriteTarget.Size = New System.Drawing.Size(362, 26)
        Me.txtFavouriteTarget.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtFavouriteTarget, "Type, Paste or use the Select button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to enter the details of the link targ" & _
        "et.")
        '
        'cboFavourite
        '
        Me.cboFavourite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFavourite.FormattingEnabled = True
        Me.cboFavourite.Items.AddRange(New Object() {"Slot 1", "Slot 2", "Slot 3", "Slot 4", "Slot 5"})
        Me.cboFavourite.Location = New System.Drawing.Point(166, 134)
        Me.cboFavourite.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboFavourite.Name = "cboFavourite"
        Me.cboFavourite.Size = New System.Drawing.Size(302, 28)
        Me.cboFavourite.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboFavourite, "Select the MAP Favourite you want to edit")
        '
        'cbShowBiggerplateMnu
        '
        Me.cbShowBiggerplateMnu.AutoSize = True
        Me.cbShowBiggerplateMnu.Location = New System.Drawing.Point(166, 345)
        Me.cbShowBiggerplateMnu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbShowBiggerplateMnu.Name = "cbShowBiggerplateMnu"
        Me.cbShowBiggerplateMnu.Size = New System.Drawing.Size(339, 24)
        Me.cbShowBiggerplateMnu.TabIndex = 0
        Me.cbShowBiggerplateMnu.Text = "Show Biggerplate Menu (Requires Restart)"
        Me.ToolTip1.SetToolTip(Me.cbShowBiggerplateMnu, "Enabled the Biggerplate menu entry.")
        Me.cbShowBiggerplateMnu.UseVisualStyleBackColor = True
        '
        'cbShowMapsForThatMnu
        '
        Me.cbShowMapsForThatMnu.AutoSize = True
        Me.cbShowMapsForThatMnu.Location = New System.Drawing.Point(166, 380)
        Me.cbShowMapsForThatMnu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbShowMapsForThatMnu.Name = "cbShowMapsForThatMnu"
        Me.cbShowMapsForThatMnu.Size = New System.Drawing.Size(356, 24)
        Me.cbShowMapsForThatMnu.TabIndex = 1
        Me.cbShowMapsForThatMnu.Text = "Show Maps for That Menu (Requires Restart)"
        Me.ToolTip1.SetToolTip(Me.cbShowMapsForThatMnu, "Enables the Maps for That menu entry.")
        Me.cbShowMapsForThatMnu.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LinkLabel4)
        Me.Panel1.Controls.Add(Me.LinkLabel3)
        Me.Panel1.Controls.Add(Me.cboFavourite)
        Me.Panel1.Controls.Add(Me.txtFavouriteCaption)
        Me.Panel1.Controls.Add(Me.cbShowMapsForThatMnu)
        Me.Panel1.Controls.Add(Me.lblFavouriteCaption)
        Me.Panel1.Controls.Add(Me.cbShowBiggerplateMnu)
        Me.Panel1.Controls.Add(Me.lblIlbraryMenus)
        Me.Panel1.Controls.Add(Me.lblSelectFavourite)
        Me.Panel1.Controls.Add(Me.lblIcon)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblOptions)
        Me.Panel1.Controls.Add(Me.txtFavouriteTarget)
        Me.Panel1.Controls.Add(Me.pbIcon)
        Me.Panel1.Controls.Add(Me.cbxFavouriteEnabled)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.cbDefaultFavourite)
        Me.Panel1.Controls.Add(Me.cboType)
        Me.Panel1.Controls.Add(Me.cbExternalBrowser)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(694, 474)
        Me.Panel1.TabIndex = 0
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnUpdate.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.IsBackStageButton = False
        Me.btnUpdate.Location = New System.Drawing.Point(562, 421)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnUpdate.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 34)
        Me.btnUpdate.TabIndex = 26
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyle = True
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
        Me.btnClose.Location = New System.Drawing.Point(441, 421)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 34)
        Me.btnClose.TabIndex = 25
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyle = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(18, 51)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(657, 72)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Choose the settings for your MAP Favorites. Select one of the pre-defined slots a" & _
    "nd its type from the Drop-Down menus and configure the Caption and other options" & _
    " to you requirements. "
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(692, 38)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "MAP Favorite Settings"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.DisabledLinkColor = System.Drawing.Color.Gray
        Me.LinkLabel4.Enabled = False
        Me.LinkLabel4.Location = New System.Drawing.Point(540, 218)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(111, 20)
        Me.LinkLabel4.TabIndex = 22
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Select/Browse"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.DisabledLinkColor = System.Drawing.Color.Gray
        Me.LinkLabel3.Enabled = False
        Me.LinkLabel3.Location = New System.Drawing.Point(224, 302)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel3.TabIndex = 21
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Change Icon"
        '
        'lblFavouriteCaption
        '
        Me.lblFavouriteCaption.AutoSize = True
        Me.lblFavouriteCaption.Location = New System.Drawing.Point(18, 178)
        Me.lblFavouriteCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFavouriteCaption.Name = "lblFavouriteCaption"
        Me.lblFavouriteCaption.Size = New System.Drawing.Size(129, 20)
        Me.lblFavouriteCaption.TabIndex = 18
        Me.lblFavouriteCaption.Text = "Favorite Caption:"
        '
        'lblIlbraryMenus
        '
        Me.lblIlbraryMenus.AutoSize = True
        Me.lblIlbraryMenus.Location = New System.Drawing.Point(18, 345)
        Me.lblIlbraryMenus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIlbraryMenus.Name = "lblIlbraryMenus"
        Me.lblIlbraryMenus.Size = New System.Drawing.Size(119, 20)
        Me.lblIlbraryMenus.TabIndex = 17
        Me.lblIlbraryMenus.Text = "Library Options:"
        '
        'lblSelectFavourite
        '
        Me.lblSelectFavourite.AutoSize = True
        Me.lblSelectFavourite.Location = New System.Drawing.Point(18, 138)
        Me.lblSelectFavourite.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSelectFavourite.Name = "lblSelectFavourite"
        Me.lblSelectFavourite.Size = New System.Drawing.Size(128, 20)
        Me.lblSelectFavourite.TabIndex = 4
        Me.lblSelectFavourite.Text = "Select Favourite:"
        '
        'lblIcon
        '
        Me.lblIcon.AutoSize = True
        Me.lblIcon.Location = New System.Drawing.Point(18, 286)
        Me.lblIcon.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIcon.Name = "lblIcon"
        Me.lblIcon.Size = New System.Drawing.Size(44, 20)
        Me.lblIcon.TabIndex = 16
        Me.lblIcon.Text = "Icon:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 218)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Favorite Target:"
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.Location = New System.Drawing.Point(18, 254)
        Me.lblOptions.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(129, 20)
        Me.lblOptions.TabIndex = 15
        Me.lblOptions.Text = "Favorite Options:"
        '
        'pbIcon
        '
        Me.pbIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbIcon.Enabled = False
        Me.pbIcon.Location = New System.Drawing.Point(166, 286)
        Me.pbIcon.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(47, 47)
        Me.pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbIcon.TabIndex = 13
        Me.pbIcon.TabStop = False
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(480, 138)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(47, 20)
        Me.lblType.TabIndex = 12
        Me.lblType.Text = "Type:"
        '
        'UcMapFavouritesFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(694, 474)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "UcMapFavouritesFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configure MAP Favourites"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFavouriteCaption As System.Windows.Forms.TextBox
    Friend WithEvents lblFavouriteCaption As System.Windows.Forms.Label
    Friend WithEvents lblIlbraryMenus As System.Windows.Forms.Label
    Friend WithEvents lblIcon As System.Windows.Forms.Label
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cbExternalBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents cbDefaultFavourite As System.Windows.Forms.CheckBox
    Friend WithEvents cbxFavouriteEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtFavouriteTarget As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSelectFavourite As System.Windows.Forms.Label
    Friend WithEvents cboFavourite As System.Windows.Forms.ComboBox
    Friend WithEvents cbShowBiggerplateMnu As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowMapsForThatMnu As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnUpdate As Syncfusion.Windows.Forms.ButtonAdv
End Class
End Namespace
