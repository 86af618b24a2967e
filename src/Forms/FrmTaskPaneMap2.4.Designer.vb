Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.ToolStripMenuItem50.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem50.Text = "Options"
        '
        'HomeTopicEnabledInRibbon
        '
        Me.HomeTopicEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.HomeTopicEnabledInRibbon.Name = "HomeTopicEnabledInRibbon"
        Me.HomeTopicEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.HomeTopicEnabledInRibbon.Text = "Show in Ribbon"
        Me.HomeTopicEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'HomeTopicFavorite
        '
        Me.HomeTopicFavorite.Image = My.Resources.Resources.flag_green
        Me.HomeTopicFavorite.Name = "HomeTopicFavorite"
        Me.HomeTopicFavorite.Size = New System.Drawing.Size(255, 32)
        Me.HomeTopicFavorite.Text = "Show in Quick Menu"
        Me.HomeTopicFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem53
        '
        Me.ToolStripMenuItem53.Enabled = False
        Me.ToolStripMenuItem53.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem53.Text = "Settings"
        Me.ToolStripMenuItem53.ToolTipText = "There are no settings for this command"
        '
        'cmsHyperlinkToAttachment
        '
        Me.cmsHyperlinkToAttachment.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsHyperlinkToAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem54, Me.HyperlinkToAttachmentEnabledInRibbon, Me.HyperlinkToAttachmentFavorite, Me.ToolStripMenuItem57})
        Me.cmsHyperlinkToAttachment.Name = "ContextMenuStrip1"
        Me.cmsHyperlinkToAttachment.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem54
        '
        Me.ToolStripMenuItem54.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem54.Enabled = False
        Me.ToolStripMenuItem54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem54.Text = "Options"
        '
        'HyperlinkToAttachmentEnabledInRibbon
        '
        Me.HyperlinkToAttachmentEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.HyperlinkToAttachmentEnabledInRibbon.Name = "HyperlinkToAttachmentEnabledInRibbon"
        Me.HyperlinkToAttachmentEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.HyperlinkToAttachmentEnabledInRibbon.Text = "Show in Ribbon"
        Me.HyperlinkToAttachmentEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'HyperlinkToAttachmentFavorite
        '
        Me.HyperlinkToAttachmentFavorite.Image = My.Resources.Resources.flag_green
        Me.HyperlinkToAttachmentFavorite.Name = "HyperlinkToAttachmentFavorite"
        Me.HyperlinkToAttachmentFavorite.Size = New System.Drawing.Size(255, 32)
        Me.HyperlinkToAttachmentFavorite.Text = "Show in Quick Menu"
        Me.HyperlinkToAttachmentFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem57
        '
        Me.ToolStripMenuItem57.Enabled = False
        Me.ToolStripMenuItem57.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem57.Name = "ToolStripMenuItem57"
        Me.ToolStripMenuItem57.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem57.Text = "Settings"
        Me.ToolStripMenuItem57.ToolTipText = "There are no settings for this command"
        '
        'cmsImageExport
        '
        Me.cmsImageExport.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsImageExport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem58, Me.ImageExportWordToolStripMenuItem, Me.ImageExportPowerPointToolStripMenuItem, Me.ToolStripMenuItem59, Me.ImageExportEnabledInRibbon, Me.ImageExportFavorite, Me.ImageExportSettings})
        Me.cmsImageExport.Name = "ContextMenuStrip1"
        Me.cmsImageExport.Size = New System.Drawing.Size(302, 228)
        '
        'ToolStripMenuItem58
        '
        Me.ToolStripMenuItem58.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem58.Enabled = False
        Me.ToolStripMenuItem58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem58.Name = "ToolStripMenuItem58"
        Me.ToolStripMenuItem58.Size = New System.Drawing.Size(301, 32)
        Me.ToolStripMenuItem58.Text = "Extra Commands"
        '
        'ImageExportWordToolStripMenuItem
        '
        Me.ImageExportWordToolStripMenuItem.Image = My.Resources.Resources.Word_icon
        Me.ImageExportWordToolStripMenuItem.Name = "ImageExportWordToolStripMenuItem"
        Me.ImageExportWordToolStripMenuItem.Size = New System.Drawing.Size(301, 32)
        Me.ImageExportWordToolStripMenuItem.Text = "Image Export (Word)"
        '
        'ImageExportPowerPointToolStripMenuItem
        '
        Me.ImageExportPowerPointToolStripMenuItem.Image = My.Resources.Resources.PowerPoint_icon
        Me.ImageExportPowerPointToolStripMenuItem.Name = "ImageExportPowerPointToolStripMenuItem"
        Me.ImageExportPowerPointToolStripMenuItem.Size = New System.Drawing.Size(301, 32)
        Me.ImageExportPowerPointToolStripMenuItem.Text = "Image Export (PowerPoint)"
        '
        'ToolStripMenuItem59
        '
        Me.ToolStripMenuItem59.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem59.Enabled = False
        Me.ToolStripMenuItem59.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem59.Name = "ToolStripMenuItem59"
        Me.ToolStripMenuItem59.Size = New System.Drawing.Size(301, 32)
        Me.ToolStripMenuItem59.Text = "Options"
        '
        'ImageExportEnabledInRibbon
        '
        Me.ImageExportEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.ImageExportEnabledInRibbon.Name = "ImageExportEnabledInRibbon"
        Me.ImageExportEnabledInRibbon.Size = New System.Drawing.Size(301, 32)
        Me.ImageExportEnabledInRibbon.Text = "Show in Ribbon"
        '
        'ImageExportFavorite
        '
        Me.ImageExportFavorite.Image = My.Resources.Resources.flag_green
        Me.ImageExportFavorite.Name = "ImageExportFavorite"
        Me.ImageExportFavorite.Size = New System.Drawing.Size(301, 32)
        Me.ImageExportFavorite.Text = "Show in Quick Menu"
        '
        'ImageExportSettings
        '
        Me.ImageExportSettings.Image = My.Resources.Resources.gear
        Me.ImageExportSettings.Name = "ImageExportSettings"
        Me.ImageExportSettings.Size = New System.Drawing.Size(301, 32)
        Me.ImageExportSettings.Text = "Settings"
        '
        'cmsImageExtractor
        '
        Me.cmsImageExtractor.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsImageExtractor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem63, Me.ImageExtractorEnabledInRibbon, Me.ImageExtractorFavorite, Me.ToolStripMenuItem66})
        Me.cmsImageExtractor.Name = "ContextMenuStrip1"
        Me.cmsImageExtractor.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem63
        '
        Me.ToolStripMenuItem63.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem63.Enabled = False
        Me.ToolStripMenuItem63.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem63.Name = "ToolStripMenuItem63"
        Me.ToolStripMenuItem63.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem63.Text = "Options"
        '
        'ImageExtractorEnabledInRibbon
        '
        Me.ImageExtractorEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.ImageExtractorEnabledInRibbon.Name = "ImageExtractorEnabledInRibbon"
        Me.ImageExtractorEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.ImageExtractorEnabledInRibbon.Text = "Show in Ribbon"
        Me.ImageExtractorEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'ImageExtractorFavorite
        '
        Me.ImageExtractorFavorite.Image = My.Resources.Resources.flag_green
        Me.ImageExtractorFavorite.Name = "ImageExtractorFavorite"
        Me.ImageExtractorFavorite.Size = New System.Drawing.Size(255, 32)
        Me.ImageExtractorFavorite.Text = "Show in Quick Menu"
        Me.ImageExtractorFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem66
        '
        Me.ToolStripMenuItem66.Enabled = False
        Me.ToolStripMenuItem66.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem66.Name = "ToolStripMenuItem66"
        Me.ToolStripMenuItem66.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem66.Text = "Settings"
        Me.ToolStripMenuItem66.ToolTipText = "There are no settings for this command"
        '
        'cmsLeftMap
        '
        Me.cmsLeftMap.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsLeftMap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem67, Me.LeftMapEnabledInRibbon, Me.LeftMapFavorite, Me.ToolStripMenuItem70})
        Me.cmsLeftMap.Name = "ContextMenuStrip1"
        Me.cmsLeftMap.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem67
        '
        Me.ToolStripMenuItem67.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem67.Enabled = False
        Me.ToolStripMenuItem67.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem67.Name = "ToolStripMenuItem67"
        Me.ToolStripMenuItem67.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem67.Text = "Options"
        '
        'LeftMapEnabledInRibbon
        '
        Me.LeftMapEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.LeftMapEnabledInRibbon.Name = "LeftMapEnabledInRibbon"
        Me.LeftMapEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.LeftMapEnabledInRibbon.Text = "Show in Ribbon"
        Me.LeftMapEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'LeftMapFavorite
        '
        Me.LeftMapFavorite.Image = My.Resources.Resources.flag_green
        Me.LeftMapFavorite.Name = "LeftMapFavorite"
        Me.LeftMapFavorite.Size = New System.Drawing.Size(255, 32)
        Me.LeftMapFavorite.Text = "Show in Quick Menu"
        Me.LeftMapFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem70
        '
        Me.ToolStripMenuItem70.Enabled = False
        Me.ToolStripMenuItem70.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem70.Name = "ToolStripMenuItem70"
        Me.ToolStripMenuItem70.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem70.Text = "Settings"
        Me.ToolStripMenuItem70.ToolTipText = "There are no settings for this function."
        '
        'cmsLinkedMapRollUp
        '
        Me.cmsLinkedMapRollUp.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsLinkedMapRollUp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem71, Me.LinkedMapRollUpEnabledInRibbon, Me.LinkedMapRollUpFavorite, Me.ToolStripMenuItem74})
        Me.cmsLinkedMapRollUp.Name = "ContextMenuStrip1"
        Me.cmsLinkedMapRollUp.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem71
        '
        Me.ToolStripMenuItem71.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem71.Enabled = False
        Me.ToolStripMenuItem71.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem71.Name = "ToolStripMenuItem71"
        Me.ToolStripMenuItem71.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem71.Text = "Options"
        '
        'LinkedMapRollUpEnabledInRibbon
        '
        Me.LinkedMapRollUpEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.LinkedMapRollUpEnabledInRibbon.Name = "LinkedMapRollUpEnabledInRibbon"
        Me.LinkedMapRollUpEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.LinkedMapRollUpEnabledInRibbon.Text = "Show in Ribbon"
        Me.LinkedMapRollUpEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'LinkedMapRollUpFavorite
        '
        Me.LinkedMapRollUpFavorite.Image = My.Resources.Resources.flag_green
        Me.LinkedMapRollUpFavorite.Name = "LinkedMapRollUpFavorite"
        Me.LinkedMapRollUpFavorite.Size = New System.Drawing.Size(255, 32)
        Me.LinkedMapRollUpFavorite.Text = "Show in Quick Menu"
        Me.LinkedMapRollUpFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem74
        '
        Me.ToolStripMenuItem74.Enabled = False
        Me.ToolStripMenuItem74.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem74.Name = "ToolStripMenuItem74"
        Me.ToolStripMenuItem74.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem74.Text = "Settings"
        Me.ToolStripMenuItem74.ToolTipText = "There are no settings for this command"
        '
        'cmsLinkToPdfPage
        '
        Me.cmsLinkToPdfPage.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsLinkToPdfPage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem75, Me.LinkToPdfPageEnabledInRibbon, Me.linkToPdfPageFavorite, Me.ToolStripMenuItem78})
        Me.cmsLinkToPdfPage.Name = "ContextMenuStrip1"
        Me.cmsLinkToPdfPage.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem75
        '
        Me.ToolStripMenuItem75.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem75.Enabled = False
        Me.ToolStripMenuItem75.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem75.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ToolStripMenuItem75.Name = "ToolStripMenuItem75"
        Me.ToolStripMenuItem75.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem75.Text = "Options"
        '
        'LinkToPdfPageEnabledInRibbon
        '
        Me.LinkToPdfPageEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.LinkToPdfPageEnabledInRibbon.Name = "LinkToPdfPageEnabledInRibbon"
        Me.LinkToPdfPageEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.LinkToPdfPageEnabledInRibbon.Text = "Show in Ribbon"
        '
        'linkToPdfPageFavorite
        '
        Me.linkToPdfPageFavorite.Image = My.Resources.Resources.flag_green
        Me.linkToPdfPageFavorite.Name = "linkToPdfPageFavorite"
        Me.linkToPdfPageFavorite.Size = New System.Drawing.Size(255, 32)
        Me.linkToPdfPageFavorite.Text = "Show in Quick Menu"
        '
        'ToolStripMenuItem78
        '
        Me.ToolStripMenuItem78.Enabled = False
        Me.ToolStripMenuItem78.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem78.Name = "ToolStripMenuItem78"
        Me.ToolStripMenuItem78.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem78.Text = "Settings"
        Me.ToolStripMenuItem78.ToolTipText = "There are no setting for this command"
        '
        'cmsLockTopicText
        '
        Me.cmsLockTopicText.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsLockTopicText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem79, Me.TopicTextLockEnabledInRibbon, Me.TopicTextLockFavorite, Me.ToolStripMenuItem82})
        Me.cmsLockTopicText.Name = "ContextMenuStrip1"
        Me.cmsLockTopicText.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem79
        '
        Me.ToolStripMenuItem79.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem79.Enabled = False
        Me.ToolStripMenuItem79.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem79.Name = "ToolStripMenuItem79"
        Me.ToolStripMenuItem79.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem79.Text = "Options"
        '
        'TopicTextLockEnabledInRibbon
        '
        Me.TopicTextLockEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicTextLockEnabledInRibbon.Name = "TopicTextLockEnabledInRibbon"
        Me.TopicTextLockEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicTextLockEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicTextLockEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicTextLockFavorite
        '
        Me.TopicTextLockFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicTextLockFavorite.Name = "TopicTextLockFavorite"
        Me.TopicTextLockFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicTextLockFavorite.Text = "Show in Quick Menu"
        Me.TopicTextLockFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem82
        '
        Me.ToolStripMenuItem82.Enabled = False
        Me.ToolStripMenuItem82.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem82.Name = "ToolStripMenuItem82"
        Me.ToolStripMenuItem82.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem82.Text = "Settings"
        Me.ToolStripMenuItem82.ToolTipText = "There are no settings for this command"
        '
        'cmsMapFavorites
        '
        Me.cmsMapFavorites.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMapFavorites.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem83, Me.BiggerplateToolStripMenuItem, Me.MapsForThatToolStripMenuItem, Me.UserFavoritesToolStripMenuItem, Me.User1ToolStripMenuItem, Me.User2ToolStripMenuItem, Me.User3ToolStripMenuItem, Me.User4ToolStripMenuItem, Me.User5ToolStripMenuItem, Me.ToolStripMenuItem84, Me.MapFavoritesEnabledInRibbon, Me.MapFavoritesFavorite, Me.MapFavoriteSettings})
        Me.cmsMapFavorites.Name = "ContextMenuStrip1"
        Me.cmsMapFavorites.Size = New System.Drawing.Size(256, 420)
        '
        'ToolStripMenuItem83
        '
        Me.ToolStripMenuItem83.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem83.Enabled = False
        Me.ToolStripMenuItem83.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem83.Name = "ToolStripMenuItem83"
        Me.ToolStripMenuItem83.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem83.Text = "Extra Commands"
        '
        'BiggerplateToolStripMenuItem
        '
        Me.BiggerplateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BiggerplatecomToolStripMenuItem, Me.MindMapsForBusinessToolStripMenuItem, Me.MindMapsForEducationToolStripMenuItem, Me.BiggerplateOnTwitterToolStripMenuItem, Me.BiggerplateOnFacebookToolStripMenuItem, Me.ToolStripSeparator3, Me.UploadCurrentMapToBiggerplateToolStripMenuItem})
        Me.BiggerplateToolStripMenuItem.Image = My.Resources.Resources.BP_Logo_16
        Me.BiggerplateToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BiggerplateToolStripMenuItem.Name = "BiggerplateToolStripMenuItem"
        Me.BiggerplateToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.BiggerplateToolStripMenuItem.Text = "Biggerplate"
        '
        'BiggerplatecomToolStripMenuItem
        '
        Me.BiggerplatecomToolStripMenuItem.Image = My.Resources.Resources.BP_Logo_16
        Me.BiggerplatecomToolStripMenuItem.Name = "BiggerplatecomToolStripMenuItem"
        Me.BiggerplatecomToolStripMenuItem.Size = New System.Drawing.Size(390, 34)
        Me.BiggerplatecomToolStripMenuItem.Text = "Biggerplate.com"
        '
        'MindMapsForBusinessToolStripMenuItem
        '
        Me.MindMapsForBusinessToolStripMenuItem.Image = My.Resources.Resources.BP_Logo_16
        Me.MindMapsForBusinessToolStripMenuItem.Name = "MindMapsForBusinessToolStripMenuItem"
        Me.MindMapsForBusinessToolStripMenuItem.Size = New System.Drawing.Size(390, 34)
        Me.MindMapsForBusinessToolStripMenuItem.Text = "Mind Maps for Business"
        '
        'MindMapsForEducationToolStripMenuItem
        '
        Me.MindMapsForEducationToolStripMenuItem.Image = My.Resources.Resources.BP_Logo_16
        Me.MindMapsForEducationToolStripMenuItem.Name = "MindMapsForEducationToolStripMenuItem"
        Me.MindMapsForEducationToolStripMenuItem.Size = New System.Drawing.Size(390, 34)
        Me.MindMapsForEducationToolStripMenuItem.Text = "Mind Maps for Education"
        '
        'BiggerplateOnTwitterToolStripMenuItem
        '
        Me.BiggerplateOnTwitterToolStripMenuItem.Image = My.Resources.Resources.Twitter_Icon
        Me.BiggerplateOnTwitterToolStripMenuItem.Name = "BiggerplateOnTwitterToolStripMenuItem"
        Me.BiggerplateOnTwitterToolStripMenuItem.Size = New System.Drawing.Size(390, 34)
        Me.BiggerplateOnTwitterToolStripMenuItem.Text = "Biggerplate on Twitter"
        '
        'BiggerplateOnFacebookToolStripMenuItem
        '
        Me.BiggerplateOnFacebookToolStripMenuItem.Image = My.Resources.Resources.FB_Like
        Me.BiggerplateOnFacebookToolStripMenuItem.Name = "BiggerplateOnFacebookToolStripMenuItem"
        Me.BiggerplateOnFacebookToolStripMenuItem.Size = New System.Drawing.Size(390, 34)
        Me.BiggerplateOnFacebookToolStripMenuItem.Text = "Biggerplate on Facebook"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(387, 6)
        '
        'UploadCurrentMapToBiggerplateToolStripMenuItem
        '
        Me.UploadCurrentMapToBiggerplateToolStripMenuItem.Image = My.Resources.Resources.Upload
        Me.UploadCurrentMapToBiggerplateToolStripMenuItem.Name = "UploadCurrentMapToBiggerplateToolStripMenuItem"
        Me.UploadCurrentMapToBiggerplateToolStripMenuItem.Size = New System.Drawing.Size(390, 34)
        Me.UploadCurrentMapToBiggerplateToolStripMenuItem.Text = "Upload current Map to Biggerplate"
        '
        'MapsForThatToolStripMenuItem
        '
        Me.MapsForThatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapsForThatcomToolStripMenuItem, Me.MindMapsForBusinessToolStripMenuItem1, Me.MindMapsForEductationToolStripMenuItem, Me.MindjetOnTweitterToolStripMenuItem, Me.MindjetOnFacebookToolStripMenuItem, Me.ToolStripSeparator4, Me.UploadCurrentMapToMapsForThatToolStripMenuItem})
        Me.MapsForThatToolStripMenuItem.Image = My.Resources.Resources.Maps_For_That_Icon_32
        Me.MapsForThatToolStripMenuItem.Name = "MapsForThatToolStripMenuItem"
        Me.MapsForThatToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.MapsForThatToolStripMenuItem.Text = "Maps for That"
        '
        'MapsForThatcomToolStripMenuItem
        '
        Me.MapsForThatcomToolStripMenuItem.Image = My.Resources.Resources.Maps_For_That_Icon_321
        Me.MapsForThatcomToolStripMenuItem.Name = "MapsForThatcomToolStripMenuItem"
        Me.MapsForThatcomToolStripMenuItem.Size = New System.Drawing.Size(411, 34)
        Me.MapsForThatcomToolStripMenuItem.Text = "MapsForThat.com"
        '
        'MindMapsForBusinessToolStripMenuItem1
        '
        Me.MindMapsForBusinessToolStripMenuItem1.Image = My.Resources.Resources.Maps_For_That_Icon_321
        Me.MindMapsForBusinessToolStripMenuItem1.Name = "MindMapsForBusinessToolStripMenuItem1"
        Me.MindMapsForBusinessToolStripMenuItem1.Size = New System.Drawing.Size(411, 34)
        Me.MindMapsForBusinessToolStripMenuItem1.Text = "Mind Maps for Business"
        '
        'MindMapsForEductationToolStripMenuItem
        '
        Me.MindMapsForEductationToolStripMenuItem.Image = My.Resources.Resources.Maps_For_That_Icon_321
        Me.MindMapsForEductationToolStripMenuItem.Name = "MindMapsForEductationToolStripMenuItem"
        Me.MindMapsForEductationToolStripMenuItem.Size = New System.Drawing.Size(411, 34)
        Me.MindMapsForEductationToolStripMenuItem.Text = "Mind Maps for Education"
        '
        'MindjetOnTweitterToolStripMenuItem
        '
        Me.MindjetOnTweitterToolStripMenuItem.Image = My.Resources.Resources.Twitter_Icon
        Me.MindjetOnTweitterToolStripMenuItem.Name = "MindjetOnTweitterToolStripMenuItem"
        Me.MindjetOnTweitterToolStripMenuItem.Size = New System.Drawing.Size(411, 34)
        Me.MindjetOnTweitterToolStripMenuItem.Text = "Mindjet on Twitter"
        '
        'MindjetOnFacebookToolStripMenuItem
        '
        Me.MindjetOnFacebookToolStripMenuItem.Image = My.Resources.Resources.FB_Like
        Me.MindjetOnFacebookToolStripMenuItem.Name = "MindjetOnFacebookToolStripMenuItem"
        Me.MindjetOnFacebookToolStripMenuItem.Size = New System.Drawing.Size(411, 34)
        Me.MindjetOnFacebookToolStripMenuItem.Text = "Mindjet on Facebook"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(408, 6)
        '
        'UploadCurrentMapToMapsForThatToolStripMenuItem
        '
        Me.UploadCurrentMapToMapsForThatToolStripMenuItem.Image = My.Resources.Resources.Upload
        Me.UploadCurrentMapToMapsForThatToolStripMenuItem.Name = "UploadCurrentMapToMapsForThatToolStripMenuItem"
        Me.UploadCurrentMapToMapsForThatToolStripMenuItem.Size = New System.Drawing.Size(411, 34)
        Me.UploadCurrentMapToMapsForThatToolStripMenuItem.Text = "Upload current Map to Maps for That"
        '
        'UserFavoritesToolStripMenuItem
        '
        Me.UserFavoritesToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UserFavoritesToolStripMenuItem.Enabled = False
        Me.UserFavoritesToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UserFavoritesToolStripMenuItem.Name = "UserFavoritesToolStripMenuItem"
        Me.UserFavoritesToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.UserFavoritesToolStripMenuItem.Text = "User Favorites"
        '
        'User1ToolStripMenuItem
        '
        Me.User1ToolStripMenuItem.Name = "User1ToolStripMenuItem"
        Me.User1ToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.User1ToolStripMenuItem.Text = "User1"
        Me.User1ToolStripMenuItem.Visible = False
        '
        'User2ToolStripMenuItem
        '
        Me.User2ToolStripMenuItem.Name = "User2ToolStripMenuItem"
        Me.User2ToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.User2ToolStripMenuItem.Text = "User2"
        Me.User2ToolStripMenuItem.Visible = False
        '
        'User3ToolStripMenuItem
        '
        Me.User3ToolStripMenuItem.Name = "User3ToolStripMenuItem"
        Me.User3ToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.User3ToolStripMenuItem.Text = "User3"
        Me.User3ToolStripMenuItem.Visible = False
        '
        'User4ToolStripMenuItem
        '
        Me.User4ToolStripMenuItem.Name = "User4ToolStripMenuItem"
        Me.User4ToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.User4ToolStripMenuItem.Text = "User4"
        Me.User4ToolStripMenuItem.Visible = False
        '
        'User5ToolStripMenuItem
        '
        Me.User5ToolStripMenuItem.Name = "User5ToolStripMenuItem"
        Me.User5ToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.User5ToolStripMenuItem.Text = "User5"
        Me.User5ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem84
        '
        Me.ToolStripMenuItem84.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem84.Enabled = False
        Me.ToolStripMenuItem84.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem84.Name = "ToolStripMenuItem84"
        Me.ToolStripMenuItem84.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem84.Text = "Options"
        '
        'MapFavoritesEnabledInRibbon
        '
        Me.MapFavoritesEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MapFavoritesEnabledInRibbon.Name = "MapFavoritesEnabledInRibbon"
        Me.MapFavoritesEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.MapFavoritesEnabledInRibbon.Text = "Show in Ribbon"
        '
        'MapFavoritesFavorite
        '
        Me.MapFavoritesFavorite.Image = My.Resources.Resources.flag_green
        Me.MapFavoritesFavorite.Name = "MapFavoritesFavorite"
        Me.MapFavoritesFavorite.Size = New System.Drawing.Size(255, 32)
        Me.MapFavoritesFavorite.Text = "Show in Quick Menu"
        '
        'MapFavoriteSettings
        '
        Me.MapFavoriteSettings.Image = My.Resources.Resources.gear
        Me.MapFavoriteSettings.Name = "MapFavoriteSettings"
        Me.MapFavoriteSettings.Size = New System.Drawing.Size(255, 32)
        Me.MapFavoriteSettings.Text = "Settings"
        '
        'cmsMapShader
        '
        Me.cmsMapShader.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMapShader.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem88, Me.MapShaderEnabledInRibbon, Me.MapShaderFavorite, Me.ToolStripMenuItem91})
        Me.cmsMapShader.Name = "ContextMenuStrip1"
        Me.cmsMapShader.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem88
        '
        Me.ToolStripMenuItem88.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem88.Enabled = False
        Me.ToolStripMenuItem88.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem88.Name = "ToolStripMenuItem88"
        Me.ToolStripMenuItem88.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem88.Text = "Options"
        '
        'MapShaderEnabledInRibbon
        '
        Me.MapShaderEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MapShaderEnabledInRibbon.Name = "MapShaderEnabledInRibbon"
        Me.MapShaderEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.MapShaderEnabledInRibbon.Text = "Show in Ribbon"
        Me.MapShaderEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'MapShaderFavorite
        '
        Me.MapShaderFavorite.Image = My.Resources.Resources.flag_green
        Me.MapShaderFavorite.Name = "MapShaderFavorite"
        Me.MapShaderFavorite.Size = New System.Drawing.Size(255, 32)
        Me.MapShaderFavorite.Text = "Show in Quick Menu"
        Me.MapShaderFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem91
        '
        Me.ToolStripMenuItem91.Enabled = False
        Me.ToolStripMenuItem91.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem91.Name = "ToolStripMenuItem91"
        Me.ToolStripMenuItem91.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem91.Text = "Settings"
        Me.ToolStripMenuItem91.ToolTipText = "There are no settings for this command"
        '
        'cmsMapSnap
        '
        Me.cmsMapSnap.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMapSnap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem92, Me.EditMapSnapToolStripMenuItem, Me.OpenMapSnapFolderToolStripMenuItem, Me.AutoSnapDisabledToolStripMenuItem, Me.ToolStripMenuItem93, Me.MapSnapEnabledInRibbon, Me.MapSnapFavorite, Me.ToolStripMenuItem96})
        Me.cmsMapSnap.Name = "ContextMenuStrip1"
        Me.cmsMapSnap.Size = New System.Drawing.Size(278, 260)
        '
        'ToolStripMenuItem92
        '
        Me.ToolStripMenuItem92.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem92.Enabled = False
        Me.ToolStripMenuItem92.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem92.Name = "ToolStripMenuItem92"
        Me.ToolStripMenuItem92.Size = New System.Drawing.Size(277, 32)
        Me.ToolStripMenuItem92.Text = "Extra Commands"
        '
        'EditMapSnapToolStripMenuItem
        '
        Me.EditMapSnapToolStripMenuItem.Image = My.Resources.Resources.Map_Snap_16
        Me.EditMapSnapToolStripMenuItem.Name = "EditMapSnapToolStripMenuItem"
        Me.EditMapSnapToolStripMenuItem.Size = New System.Drawing.Size(277, 32)
        Me.EditMapSnapToolStripMenuItem.Text = "Edit Map Snap"
        '
        'OpenMapSnapFolderToolStripMenuItem
        '
        Me.OpenMapSnapFolderToolStripMenuItem.Image = My.Resources.Resources.Open_Map_Snap_Folder_16
        Me.OpenMapSnapFolderToolStripMenuItem.Name = "OpenMapSnapFolderToolStripMenuItem"
        Me.OpenMapSnapFolderToolStripMenuItem.Size = New System.Drawing.Size(277, 32)
        Me.OpenMapSnapFolderToolStripMenuItem.Text = "Open Map Snap Folder"
        '
        'AutoSnapDisabledToolStripMenuItem
        '
        Me.AutoSnapDisabledToolStripMenuItem.Image = My.Resources.Resources.flag_red
        Me.AutoSnapDisabledToolStripMenuItem.Name = "AutoSnapDisabledToolStripMenuItem"
        Me.AutoSnapDisabledToolStripMenuItem.Size = New System.Drawing.Size(277, 32)
        Me.AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap"
        '
        'ToolStripMenuItem93
        '
        Me.ToolStripMenuItem93.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem93.Enabled = False
        Me.ToolStripMenuItem93.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem93.Name = "ToolStripMenuItem93"
        Me.ToolStripMenuItem93.Size = New System.Drawing.Size(277, 32)
        Me.ToolStripMenuItem93.Text = "Options"
        '
        'MapSnapEnabledInRibbon
        '
        Me.MapSnapEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MapSnapEnabledInRibbon.Name = "MapSnapEnabledInRibbon"
        Me.MapSnapEnabledInRibbon.Size = New System.Drawing.Size(277, 32)
        Me.MapSnapEnabledInRibbon.Text = "Show in Ribbon"
        '
        'MapSnapFavorite
        '
        Me.MapSnapFavorite.Image = My.Resources.Resources.flag_green
        Me.MapSnapFavorite.Name = "MapSnapFavorite"
        Me.MapSnapFavorite.Size = New System.Drawing.Size(277, 32)
        Me.MapSnapFavorite.Text = "Show in Quick Menu"
        '
        'ToolStripMenuItem96
        '
        Me.ToolStripMenuItem96.Enabled = False
        Me.ToolStripMenuItem96.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem96.Name = "ToolStripMenuItem96"
        Me.ToolStripMenuItem96.Size = New System.Drawing.Size(277, 32)
        Me.ToolStripMenuItem96.Text = "Settings"
        Me.ToolStripMenuItem96.ToolTipText = "There are no setting for this command"
        '
        'cmsMapSweep
        '
        Me.cmsMapSweep.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMapSweep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtraCommandsToolStripMenuItem1, Me.CleanAttachmentsToolStripMenuItem, Me.CleanBoundariesToolStripMenuItem, Me.CleanBulletsToolStripMenuItem, Me.CleanCalloutsToolStripMenuItem, Me.CleanFormulasToolStripMenuItem, Me.CleanHyperlinksToolStripMenuItem, Me.CleanIconsToolStripMenuItem, Me.CleanImagesToolStripMenuItem, Me.CleanNotesToolStripMenuItem, Me.CleanPropertiesToolStripMenuItem, Me.CleanRelationshipsToolStripMenuItem, Me.CleanResourcesToolStripMenuItem, Me.CleanReviewCommentsToolStripMenuItem, Me.CleanTasksToolStripMenuItem, Me.ToolStripMenuItem97, Me.MapSweepEnabledInRibbon, Me.MapSweepFavorite, Me.MapSweepSettings})
        Me.cmsMapSweep.Name = "ContextMenuStrip1"
        Me.cmsMapSweep.Size = New System.Drawing.Size(287, 612)
        '
        'ExtraCommandsToolStripMenuItem1
        '
        Me.ExtraCommandsToolStripMenuItem1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ExtraCommandsToolStripMenuItem1.Enabled = False
        Me.ExtraCommandsToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ExtraCommandsToolStripMenuItem1.Name = "ExtraCommandsToolStripMenuItem1"
        Me.ExtraCommandsToolStripMenuItem1.Size = New System.Drawing.Size(286, 32)
        Me.ExtraCommandsToolStripMenuItem1.Text = "Extra Commands"
        '
        'CleanAttachmentsToolStripMenuItem
        '
        Me.CleanAttachmentsToolStripMenuItem.Image = My.Resources.Resources.SweepAttachments
        Me.CleanAttachmentsToolStripMenuItem.Name = "CleanAttachmentsToolStripMenuItem"
        Me.CleanAttachmentsToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanAttachmentsToolStripMenuItem.Text = "Clean Attachments"
        '
        'CleanBoundariesToolStripMenuItem
        '
        Me.CleanBoundariesToolStripMenuItem.Image = My.Resources.Resources.SweepBoundary
        Me.CleanBoundariesToolStripMenuItem.Name = "CleanBoundariesToolStripMenuItem"
        Me.CleanBoundariesToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanBoundariesToolStripMenuItem.Text = "Clean Boundaries"
        '
        'CleanBulletsToolStripMenuItem
        '
        Me.CleanBulletsToolStripMenuItem.Image = My.Resources.Resources.SweepBullets1
        Me.CleanBulletsToolStripMenuItem.Name = "CleanBulletsToolStripMenuItem"
        Me.CleanBulletsToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanBulletsToolStripMenuItem.Text = "Clean Bullets"
        '
        'CleanCalloutsToolStripMenuItem
        '
        Me.CleanCalloutsToolStripMenuItem.Image = My.Resources.Resources.SweepCallOuts
        Me.CleanCalloutsToolStripMenuItem.Name = "CleanCalloutsToolStripMenuItem"
        Me.CleanCalloutsToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanCalloutsToolStripMenuItem.Text = "Clean Call-outs"
        '
        'CleanFormulasToolStripMenuItem
        '
        Me.CleanFormulasToolStripMenuItem.Image = My.Resources.Resources.Copy_Formulas_16
        Me.CleanFormulasToolStripMenuItem.Name = "CleanFormulasToolStripMenuItem"
        Me.CleanFormulasToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanFormulasToolStripMenuItem.Text = "Clean Formulas"
        '
        'CleanHyperlinksToolStripMenuItem
        '
        Me.CleanHyperlinksToolStripMenuItem.Image = My.Resources.Resources.SweepHyperlinks
        Me.CleanHyperlinksToolStripMenuItem.Name = "CleanHyperlinksToolStripMenuItem"
        Me.CleanHyperlinksToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanHyperlinksToolStripMenuItem.Text = "Clean Hyperlinks"
        '
        'CleanIconsToolStripMenuItem
        '
        Me.CleanIconsToolStripMenuItem.Image = My.Resources.Resources.SweepIcons
        Me.CleanIconsToolStripMenuItem.Name = "CleanIconsToolStripMenuItem"
        Me.CleanIconsToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanIconsToolStripMenuItem.Text = "Clean Icons"
        '
        'CleanImagesToolStripMenuItem
        '
        Me.CleanImagesToolStripMenuItem.Image = My.Resources.Resources.SweepImages
        Me.CleanImagesToolStripMenuItem.Name = "CleanImagesToolStripMenuItem"
        Me.CleanImagesToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanImagesToolStripMenuItem.Text = "Clean Images"
        '
        'CleanNotesToolStripMenuItem
        '
        Me.CleanNotesToolStripMenuItem.Image = My.Resources.Resources.SweepNotes
        Me.CleanNotesToolStripMenuItem.Name = "CleanNotesToolStripMenuItem"
        Me.CleanNotesToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanNotesToolStripMenuItem.Text = "Clean Notes"
        '
        'CleanPropertiesToolStripMenuItem
        '
        Me.CleanPropertiesToolStripMenuItem.Image = My.Resources.Resources.Copy_Properties_Only_16
        Me.CleanPropertiesToolStripMenuItem.Name = "CleanPropertiesToolStripMenuItem"
        Me.CleanPropertiesToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanPropertiesToolStripMenuItem.Text = "Clean Properties"
        '
        'CleanRelationshipsToolStripMenuItem
        '
        Me.CleanRelationshipsToolStripMenuItem.Image = My.Resources.Resources.SweepRelationship
        Me.CleanRelationshipsToolStripMenuItem.Name = "CleanRelationshipsToolStripMenuItem"
        Me.CleanRelationshipsToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanRelationshipsToolStripMenuItem.Text = "Clean Relationships"
        '
        'CleanResourcesToolStripMenuItem
        '
        Me.CleanResourcesToolStripMenuItem.Image = My.Resources.Resources.SweepResources
        Me.CleanResourcesToolStripMenuItem.Name = "CleanResourcesToolStripMenuItem"
        Me.CleanResourcesToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanResourcesToolStripMenuItem.Text = "Clean Resources"
        '
        'CleanReviewCommentsToolStripMenuItem
        '
        Me.CleanReviewCommentsToolStripMenuItem.Image = My.Resources.Resources.SweepReviews
        Me.CleanReviewCommentsToolStripMenuItem.Name = "CleanReviewCommentsToolStripMenuItem"
        Me.CleanReviewCommentsToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanReviewCommentsToolStripMenuItem.Text = "Clean Review Comments"
        '
        'CleanTasksToolStripMenuItem
        '
        Me.CleanTasksToolStripMenuItem.Image = My.Resources.Resources.SweepTasks
        Me.CleanTasksToolStripMenuItem.Name = "CleanTasksToolStripMenuItem"
        Me.CleanTasksToolStripMenuItem.Size = New System.Drawing.Size(286, 32)
        Me.CleanTasksToolStripMenuItem.Text = "Clean Tasks"
        '
        'ToolStripMenuItem97
        '
        Me.ToolStripMenuItem97.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem97.Enabled = False
        Me.ToolStripMenuItem97.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem97.Name = "ToolStripMenuItem97"
        Me.ToolStripMenuItem97.Size = New System.Drawing.Size(286, 32)
        Me.ToolStripMenuItem97.Text = "Options"
        '
        'MapSweepEnabledInRibbon
        '
        Me.MapSweepEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MapSweepEnabledInRibbon.Name = "MapSweepEnabledInRibbon"
        Me.MapSweepEnabledInRibbon.Size = New System.Drawing.Size(286, 32)
        Me.MapSweepEnabledInRibbon.Text = "Show in Ribbon"
        Me.MapSweepEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'MapSweepFavorite
        '
        Me.MapSweepFavorite.Image = My.Resources.Resources.flag_green
        Me.MapSweepFavorite.Name = "MapSweepFavorite"
        Me.MapSweepFavorite.Size = New System.Drawing.Size(286, 32)
        Me.MapSweepFavorite.Text = "Show in Quick Menu"
        Me.MapSweepFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'MapSweepSettings
        '
        Me.MapSweepSettings.Image = My.Resources.Resources.gear
        Me.MapSweepSettings.Name = "MapSweepSettings"
        Me.MapSweepSettings.Size = New System.Drawing.Size(286, 32)
        Me.MapSweepSettings.Text = "Settings"
        Me.MapSweepSettings.ToolTipText = "Change settings for this command"
        '
        'cmsMapTracker
        '
        Me.cmsMapTracker.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMapTracker.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem101, Me.AddCurrentMapToolStripMenuItem, Me.AutoModeOnOffToolStripMenuItem, Me.ToolStripMenuItem102, Me.MapTrackerEnabledInRibbon, Me.MapTrackerFavorite, Me.ToolStripMenuItem105})
        Me.cmsMapTracker.Name = "ContextMenuStrip1"
        Me.cmsMapTracker.Size = New System.Drawing.Size(256, 228)
        '
        'ToolStripMenuItem101
        '
        Me.ToolStripMenuItem101.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem101.Enabled = False
        Me.ToolStripMenuItem101.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem101.Name = "ToolStripMenuItem101"
        Me.ToolStripMenuItem101.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem101.Text = "Extra Commands"
        '
        'AddCurrentMapToolStripMenuItem
        '
        Me.AddCurrentMapToolStripMenuItem.Name = "AddCurrentMapToolStripMenuItem"
        Me.AddCurrentMapToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.AddCurrentMapToolStripMenuItem.Text = "Add Current Map"
        '
        'AutoModeOnOffToolStripMenuItem
        '
        Me.AutoModeOnOffToolStripMenuItem.Name = "AutoModeOnOffToolStripMenuItem"
        Me.AutoModeOnOffToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.AutoModeOnOffToolStripMenuItem.Text = "Auto Mode On/Off"
        '
        'ToolStripMenuItem102
        '
        Me.ToolStripMenuItem102.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem102.Enabled = False
        Me.ToolStripMenuItem102.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem102.Name = "ToolStripMenuItem102"
        Me.ToolStripMenuItem102.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem102.Text = "Options"
        '
        'MapTrackerEnabledInRibbon
        '
        Me.MapTrackerEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MapTrackerEnabledInRibbon.Name = "MapTrackerEnabledInRibbon"
        Me.MapTrackerEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.MapTrackerEnabledInRibbon.Text = "Show in Ribbon"
        '
        'MapTrackerFavorite
        '
        Me.MapTrackerFavorite.Image = My.Resources.Resources.pin_green
        Me.MapTrackerFavorite.Name = "MapTrackerFavorite"
        Me.MapTrackerFavorite.Size = New System.Drawing.Size(255, 32)
        Me.MapTrackerFavorite.Text = "Show in Quick Menu"
        '
        'ToolStripMenuItem105
        '
        Me.ToolStripMenuItem105.Enabled = False
        Me.ToolStripMenuItem105.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem105.Name = "ToolStripMenuItem105"
        Me.ToolStripMenuItem105.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem105.Text = "Settings"
        Me.ToolStripMenuItem105.ToolTipText = "There are no settings for this command"
        '
        'cmsMoveTaskStartDate
        '
        Me.cmsMoveTaskStartDate.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMoveTaskStartDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem106, Me.MoveTaskStartDateEnabledInRibbon, Me.MoveTaskStartDateFavorite, Me.ToolStripMenuItem109})
        Me.cmsMoveTaskStartDate.Name = "ContextMenuStrip1"
        Me.cmsMoveTaskStartDate.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem106
        '
        Me.ToolStripMenuItem106.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem106.Enabled = False
        Me.ToolStripMenuItem106.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem106.Name = "ToolStripMenuItem106"
        Me.ToolStripMenuItem106.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem106.Text = "Options"
        '
        'MoveTaskStartDateEnabledInRibbon
        '
        Me.MoveTaskStartDateEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MoveTaskStartDateEnabledInRibbon.Name = "MoveTaskStartDateEnabledInRibbon"
        Me.MoveTaskStartDateEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.MoveTaskStartDateEnabledInRibbon.Text = "Show in Ribbon"
        Me.MoveTaskStartDateEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'MoveTaskStartDateFavorite
        '
        Me.MoveTaskStartDateFavorite.Image = My.Resources.Resources.flag_green
        Me.MoveTaskStartDateFavorite.Name = "MoveTaskStartDateFavorite"
        Me.MoveTaskStartDateFavorite.Size = New System.Drawing.Size(255, 32)
        Me.MoveTaskStartDateFavorite.Text = "Show in Quick Menu"
        Me.MoveTaskStartDateFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem109
        '
        Me.ToolStripMenuItem109.Enabled = False
        Me.ToolStripMenuItem109.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem109.Name = "ToolStripMenuItem109"
        Me.ToolStripMenuItem109.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem109.Text = "Settings"
        Me.ToolStripMenuItem109.ToolTipText = "There are no settings for this command"
        '
        'cmsMultiFileLinker
        '
        Me.cmsMultiFileLinker.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMultiFileLinker.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem110, Me.MultiFileLinkerEnabledInRibbon, Me.MultiFileLinkerFavorite, Me.ToolStripMenuItem113})
        Me.cmsMultiFileLinker.Name = "ContextMenuStrip1"
        Me.cmsMultiFileLinker.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem110
        '
        Me.ToolStripMenuItem110.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem110.Enabled = False
        Me.ToolStripMenuItem110.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem110.Name = "ToolStripMenuItem110"
        Me.ToolStripMenuItem110.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem110.Text = "Options"
        '
        'MultiFileLinkerEnabledInRibbon
        '
        Me.MultiFileLinkerEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.MultiFileLinkerEnabledInRibbon.Name = "MultiFileLinkerEnabledInRibbon"
        Me.MultiFileLinkerEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.MultiFileLinkerEnabledInRibbon.Text = "Show in Ribbon"
        Me.MultiFileLinkerEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'MultiFileLinkerFavorite
        '
        Me.MultiFileLinkerFavorite.Image = My.Resources.Resources.flag_green
        Me.MultiFileLinkerFavorite.Name = "MultiFileLinkerFavorite"
        Me.MultiFileLinkerFavorite.Size = New System.Drawing.Size(255, 32)
        Me.MultiFileLinkerFavorite.Text = "Show in Quick Menu"
        Me.MultiFileLinkerFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem113
        '
        Me.ToolStripMenuItem113.Enabled = False
        Me.ToolStripMenuItem113.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem113.Name = "ToolStripMenuItem113"
        Me.ToolStripMenuItem113.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem113.Text = "Settings"
        Me.ToolStripMenuItem113.ToolTipText = "There are no settings for this command"
        '
        'cmsPropertyClipboard
        '
        Me.cmsPropertyClipboard.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsPropertyClipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem114, Me.CustomPropertiesFormulasAutocalcsToolStripMenuItem, Me.CustomPropertiesToolStripMenuItem, Me.AutocalcFormulasToolStripMenuItem, Me.ExcelLinkedPropertiesToolStripMenuItem, Me.EmbeddedSpreadsheetToolStripMenuItem, Me.ClearPropertyClipboardToolStripMenuItem, Me.ToolStripMenuItem115, Me.PropertyClipboardEnabledInRibbon, Me.PropertyClipboardFavorite, Me.PropertyClipboardSettings})
        Me.cmsPropertyClipboard.Name = "ContextMenuStrip1"
        Me.cmsPropertyClipboard.Size = New System.Drawing.Size(420, 356)
        '
        'ToolStripMenuItem114
        '
        Me.ToolStripMenuItem114.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem114.Enabled = False
        Me.ToolStripMenuItem114.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem114.Name = "ToolStripMenuItem114"
        Me.ToolStripMenuItem114.Size = New System.Drawing.Size(419, 32)
        Me.ToolStripMenuItem114.Text = "Extra Commands"
        '
        'CustomPropertiesFormulasAutocalcsToolStripMenuItem
        '
        Me.CustomPropertiesFormulasAutocalcsToolStripMenuItem.Image = My.Resources.Resources.Copy_Properties_16
        Me.CustomPropertiesFormulasAutocalcsToolStripMenuItem.Name = "CustomPropertiesFormulasAutocalcsToolStripMenuItem"
        Me.CustomPropertiesFormulasAutocalcsToolStripMenuItem.Size = New System.Drawing.Size(419, 32)
        Me.CustomPropertiesFormulasAutocalcsToolStripMenuItem.Text = "Custom Properties && Formulas/Autocalcs"
        '
        'CustomPropertiesToolStripMenuItem
        '
        Me.CustomPropertiesToolStripMenuItem.Image = My.Resources.Resources.Copy_Properties_Only_16
        Me.CustomPropertiesToolStripMenuItem.Name = "CustomPropertiesToolStripMenuItem"
        Me.CustomPropertiesToolStripMenuItem.Size = New System.Drawing.Size(419, 32)
        Me.CustomPropertiesToolStripMenuItem.Text = "Custom Properties"
        '
        'AutocalcFormulasToolStripMenuItem
        '
        Me.AutocalcFormulasToolStripMenuItem.Image = My.Resources.Resources.Copy_Formulas_16
        Me.AutocalcFormulasToolStripMenuItem.Name = "AutocalcFormulasToolStripMenuItem"
        Me.AutocalcFormulasToolStripMenuItem.Size = New System.Drawing.Size(419, 32)
        Me.AutocalcFormulasToolStripMenuItem.Text = "Autocalc/Formulas"
        '
        'ExcelLinkedPropertiesToolStripMenuItem
        '
        Me.ExcelLinkedPropertiesToolStripMenuItem.Image = My.Resources.Resources.Copy_Excel_Property_16
        Me.ExcelLinkedPropertiesToolStripMenuItem.Name = "ExcelLinkedPropertiesToolStripMenuItem"
        Me.ExcelLinkedPropertiesToolStripMenuItem.Size = New System.Drawing.Size(419, 32)
        Me.ExcelLinkedPropertiesToolStripMenuItem.Text = "Excel Linked Properties"
        '
        'EmbeddedSpreadsheetToolStripMenuItem
        '
        Me.EmbeddedSpreadsheetToolStripMenuItem.Image = My.Resources.Resources.Insert_Excel_Property_16
        Me.EmbeddedSpreadsheetToolStripMenuItem.Name = "EmbeddedSpreadsheetToolStripMenuItem"
        Me.EmbeddedSpreadsheetToolStripMenuItem.Size = New System.Drawing.Size(419, 32)
        Me.EmbeddedSpreadsheetToolStripMenuItem.Text = "Embedded Spreadsheet"
        '
        'ClearPropertyClipboardToolStripMenuItem
        '
        Me.ClearPropertyClipboardToolStripMenuItem.Image = My.Resources.Resources.Clear_Property_Clipboard_16
        Me.ClearPropertyClipboardToolStripMenuItem.Name = "ClearPropertyClipboardToolStripMenuItem"
        Me.ClearPropertyClipboardToolStripMenuItem.Size = New System.Drawing.Size(419, 32)
        Me.ClearPropertyClipboardToolStripMenuItem.Text = "Clear Property Clipboard"
        '
        'ToolStripMenuItem115
        '
        Me.ToolStripMenuItem115.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem115.Enabled = False
        Me.ToolStripMenuItem115.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem115.Name = "ToolStripMenuItem115"
        Me.ToolStripMenuItem115.Size = New System.Drawing.Size(419, 32)
        Me.ToolStripMenuItem115.Text = "Options"
        '
        'PropertyClipboardEnabledInRibbon
        '
        Me.PropertyClipboardEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.PropertyClipboardEnabledInRibbon.Name = "PropertyClipboardEnabledInRibbon"
        Me.PropertyClipboardEnabledInRibbon.Size = New System.Drawing.Size(419, 32)
        Me.PropertyClipboardEnabledInRibbon.Text = "Show in Ribbon"
        Me.PropertyClipboardEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'PropertyClipboardFavorite
        '
        Me.PropertyClipboardFavorite.Image = My.Resources.Resources.flag_green
        Me.PropertyClipboardFavorite.Name = "PropertyClipboardFavorite"
        Me.PropertyClipboardFavorite.Size = New System.Drawing.Size(419, 32)
        Me.PropertyClipboardFavorite.Text = "Show in Quick Menu"
        Me.PropertyClipboardFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'PropertyClipboardSettings
        '
        Me.PropertyClipboardSettings.Image = My.Resources.Resources.gear
        Me.PropertyClipboardSettings.Name = "PropertyClipboardSettings"
        Me.PropertyClipboardSettings.Size = New System.Drawing.Size(419, 32)
        Me.PropertyClipboardSettings.Text = "Settings"
        Me.PropertyClipboardSettings.ToolTipText = "Change settings for this command"
        '
        'cmsPropertyRenamer
        '
        Me.cmsPropertyRenamer.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsPropertyRenamer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem119, Me.PropertyRenamerEnabledInRibbon, Me.PropertyRenamerFavorite, Me.ToolStripMenuItem122})
        Me.cmsPropertyRenamer.Name = "ContextMenuStrip1"
        Me.cmsPropertyRenamer.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem119
        '
        Me.ToolStripMenuItem119.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem119.Enabled = False
        Me.ToolStripMenuItem119.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem119.Name = "ToolStripMenuItem119"
        Me.ToolStripMenuItem119.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem119.Text = "Options"
        '
        'PropertyRenamerEnabledInRibbon
        '
        Me.PropertyRenamerEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.PropertyRenamerEnabledInRibbon.Name = "PropertyRenamerEnabledInRibbon"
        Me.PropertyRenamerEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.PropertyRenamerEnabledInRibbon.Text = "Show in Ribbon"
        Me.PropertyRenamerEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'PropertyRenamerFavorite
        '
        Me.PropertyRenamerFavorite.Image = My.Resources.Resources.flag_green
        Me.PropertyRenamerFavorite.Name = "PropertyRenamerFavorite"
        Me.PropertyRenamerFavorite.Size = New System.Drawing.Size(255, 32)
        Me.PropertyRenamerFavorite.Text = "Show in Quick Menu"
        Me.PropertyRenamerFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem122
        '
        Me.ToolStripMenuItem122.Enabled = False
        Me.ToolStripMenuItem122.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem122.Name = "ToolStripMenuItem122"
        Me.ToolStripMenuItem122.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem122.Text = "Settings"
        Me.ToolStripMenuItem122.ToolTipText = "There are no settings for this command"
        '
        'cmsQuickPdf
        '
        Me.cmsQuickPdf.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsQuickPdf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem123, Me.QuickPdfEnabledInRibbon, Me.QuickPdfFavorite, Me.ToolStripMenuItem126})
        Me.cmsQuickPdf.Name = "ContextMenuStrip1"
        Me.cmsQuickPdf.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem123
        '
        Me.ToolStripMenuItem123.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem123.Enabled = False
        Me.ToolStripMenuItem123.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem123.Name = "ToolStripMenuItem123"
        Me.ToolStripMenuItem123.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem123.Text = "Options"
        '
        'QuickPdfEnabledInRibbon
        '
        Me.QuickPdfEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.QuickPdfEnabledInRibbon.Name = "QuickPdfEnabledInRibbon"
        Me.QuickPdfEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.QuickPdfEnabledInRibbon.Text = "Show in Ribbon"
        Me.QuickPdfEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'QuickPdfFavorite
        '
        Me.QuickPdfFavorite.Image = My.Resources.Resources.flag_green
        Me.QuickPdfFavorite.Name = "QuickPdfFavorite"
        Me.QuickPdfFavorite.Size = New System.Drawing.Size(255, 32)
        Me.QuickPdfFavorite.Text = "Show in Quick Menu"
        Me.QuickPdfFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem126
        '
        Me.ToolStripMenuItem126.Enabled = False
        Me.ToolStripMenuItem126.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem126.Name = "ToolStripMenuItem126"
        Me.ToolStripMenuItem126.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem126.Text = "Settings"
        Me.ToolStripMenuItem126.ToolTipText = "There are no settings for this command"
        '
        'cmsQuickSort
        '
        Me.cmsQuickSort.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsQuickSort.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem127, Me.TextToolStripMenuItem, Me.PriorityToolStripMenuItem, Me.ProgressToolStripMenuItem, Me.StartDateToolStripMenuItem, Me.DueDateToolStripMenuItem, Me.DurationToolStripMenuItem, Me.EffortToolStripMenuItem, Me.ToolStripMenuItem128, Me.QuickSortEnabledInRibbon, Me.QuickSortFavorite, Me.ToolStripMenuItem131})
        Me.cmsQuickSort.Name = "ContextMenuStrip1"
        Me.cmsQuickSort.Size = New System.Drawing.Size(256, 388)
        Me.cmsQuickSort.Tag = ""
        '
        'ToolStripMenuItem127
        '
        Me.ToolStripMenuItem127.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem127.Enabled = False
        Me.ToolStripMenuItem127.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem127.Name = "ToolStripMenuItem127"
        Me.ToolStripMenuItem127.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem127.Text = "Extra Commands"
        '
    End Sub

End Class
End Namespace
