Namespace Capabilities.MyMapsPlus
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_MyMapsPlusTaskPane2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_MyMapsPlusTaskPane2))
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.chName = New System.Windows.Forms.ColumnHeader()
        Me.chSize = New System.Windows.Forms.ColumnHeader()
        Me.chLastModified = New System.Windows.Forms.ColumnHeader()
        Me.chTypeStr = New System.Windows.Forms.ColumnHeader()
        Me.chAttributes = New System.Windows.Forms.ColumnHeader()
        Me.chCreated = New System.Windows.Forms.ColumnHeader()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TsCboFavorites = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsBtnAddFavorite = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnRemoveFavorite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsBtnMyDesktop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsBtnMyMaps = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnTemplates = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnMacros = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsBtnMyBox = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnMyDropbox = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnMyGoogleDrive = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnMyOneDrive = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMyMapsPlusOptions = New System.Windows.Forms.ToolStripButton()
        Me.cbEnhancedMode = New System.Windows.Forms.CheckBox()
        Me.cbMindManagerFilesOnly = New System.Windows.Forms.CheckBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TsBtnBack = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsBtnDetails = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnList = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnTile = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnSmall = New System.Windows.Forms.ToolStripButton()
        Me.TsBtnLarge = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv1
        '
        Me.lv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chSize, Me.chLastModified, Me.chTypeStr, Me.chAttributes, Me.chCreated})
        Me.lv1.HideSelection = False
        Me.lv1.LabelEdit = True
        Me.lv1.Location = New System.Drawing.Point(8, 46)
        Me.lv1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(408, 449)
        Me.lv1.TabIndex = 4
        Me.lv1.UseCompatibleStateImageBehavior = False
        '
        'chName
        '
        Me.chName.Text = "Name"
        '
        'chSize
        '
        Me.chSize.Text = "Size"
        '
        'chLastModified
        '
        Me.chLastModified.Text = "Modified"
        '
        'chTypeStr
        '
        Me.chTypeStr.Text = "Type"
        '
        'chAttributes
        '
        Me.chAttributes.Text = "Attributes"
        '
        'chCreated
        '
        Me.chCreated.Text = "Created"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.Info
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ExpTree1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbEnhancedMode)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbMindManagerFilesOnly)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lv1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer1.Size = New System.Drawing.Size(426, 978)
        Me.SplitContainer1.SplitterDistance = 435
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 8
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.AllowFolderRename = False
        Me.ExpTree1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Location = New System.Drawing.Point(8, 84)
        Me.ExpTree1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(409, 341)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.NoStartDir
        Me.ExpTree1.TabIndex = 6
        '
        'ToolStrip3
        '
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.TsCboFavorites, Me.ToolStripSeparator6, Me.TsBtnAddFavorite, Me.TsBtnRemoveFavorite})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ToolStrip3.Size = New System.Drawing.Size(424, 33)
        Me.ToolStrip3.TabIndex = 7
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(91, 28)
        Me.ToolStripLabel2.Text = "Favorites: "
        '
        'TsCboFavorites
        '
        Me.TsCboFavorites.Name = "TsCboFavorites"
        Me.TsCboFavorites.Size = New System.Drawing.Size(180, 33)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 33)
        '
        'TsBtnAddFavorite
        '
        Me.TsBtnAddFavorite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnAddFavorite.Enabled = False
        Me.TsBtnAddFavorite.Image = My.Resources.Resources.favorite_add
        Me.TsBtnAddFavorite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnAddFavorite.Name = "TsBtnAddFavorite"
        Me.TsBtnAddFavorite.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnAddFavorite.Text = "ToolStripButton1"
        Me.TsBtnAddFavorite.ToolTipText = "Add a new folder location to the Favorite list"
        '
        'TsBtnRemoveFavorite
        '
        Me.TsBtnRemoveFavorite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnRemoveFavorite.Enabled = False
        Me.TsBtnRemoveFavorite.Image = My.Resources.Resources.favorite_remove
        Me.TsBtnRemoveFavorite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnRemoveFavorite.Name = "TsBtnRemoveFavorite"
        Me.TsBtnRemoveFavorite.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnRemoveFavorite.Text = "ToolStripButton2"
        Me.TsBtnRemoveFavorite.ToolTipText = "Remove the currently selected folder location from the Favorite list"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBtnMyDesktop, Me.ToolStripSeparator5, Me.TsBtnMyMaps, Me.TsBtnTemplates, Me.TsBtnMacros, Me.ToolStripSeparator2, Me.TsBtnMyBox, Me.TsBtnMyDropbox, Me.TsBtnMyGoogleDrive, Me.TsBtnMyOneDrive, Me.ToolStripSeparator4, Me.tsMyMapsPlusOptions})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(424, 33)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsBtnMyDesktop
        '
        Me.tsBtnMyDesktop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBtnMyDesktop.Image = My.Resources.Resources.MyDesktop_16
        Me.tsBtnMyDesktop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnMyDesktop.Name = "tsBtnMyDesktop"
        Me.tsBtnMyDesktop.Size = New System.Drawing.Size(34, 28)
        Me.tsBtnMyDesktop.Text = "ToolStripButton1"
        Me.tsBtnMyDesktop.ToolTipText = "View My System"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 33)
        '
        'TsBtnMyMaps
        '
        Me.TsBtnMyMaps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnMyMaps.Image = My.Resources.Resources.MyMaps_16
        Me.TsBtnMyMaps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnMyMaps.Name = "TsBtnMyMaps"
        Me.TsBtnMyMaps.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnMyMaps.Text = "ToolStripButton2"
        Me.TsBtnMyMaps.ToolTipText = "View My Maps Folder"
        '
        'TsBtnTemplates
        '
        Me.TsBtnTemplates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnTemplates.Image = My.Resources.Resources.MyTemplates
        Me.TsBtnTemplates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnTemplates.Name = "TsBtnTemplates"
        Me.TsBtnTemplates.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnTemplates.Text = "View Map Templates"
        Me.TsBtnTemplates.ToolTipText = "View MindManager Templates"
        '
        'TsBtnMacros
        '
        Me.TsBtnMacros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnMacros.Image = My.Resources.Resources.MyMacros
        Me.TsBtnMacros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnMacros.Name = "TsBtnMacros"
        Me.TsBtnMacros.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnMacros.Text = "View My Macros"
        Me.TsBtnMacros.ToolTipText = "View MindManager Macros"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'TsBtnMyBox
        '
        Me.TsBtnMyBox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnMyBox.Image = My.Resources.Resources.Box_16
        Me.TsBtnMyBox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnMyBox.Name = "TsBtnMyBox"
        Me.TsBtnMyBox.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnMyBox.Text = "ToolStripButton3"
        Me.TsBtnMyBox.ToolTipText = "View Box Files"
        '
        'TsBtnMyDropbox
        '
        Me.TsBtnMyDropbox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnMyDropbox.Image = CType(resources.GetObject("TsBtnMyDropbox.Image"), System.Drawing.Image)
        Me.TsBtnMyDropbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnMyDropbox.Name = "TsBtnMyDropbox"
        Me.TsBtnMyDropbox.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnMyDropbox.Text = "ToolStripButton4"
        Me.TsBtnMyDropbox.ToolTipText = "View Dropbox Files"
        '
        'TsBtnMyGoogleDrive
        '
        Me.TsBtnMyGoogleDrive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnMyGoogleDrive.Image = My.Resources.Resources.Google_16
        Me.TsBtnMyGoogleDrive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnMyGoogleDrive.Name = "TsBtnMyGoogleDrive"
        Me.TsBtnMyGoogleDrive.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnMyGoogleDrive.Text = "ToolStripButton5"
        Me.TsBtnMyGoogleDrive.ToolTipText = "View Google Drive Files"
        '
        'TsBtnMyOneDrive
        '
        Me.TsBtnMyOneDrive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnMyOneDrive.Image = My.Resources.Resources.OneDrive_16
        Me.TsBtnMyOneDrive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnMyOneDrive.Name = "TsBtnMyOneDrive"
        Me.TsBtnMyOneDrive.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnMyOneDrive.Text = "ToolStripButton6"
        Me.TsBtnMyOneDrive.ToolTipText = "View OneDrive Files"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 33)
        '
        'tsMyMapsPlusOptions
        '
        Me.tsMyMapsPlusOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMyMapsPlusOptions.Image = My.Resources.Resources.Options_16
        Me.tsMyMapsPlusOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMyMapsPlusOptions.Name = "tsMyMapsPlusOptions"
        Me.tsMyMapsPlusOptions.Size = New System.Drawing.Size(34, 28)
        Me.tsMyMapsPlusOptions.Text = "Options"
        '
        'cbEnhancedMode
        '
        Me.cbEnhancedMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbEnhancedMode.AutoSize = True
        Me.cbEnhancedMode.Location = New System.Drawing.Point(225, 507)
        Me.cbEnhancedMode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbEnhancedMode.Name = "cbEnhancedMode"
        Me.cbEnhancedMode.Size = New System.Drawing.Size(152, 24)
        Me.cbEnhancedMode.TabIndex = 11
        Me.cbEnhancedMode.Text = "Enhanced Mode"
        Me.cbEnhancedMode.UseVisualStyleBackColor = True
        '
        'cbMindManagerFilesOnly
        '
        Me.cbMindManagerFilesOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbMindManagerFilesOnly.AutoSize = True
        Me.cbMindManagerFilesOnly.Location = New System.Drawing.Point(8, 507)
        Me.cbMindManagerFilesOnly.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbMindManagerFilesOnly.Name = "cbMindManagerFilesOnly"
        Me.cbMindManagerFilesOnly.Size = New System.Drawing.Size(204, 24)
        Me.cbMindManagerFilesOnly.TabIndex = 10
        Me.cbMindManagerFilesOnly.Text = "MindManager Files Only"
        Me.cbMindManagerFilesOnly.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsBtnBack, Me.ToolStripSeparator3, Me.TsBtnDetails, Me.TsBtnList, Me.TsBtnTile, Me.TsBtnSmall, Me.TsBtnLarge, Me.ToolStripSeparator1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ToolStrip2.Size = New System.Drawing.Size(424, 33)
        Me.ToolStrip2.TabIndex = 9
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TsBtnBack
        '
        Me.TsBtnBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnBack.Image = My.Resources.Resources.Back_16
        Me.TsBtnBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnBack.Name = "TsBtnBack"
        Me.TsBtnBack.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnBack.Text = "ToolStripButton1"
        Me.TsBtnBack.ToolTipText = "Move up one folder"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 33)
        '
        'TsBtnDetails
        '
        Me.TsBtnDetails.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnDetails.Image = My.Resources.Resources.Details_16
        Me.TsBtnDetails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnDetails.Name = "TsBtnDetails"
        Me.TsBtnDetails.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnDetails.Text = "Details View"
        '
        'TsBtnList
        '
        Me.TsBtnList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnList.Image = My.Resources.Resources.List_16
        Me.TsBtnList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnList.Name = "TsBtnList"
        Me.TsBtnList.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnList.Text = "List View"
        '
        'TsBtnTile
        '
        Me.TsBtnTile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnTile.Image = My.Resources.Resources.Tiles_16
        Me.TsBtnTile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnTile.Name = "TsBtnTile"
        Me.TsBtnTile.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnTile.Text = "Tile View"
        '
        'TsBtnSmall
        '
        Me.TsBtnSmall.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnSmall.Image = My.Resources.Resources.Small_16
        Me.TsBtnSmall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnSmall.Name = "TsBtnSmall"
        Me.TsBtnSmall.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnSmall.Text = "Small View"
        '
        'TsBtnLarge
        '
        Me.TsBtnLarge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBtnLarge.Image = My.Resources.Resources.Large_16
        Me.TsBtnLarge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBtnLarge.Name = "TsBtnLarge"
        Me.TsBtnLarge.Size = New System.Drawing.Size(34, 28)
        Me.TsBtnLarge.Text = "Large View"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'F_MyMapsPlusTaskPane2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(426, 978)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "F_MyMapsPlusTaskPane2"
        Me.Text = "VB Windows Explorer"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsBtnMyDesktop As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnMyMaps As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsBtnMyBox As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnMyDropbox As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnMyGoogleDrive As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnMyOneDrive As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsBtnDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnSmall As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnLarge As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnTile As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnList As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLastModified As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTypeStr As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAttributes As System.Windows.Forms.ColumnHeader
    Friend WithEvents chCreated As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbMindManagerFilesOnly As System.Windows.Forms.CheckBox
    Friend WithEvents TsBtnTemplates As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnMacros As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbEnhancedMode As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsBtnAddFavorite As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBtnRemoveFavorite As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsCboFavorites As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsMyMapsPlusOptions As System.Windows.Forms.ToolStripButton
End Class
End Namespace
