Namespace Forms
    Partial Class FrmTaskPaneMap2
        Inherits System.Windows.Forms.Form

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart3()
            Me.btnTopicLinker.Location = New System.Drawing.Point(1092, 569)
            Me.btnTopicLinker.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
            Me.btnTopicLinker.Name = "btnTopicLinker"
            Me.btnTopicLinker.Size = New System.Drawing.Size(128, 131)
            Me.btnTopicLinker.TabIndex = 101
            Me.btnTopicLinker.Tag = "Linking"
            Me.btnTopicLinker.Text = "Topic Linker"
            Me.btnTopicLinker.TextAlign = System.Drawing.ContentAlignment.BottomCenter
            Me.btnTopicLinker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            Me.ToolTip1.SetToolTip(Me.btnTopicLinker, "Create a hyperlink between two Topics")
            Me.btnTopicLinker.UseVisualStyleBackColor = True
            '
            'btnTopicPrefix
            '
            Me.btnTopicPrefix.FlatAppearance.BorderSize = 2
            Me.btnTopicPrefix.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btnTopicPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btnTopicPrefix.Image = My.Resources.Resources.Topic_Prefix_32
            Me.btnTopicPrefix.Location = New System.Drawing.Point(1228, 569)
            Me.btnTopicPrefix.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
            Me.btnTopicPrefix.Name = "btnTopicPrefix"
            Me.btnTopicPrefix.Size = New System.Drawing.Size(128, 131)
            Me.btnTopicPrefix.TabIndex = 108
            Me.btnTopicPrefix.Tag = "Linking"
            Me.btnTopicPrefix.Text = "Topic Prefix"
            Me.btnTopicPrefix.TextAlign = System.Drawing.ContentAlignment.BottomCenter
            Me.btnTopicPrefix.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            Me.ToolTip1.SetToolTip(Me.btnTopicPrefix, "Insert new Topics with a pre-definded prefix and/or numbering")
            Me.btnTopicPrefix.UseVisualStyleBackColor = True
            '
            'btnTopicTrackerLE
            '
            Me.btnTopicTrackerLE.FlatAppearance.BorderSize = 2
            Me.btnTopicTrackerLE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btnTopicTrackerLE.Image = My.Resources.Resources.TTLE_Track_Topic
            Me.btnTopicTrackerLE.Location = New System.Drawing.Point(1364, 569)
            Me.btnTopicTrackerLE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
            Me.btnTopicTrackerLE.Name = "btnTopicTrackerLE"
            Me.btnTopicTrackerLE.Size = New System.Drawing.Size(128, 131)
            Me.btnTopicTrackerLE.TabIndex = 102
            Me.btnTopicTrackerLE.Tag = "Topic Actions"
            Me.btnTopicTrackerLE.Text = "Topic TrackerLE"
            Me.btnTopicTrackerLE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
            Me.btnTopicTrackerLE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            Me.ToolTip1.SetToolTip(Me.btnTopicTrackerLE, "Creates a Map Part for the selected Topic which can then")
            Me.btnTopicTrackerLE.UseVisualStyleBackColor = True
            '
            'btnVerticalTopicText
            '
            Me.btnVerticalTopicText.FlatAppearance.BorderSize = 2
            Me.btnVerticalTopicText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btnVerticalTopicText.Image = My.Resources.Resources.Vertical_Text_32_New
            Me.btnVerticalTopicText.Location = New System.Drawing.Point(4, 710)
            Me.btnVerticalTopicText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
            Me.btnVerticalTopicText.Name = "btnVerticalTopicText"
            Me.btnVerticalTopicText.Size = New System.Drawing.Size(128, 131)
            Me.btnVerticalTopicText.TabIndex = 103
            Me.btnVerticalTopicText.Tag = "Topic Actions"
            Me.btnVerticalTopicText.Text = "Vertical Topic Text"
            Me.btnVerticalTopicText.TextAlign = System.Drawing.ContentAlignment.BottomCenter
            Me.btnVerticalTopicText.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            Me.ToolTip1.SetToolTip(Me.btnVerticalTopicText, "Easily change the orientation of the selected")
            Me.btnVerticalTopicText.UseVisualStyleBackColor = True
            '
            'btnMediaPlayer
            '
            Me.btnMediaPlayer.FlatAppearance.BorderSize = 2
            Me.btnMediaPlayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btnMediaPlayer.Image = My.Resources.Resources.YouTube
            Me.btnMediaPlayer.Location = New System.Drawing.Point(140, 710)
            Me.btnMediaPlayer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
            Me.btnMediaPlayer.Name = "btnMediaPlayer"
            Me.btnMediaPlayer.Size = New System.Drawing.Size(128, 131)
            Me.btnMediaPlayer.TabIndex = 104
            Me.btnMediaPlayer.Tag = "Topic Actions"
            Me.btnMediaPlayer.Text = "YouTube Video Topic"
            Me.btnMediaPlayer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
            Me.btnMediaPlayer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            Me.ToolTip1.SetToolTip(Me.btnMediaPlayer, "Enabe/Disable the Media Player function. When enabled")
            Me.btnMediaPlayer.UseVisualStyleBackColor = True
            '
            'cmsOutMap
            '
            Me.cmsOutMap.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsOutMap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.OutMapShowInRibbon, Me.OutMapShowInFavorites, Me.OutMapSettings})
            Me.cmsOutMap.Name = "ContextMenuStrip1"
            Me.cmsOutMap.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem2
            '
            Me.ToolStripMenuItem2.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem2.Enabled = False
            Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem2.ForeColor = System.Drawing.SystemColors.ControlLightLight
            Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
            Me.ToolStripMenuItem2.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem2.Text = "Options"
            '
            'OutMapShowInRibbon
            '
            Me.OutMapShowInRibbon.Image = My.Resources.Resources.flag_green
            Me.OutMapShowInRibbon.Name = "OutMapShowInRibbon"
            Me.OutMapShowInRibbon.Size = New System.Drawing.Size(255, 32)
            Me.OutMapShowInRibbon.Text = "Show in Ribbon"
            '
            'OutMapShowInFavorites
            '
            Me.OutMapShowInFavorites.Image = My.Resources.Resources.flag_green
            Me.OutMapShowInFavorites.Name = "OutMapShowInFavorites"
            Me.OutMapShowInFavorites.Size = New System.Drawing.Size(255, 32)
            Me.OutMapShowInFavorites.Text = "Show in Quick Menu"
            '
            'OutMapSettings
            '
            Me.OutMapSettings.Enabled = False
            Me.OutMapSettings.Image = My.Resources.Resources.gear
            Me.OutMapSettings.Name = "OutMapSettings"
            Me.OutMapSettings.Size = New System.Drawing.Size(255, 32)
            Me.OutMapSettings.Text = "Settings"
            Me.OutMapSettings.ToolTipText = "There are no setting for this command"
            '
            'cmsTopicCount
            '
            Me.cmsTopicCount.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsTopicCount.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.TopicCountEnabledInRibbon, Me.TopicCountFavorite, Me.TopicCountSettings})
            Me.cmsTopicCount.Name = "ContextMenuStrip1"
            Me.cmsTopicCount.Size = New System.Drawing.Size(256, 132)
            '
            'OptionsToolStripMenuItem
            '
            Me.OptionsToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.OptionsToolStripMenuItem.Enabled = False
            Me.OptionsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
            Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
            Me.OptionsToolStripMenuItem.Text = "Options"
            '
            'TopicCountEnabledInRibbon
            '
            Me.TopicCountEnabledInRibbon.Image = My.Resources.Resources.flag_green
            Me.TopicCountEnabledInRibbon.Name = "TopicCountEnabledInRibbon"
            Me.TopicCountEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
            Me.TopicCountEnabledInRibbon.Text = "Show in Ribbon"
            Me.TopicCountEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'TopicCountFavorite
            '
            Me.TopicCountFavorite.Image = My.Resources.Resources.flag_green
            Me.TopicCountFavorite.Name = "TopicCountFavorite"
            Me.TopicCountFavorite.Size = New System.Drawing.Size(255, 32)
            Me.TopicCountFavorite.Text = "Show in Quick Menu"
            Me.TopicCountFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'TopicCountSettings
            '
            Me.TopicCountSettings.Image = My.Resources.Resources.gear
            Me.TopicCountSettings.Name = "TopicCountSettings"
            Me.TopicCountSettings.Size = New System.Drawing.Size(255, 32)
            Me.TopicCountSettings.Text = "Settings"
            Me.TopicCountSettings.ToolTipText = "There are no settings for this command"
            '
            'cmsAutoViewRelationships
            '
            Me.cmsAutoViewRelationships.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsAutoViewRelationships.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AutoViewRelationshipsEnabled, Me.AutoViewRelationshipFavorite, Me.ToolStripMenuItem4})
            Me.cmsAutoViewRelationships.Name = "ContextMenuStrip1"
            Me.cmsAutoViewRelationships.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem1
            '
            Me.ToolStripMenuItem1.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem1.Enabled = False
            Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ControlLightLight
            Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
            Me.ToolStripMenuItem1.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem1.Text = "Options"
            '
            'AutoViewRelationshipsEnabled
            '
            Me.AutoViewRelationshipsEnabled.Image = My.Resources.Resources.flag_green
            Me.AutoViewRelationshipsEnabled.Name = "AutoViewRelationshipsEnabled"
            Me.AutoViewRelationshipsEnabled.Size = New System.Drawing.Size(255, 32)
            Me.AutoViewRelationshipsEnabled.Text = "Show in Ribbon"
            '
            'AutoViewRelationshipFavorite
            '
            Me.AutoViewRelationshipFavorite.Image = My.Resources.Resources.flag_green
            Me.AutoViewRelationshipFavorite.Name = "AutoViewRelationshipFavorite"
            Me.AutoViewRelationshipFavorite.Size = New System.Drawing.Size(255, 32)
            Me.AutoViewRelationshipFavorite.Text = "Show in Quick Menu"
            '
            'ToolStripMenuItem4
            '
            Me.ToolStripMenuItem4.Enabled = False
            Me.ToolStripMenuItem4.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
            Me.ToolStripMenuItem4.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem4.Text = "Settings"
            Me.ToolStripMenuItem4.ToolTipText = "There are no setting for this command"
            '
            'cmsAutoViewTaskpane
            '
            Me.cmsAutoViewTaskpane.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsAutoViewTaskpane.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.AutoViewTaskpaneEnabled, Me.AutoViewTaskpaneFavorite, Me.ToolStripMenuItem8})
            Me.cmsAutoViewTaskpane.Name = "ContextMenuStrip1"
            Me.cmsAutoViewTaskpane.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem5
            '
            Me.ToolStripMenuItem5.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem5.Enabled = False
            Me.ToolStripMenuItem5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
            Me.ToolStripMenuItem5.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem5.Text = "Options"
            '
            'AutoViewTaskpaneEnabled
            '
            Me.AutoViewTaskpaneEnabled.Image = My.Resources.Resources.flag_green
            Me.AutoViewTaskpaneEnabled.Name = "AutoViewTaskpaneEnabled"
            Me.AutoViewTaskpaneEnabled.Size = New System.Drawing.Size(255, 32)
            Me.AutoViewTaskpaneEnabled.Text = "Show in Ribbon"
            Me.AutoViewTaskpaneEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'AutoViewTaskpaneFavorite
            '
            Me.AutoViewTaskpaneFavorite.Image = My.Resources.Resources.flag_green
            Me.AutoViewTaskpaneFavorite.Name = "AutoViewTaskpaneFavorite"
            Me.AutoViewTaskpaneFavorite.Size = New System.Drawing.Size(255, 32)
            Me.AutoViewTaskpaneFavorite.Text = "Show in Quick Menu"
            Me.AutoViewTaskpaneFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem8
            '
            Me.ToolStripMenuItem8.Enabled = False
            Me.ToolStripMenuItem8.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
            Me.ToolStripMenuItem8.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem8.Text = "Settings"
            Me.ToolStripMenuItem8.ToolTipText = "There are no settings for this command"
            '
            'cmsCharacterMap
            '
            Me.cmsCharacterMap.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsCharacterMap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.CharacterMapEnabled, Me.CharacterMapFavorite, Me.ToolStripMenuItem12})
            Me.cmsCharacterMap.Name = "ContextMenuStrip1"
            Me.cmsCharacterMap.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem9
            '
            Me.ToolStripMenuItem9.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem9.Enabled = False
            Me.ToolStripMenuItem9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
            Me.ToolStripMenuItem9.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem9.Text = "Options"
            '
            'CharacterMapEnabled
            '
            Me.CharacterMapEnabled.Image = My.Resources.Resources.flag_green
            Me.CharacterMapEnabled.Name = "CharacterMapEnabled"
            Me.CharacterMapEnabled.Size = New System.Drawing.Size(255, 32)
            Me.CharacterMapEnabled.Text = "Show in Ribbon"
            Me.CharacterMapEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'CharacterMapFavorite
            '
            Me.CharacterMapFavorite.Image = My.Resources.Resources.flag_green
            Me.CharacterMapFavorite.Name = "CharacterMapFavorite"
            Me.CharacterMapFavorite.Size = New System.Drawing.Size(255, 32)
            Me.CharacterMapFavorite.Text = "Show in Quick Menu"
            Me.CharacterMapFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem12
            '
            Me.ToolStripMenuItem12.Enabled = False
            Me.ToolStripMenuItem12.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
            Me.ToolStripMenuItem12.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem12.Text = "Settings"
            Me.ToolStripMenuItem12.ToolTipText = "There are no settings for this command"
            '
            'cmsCollectionAccess
            '
            Me.cmsCollectionAccess.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsCollectionAccess.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.CollectionAccessEnabled, Me.CollectionAccessFavorite, Me.ToolStripMenuItem16})
            Me.cmsCollectionAccess.Name = "ContextMenuStrip1"
            Me.cmsCollectionAccess.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem13
            '
            Me.ToolStripMenuItem13.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem13.Enabled = False
            Me.ToolStripMenuItem13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
            Me.ToolStripMenuItem13.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem13.Text = "Options"
            '
            'CollectionAccessEnabled
            '
            Me.CollectionAccessEnabled.Image = My.Resources.Resources.flag_green
            Me.CollectionAccessEnabled.Name = "CollectionAccessEnabled"
            Me.CollectionAccessEnabled.Size = New System.Drawing.Size(255, 32)
            Me.CollectionAccessEnabled.Text = "Show in Ribbon"
            Me.CollectionAccessEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'CollectionAccessFavorite
            '
            Me.CollectionAccessFavorite.Image = My.Resources.Resources.flag_green
            Me.CollectionAccessFavorite.Name = "CollectionAccessFavorite"
            Me.CollectionAccessFavorite.Size = New System.Drawing.Size(255, 32)
            Me.CollectionAccessFavorite.Text = "Show in Quick Menu"
            Me.CollectionAccessFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem16
            '
            Me.ToolStripMenuItem16.Enabled = False
            Me.ToolStripMenuItem16.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
            Me.ToolStripMenuItem16.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem16.Text = "Settings"
            Me.ToolStripMenuItem16.ToolTipText = "There are no settings for this command"
            '
            'cmsEditNotesFont
            '
            Me.cmsEditNotesFont.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsEditNotesFont.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.EditNotesFontEnabled, Me.EditNotesFontFavorite, Me.ToolStripMenuItem20})
            Me.cmsEditNotesFont.Name = "ContextMenuStrip1"
            Me.cmsEditNotesFont.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem17
            '
            Me.ToolStripMenuItem17.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem17.Enabled = False
            Me.ToolStripMenuItem17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
            Me.ToolStripMenuItem17.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem17.Text = "Options"
            '
            'EditNotesFontEnabled
            '
            Me.EditNotesFontEnabled.Image = My.Resources.Resources.flag_green
            Me.EditNotesFontEnabled.Name = "EditNotesFontEnabled"
            Me.EditNotesFontEnabled.Size = New System.Drawing.Size(255, 32)
            Me.EditNotesFontEnabled.Text = "Show in Ribbon"
            Me.EditNotesFontEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'EditNotesFontFavorite
            '
            Me.EditNotesFontFavorite.Image = My.Resources.Resources.flag_green
            Me.EditNotesFontFavorite.Name = "EditNotesFontFavorite"
            Me.EditNotesFontFavorite.Size = New System.Drawing.Size(255, 32)
            Me.EditNotesFontFavorite.Text = "Show in Quick Menu"
            Me.EditNotesFontFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem20
            '
            Me.ToolStripMenuItem20.Enabled = False
            Me.ToolStripMenuItem20.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
            Me.ToolStripMenuItem20.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem20.Text = "Settings"
            Me.ToolStripMenuItem20.ToolTipText = "Change settings for this command"
            '
            'cmsCombineSubTopics
            '
            Me.cmsCombineSubTopics.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsCombineSubTopics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtraCommandsToolStripMenuItem, Me.ComineSubTopicToolStripMenuItem, Me.RollUpChildTopicsToolStripMenuItem, Me.ToolStripMenuItem21, Me.CombineSubTopicsEnabled, Me.CombineSubTopicsFavorite, Me.ToolStripMenuItem24})
            Me.cmsCombineSubTopics.Name = "ContextMenuStrip1"
            Me.cmsCombineSubTopics.Size = New System.Drawing.Size(281, 228)
            '
            'ExtraCommandsToolStripMenuItem
            '
            Me.ExtraCommandsToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ExtraCommandsToolStripMenuItem.Enabled = False
            Me.ExtraCommandsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ExtraCommandsToolStripMenuItem.Name = "ExtraCommandsToolStripMenuItem"
            Me.ExtraCommandsToolStripMenuItem.Size = New System.Drawing.Size(280, 32)
            Me.ExtraCommandsToolStripMenuItem.Text = "Extra Commands"
            '
            'ComineSubTopicToolStripMenuItem
            '
            Me.ComineSubTopicToolStripMenuItem.Image = My.Resources.Resources.Combine_Sub_Topics_16
            Me.ComineSubTopicToolStripMenuItem.Name = "ComineSubTopicToolStripMenuItem"
            Me.ComineSubTopicToolStripMenuItem.Size = New System.Drawing.Size(280, 32)
            Me.ComineSubTopicToolStripMenuItem.Text = "Combine and Stack Text"
            '
            'RollUpChildTopicsToolStripMenuItem
            '
            Me.RollUpChildTopicsToolStripMenuItem.Image = My.Resources.Resources.Combine_Sub_Topics_16
            Me.RollUpChildTopicsToolStripMenuItem.Name = "RollUpChildTopicsToolStripMenuItem"
            Me.RollUpChildTopicsToolStripMenuItem.Size = New System.Drawing.Size(280, 32)
            Me.RollUpChildTopicsToolStripMenuItem.Text = "Roll up Child Topics"
            '
            'ToolStripMenuItem21
            '
            Me.ToolStripMenuItem21.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem21.Enabled = False
            Me.ToolStripMenuItem21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
            Me.ToolStripMenuItem21.Size = New System.Drawing.Size(280, 32)
            Me.ToolStripMenuItem21.Text = "Options"
            '
            'CombineSubTopicsEnabled
            '
            Me.CombineSubTopicsEnabled.Image = My.Resources.Resources.flag_green
            Me.CombineSubTopicsEnabled.Name = "CombineSubTopicsEnabled"
            Me.CombineSubTopicsEnabled.Size = New System.Drawing.Size(280, 32)
            Me.CombineSubTopicsEnabled.Text = "Show in Ribbon"
            Me.CombineSubTopicsEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'CombineSubTopicsFavorite
            '
            Me.CombineSubTopicsFavorite.Image = My.Resources.Resources.flag_green
            Me.CombineSubTopicsFavorite.Name = "CombineSubTopicsFavorite"
            Me.CombineSubTopicsFavorite.Size = New System.Drawing.Size(280, 32)
            Me.CombineSubTopicsFavorite.Text = "Show in Quick Menu"
            Me.CombineSubTopicsFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem24
            '
            Me.ToolStripMenuItem24.Enabled = False
            Me.ToolStripMenuItem24.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
            Me.ToolStripMenuItem24.Size = New System.Drawing.Size(280, 32)
            Me.ToolStripMenuItem24.Text = "Settings"
            Me.ToolStripMenuItem24.ToolTipText = "There are no settings for this command"
            '
            'cmsEditPropertyValue
            '
            Me.cmsEditPropertyValue.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsEditPropertyValue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem25, Me.EditPropertyValueEnabled, Me.EditPropertyValueFavorite, Me.ToolStripMenuItem28})
            Me.cmsEditPropertyValue.Name = "ContextMenuStrip1"
            Me.cmsEditPropertyValue.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem25
            '
            Me.ToolStripMenuItem25.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem25.Enabled = False
            Me.ToolStripMenuItem25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
            Me.ToolStripMenuItem25.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem25.Text = "Options"
            '
            'EditPropertyValueEnabled
            '
            Me.EditPropertyValueEnabled.Image = My.Resources.Resources.flag_green
            Me.EditPropertyValueEnabled.Name = "EditPropertyValueEnabled"
            Me.EditPropertyValueEnabled.Size = New System.Drawing.Size(255, 32)
            Me.EditPropertyValueEnabled.Text = "Show in Ribbon"
            Me.EditPropertyValueEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'EditPropertyValueFavorite
            '
            Me.EditPropertyValueFavorite.Image = My.Resources.Resources.flag_green
            Me.EditPropertyValueFavorite.Name = "EditPropertyValueFavorite"
            Me.EditPropertyValueFavorite.Size = New System.Drawing.Size(255, 32)
            Me.EditPropertyValueFavorite.Text = "Show in Quick Menu"
            Me.EditPropertyValueFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem28
            '
            Me.ToolStripMenuItem28.Enabled = False
            Me.ToolStripMenuItem28.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
            Me.ToolStripMenuItem28.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem28.Text = "Settings"
            Me.ToolStripMenuItem28.ToolTipText = "Change settings for this command"
            '
            'cmsExcelProperties
            '
            Me.cmsExcelProperties.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsExcelProperties.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelCommandsToolStripMenuItem, Me.NewExcelPropertyToolStripMenuItem, Me.EditRemoveExcelPropertyToolStripMenuItem, Me.UpdateExcelPropertiesMapToolStripMenuItem, Me.RetrieveValuesFROMExcelToolStripMenuItem, Me.UpdateValuesTOExcelToolStripMenuItem, Me.UpdateExcelPropertiesTopicToolStripMenuItem, Me.RetrieveValuesFROMExcelToolStripMenuItem1, Me.UpdateValuesTOExcelToolStripMenuItem1, Me.ToolStripMenuItem29, Me.ExcelPropertiesEnabled, Me.ExcelPropertiesFavorite, Me.ToolStripMenuItem32})
            Me.cmsExcelProperties.Name = "ContextMenuStrip1"
            Me.cmsExcelProperties.Size = New System.Drawing.Size(361, 420)
            '
            'ExcelCommandsToolStripMenuItem
            '
            Me.ExcelCommandsToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ExcelCommandsToolStripMenuItem.Enabled = False
            Me.ExcelCommandsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ExcelCommandsToolStripMenuItem.Name = "ExcelCommandsToolStripMenuItem"
            Me.ExcelCommandsToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.ExcelCommandsToolStripMenuItem.Text = "Extra Commands"
            '
            'NewExcelPropertyToolStripMenuItem
            '
            Me.NewExcelPropertyToolStripMenuItem.Image = My.Resources.Resources.New_Excel_Property_16
            Me.NewExcelPropertyToolStripMenuItem.Name = "NewExcelPropertyToolStripMenuItem"
            Me.NewExcelPropertyToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.NewExcelPropertyToolStripMenuItem.Text = "New Excel Property"
            '
            'EditRemoveExcelPropertyToolStripMenuItem
            '
            Me.EditRemoveExcelPropertyToolStripMenuItem.Image = My.Resources.Resources.Edit_Excel_Property_16
            Me.EditRemoveExcelPropertyToolStripMenuItem.Name = "EditRemoveExcelPropertyToolStripMenuItem"
            Me.EditRemoveExcelPropertyToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.EditRemoveExcelPropertyToolStripMenuItem.Text = "Edit/Remove Excel Property"
            '
            'UpdateExcelPropertiesMapToolStripMenuItem
            '
            Me.UpdateExcelPropertiesMapToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.UpdateExcelPropertiesMapToolStripMenuItem.Enabled = False
            Me.UpdateExcelPropertiesMapToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.UpdateExcelPropertiesMapToolStripMenuItem.Name = "UpdateExcelPropertiesMapToolStripMenuItem"
            Me.UpdateExcelPropertiesMapToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.UpdateExcelPropertiesMapToolStripMenuItem.Text = "Update Excel Properties (Map)"
            '
            'RetrieveValuesFROMExcelToolStripMenuItem
            '
            Me.RetrieveValuesFROMExcelToolStripMenuItem.Image = My.Resources.Resources.Update_Map_From_Excel_16
            Me.RetrieveValuesFROMExcelToolStripMenuItem.Name = "RetrieveValuesFROMExcelToolStripMenuItem"
            Me.RetrieveValuesFROMExcelToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.RetrieveValuesFROMExcelToolStripMenuItem.Text = "Retrieve Values FROM Excel"
            '
            'UpdateValuesTOExcelToolStripMenuItem
            '
            Me.UpdateValuesTOExcelToolStripMenuItem.Image = My.Resources.Resources.Update_Excel_From_Map_16
            Me.UpdateValuesTOExcelToolStripMenuItem.Name = "UpdateValuesTOExcelToolStripMenuItem"
            Me.UpdateValuesTOExcelToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.UpdateValuesTOExcelToolStripMenuItem.Text = "Update Values TO Excel"
            '
            'UpdateExcelPropertiesTopicToolStripMenuItem
            '
            Me.UpdateExcelPropertiesTopicToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.UpdateExcelPropertiesTopicToolStripMenuItem.Enabled = False
            Me.UpdateExcelPropertiesTopicToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.UpdateExcelPropertiesTopicToolStripMenuItem.Name = "UpdateExcelPropertiesTopicToolStripMenuItem"
            Me.UpdateExcelPropertiesTopicToolStripMenuItem.Size = New System.Drawing.Size(360, 32)
            Me.UpdateExcelPropertiesTopicToolStripMenuItem.Text = "Update Excel Properties (Topic)"
            '
            'RetrieveValuesFROMExcelToolStripMenuItem1
            '
            Me.RetrieveValuesFROMExcelToolStripMenuItem1.Image = My.Resources.Resources.Update_Map_From_Excel_16
            Me.RetrieveValuesFROMExcelToolStripMenuItem1.Name = "RetrieveValuesFROMExcelToolStripMenuItem1"
            Me.RetrieveValuesFROMExcelToolStripMenuItem1.Size = New System.Drawing.Size(360, 32)
            Me.RetrieveValuesFROMExcelToolStripMenuItem1.Text = "Retrieve Values FROM Excel"
            '
            'UpdateValuesTOExcelToolStripMenuItem1
            '
            Me.UpdateValuesTOExcelToolStripMenuItem1.Image = My.Resources.Resources.Update_Excel_From_Map_16
            Me.UpdateValuesTOExcelToolStripMenuItem1.Name = "UpdateValuesTOExcelToolStripMenuItem1"
            Me.UpdateValuesTOExcelToolStripMenuItem1.Size = New System.Drawing.Size(360, 32)
            Me.UpdateValuesTOExcelToolStripMenuItem1.Text = "Update Values TO Excel"
            '
            'ToolStripMenuItem29
            '
            Me.ToolStripMenuItem29.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem29.Enabled = False
            Me.ToolStripMenuItem29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
            Me.ToolStripMenuItem29.Size = New System.Drawing.Size(360, 32)
            Me.ToolStripMenuItem29.Text = "Options"
            '
            'ExcelPropertiesEnabled
            '
            Me.ExcelPropertiesEnabled.Image = My.Resources.Resources.flag_green
            Me.ExcelPropertiesEnabled.Name = "ExcelPropertiesEnabled"
            Me.ExcelPropertiesEnabled.Size = New System.Drawing.Size(360, 32)
            Me.ExcelPropertiesEnabled.Text = "Show in Ribbon"
            Me.ExcelPropertiesEnabled.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'ExcelPropertiesFavorite
            '
            Me.ExcelPropertiesFavorite.Image = My.Resources.Resources.flag_green
            Me.ExcelPropertiesFavorite.Name = "ExcelPropertiesFavorite"
            Me.ExcelPropertiesFavorite.Size = New System.Drawing.Size(360, 32)
            Me.ExcelPropertiesFavorite.Text = "Show in Quick Menu"
            Me.ExcelPropertiesFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'ToolStripMenuItem32
            '
            Me.ToolStripMenuItem32.Enabled = False
            Me.ToolStripMenuItem32.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
            Me.ToolStripMenuItem32.Size = New System.Drawing.Size(360, 32)
            Me.ToolStripMenuItem32.Text = "Settings"
            Me.ToolStripMenuItem32.ToolTipText = "There are no settings for this command"
            '
            'cmsExtendedProperties
            '
            Me.cmsExtendedProperties.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsExtendedProperties.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TaskInfoToolStripMenuItem, Me.PriorityTPyToolStripMenuItem, Me.ProgressTPsToolStripMenuItem, Me.StartDateTSDToolStripMenuItem, Me.DueDateTDDToolStripMenuItem, Me.DurationsToolStripMenuItem, Me.DurationInMinutesTDminsToolStripMenuItem, Me.DurationInHoursTDhrsToolStripMenuItem, Me.DurationInDaysTDdaysToolStripMenuItem, Me.DurationInWeeksTDwksToolStripMenuItem, Me.DurationInMonthsTDmthsToolStripMenuItem, Me.EffortToolStripMenuItem1, Me.EffortInMinutesTEminsToolStripMenuItem, Me.EffortInHoursTEhrsToolStripMenuItem, Me.EffortInDaysTEdaysToolStripMenuItem, Me.EffortInWeeksTEwksToolStripMenuItem, Me.EffortInMonthsTEmthsToolStripMenuItem, Me.TaskTimingToolStripMenuItem, Me.DaysToTaskStartDTSToolStripMenuItem, Me.DaysToTaskDueDTDToolStripMenuItem, Me.TaskDaysElapsedTDEToolStripMenuItem, Me.StatusToolStripMenuItem, Me.OnTrackStatusOTSToolStripMenuItem, Me.MapTopicsToolStripMenuItem, Me.SubTopicsCountSTToolStripMenuItem, Me.ToolStripMenuItem33, Me.ExcelPropertiesEnabledInRibbon, Me.ExtendedPropertiesFavorite, Me.ExtendedPropertiesSettings})
            Me.cmsExtendedProperties.Name = "ContextMenuStrip1"
            Me.cmsExtendedProperties.Size = New System.Drawing.Size(335, 932)
            '
            'TaskInfoToolStripMenuItem
            '
            Me.TaskInfoToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.TaskInfoToolStripMenuItem.Enabled = False
            Me.TaskInfoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.TaskInfoToolStripMenuItem.Name = "TaskInfoToolStripMenuItem"
            Me.TaskInfoToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.TaskInfoToolStripMenuItem.Text = "Task Info."
            '
            'PriorityTPyToolStripMenuItem
            '
            Me.PriorityTPyToolStripMenuItem.Image = My.Resources.Resources.Priority_16
            Me.PriorityTPyToolStripMenuItem.Name = "PriorityTPyToolStripMenuItem"
            Me.PriorityTPyToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.PriorityTPyToolStripMenuItem.Text = "Priority (#TPy)"
            '
            'ProgressTPsToolStripMenuItem
            '
            Me.ProgressTPsToolStripMenuItem.Image = My.Resources.Resources.Progress_16
            Me.ProgressTPsToolStripMenuItem.Name = "ProgressTPsToolStripMenuItem"
            Me.ProgressTPsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.ProgressTPsToolStripMenuItem.Text = "Progress (#TPs)"
            '
            'StartDateTSDToolStripMenuItem
            '
            Me.StartDateTSDToolStripMenuItem.Image = My.Resources.Resources.Start_Date_16
            Me.StartDateTSDToolStripMenuItem.Name = "StartDateTSDToolStripMenuItem"
            Me.StartDateTSDToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.StartDateTSDToolStripMenuItem.Text = "Start Date (#TSD)"
            '
            'DueDateTDDToolStripMenuItem
            '
            Me.DueDateTDDToolStripMenuItem.Image = My.Resources.Resources.Due_Date_16
            Me.DueDateTDDToolStripMenuItem.Name = "DueDateTDDToolStripMenuItem"
            Me.DueDateTDDToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DueDateTDDToolStripMenuItem.Text = "Due Date (#TDD)"
            '
            'DurationsToolStripMenuItem
            '
            Me.DurationsToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.DurationsToolStripMenuItem.Enabled = False
            Me.DurationsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.DurationsToolStripMenuItem.Name = "DurationsToolStripMenuItem"
            Me.DurationsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DurationsToolStripMenuItem.Text = "Durations"
            '
            'DurationInMinutesTDminsToolStripMenuItem
            '
            Me.DurationInMinutesTDminsToolStripMenuItem.Image = My.Resources.Resources.Duration_16
            Me.DurationInMinutesTDminsToolStripMenuItem.Name = "DurationInMinutesTDminsToolStripMenuItem"
            Me.DurationInMinutesTDminsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DurationInMinutesTDminsToolStripMenuItem.Text = "Duration in Minutes (#TDmins)"
            '
            'DurationInHoursTDhrsToolStripMenuItem
            '
            Me.DurationInHoursTDhrsToolStripMenuItem.Image = My.Resources.Resources.Duration_16
            Me.DurationInHoursTDhrsToolStripMenuItem.Name = "DurationInHoursTDhrsToolStripMenuItem"
            Me.DurationInHoursTDhrsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DurationInHoursTDhrsToolStripMenuItem.Text = "Duration in Hours (#TDhrs)"
            '
            'DurationInDaysTDdaysToolStripMenuItem
            '
            Me.DurationInDaysTDdaysToolStripMenuItem.Image = My.Resources.Resources.Duration_16
            Me.DurationInDaysTDdaysToolStripMenuItem.Name = "DurationInDaysTDdaysToolStripMenuItem"
            Me.DurationInDaysTDdaysToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DurationInDaysTDdaysToolStripMenuItem.Text = "Duration in Days (#TDdays)"
            '
            'DurationInWeeksTDwksToolStripMenuItem
            '
            Me.DurationInWeeksTDwksToolStripMenuItem.Image = My.Resources.Resources.Duration_16
            Me.DurationInWeeksTDwksToolStripMenuItem.Name = "DurationInWeeksTDwksToolStripMenuItem"
            Me.DurationInWeeksTDwksToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DurationInWeeksTDwksToolStripMenuItem.Text = "Duration in Weeks (#TDwks)"
            '
            'DurationInMonthsTDmthsToolStripMenuItem
            '
            Me.DurationInMonthsTDmthsToolStripMenuItem.Image = My.Resources.Resources.Duration_16
            Me.DurationInMonthsTDmthsToolStripMenuItem.Name = "DurationInMonthsTDmthsToolStripMenuItem"
            Me.DurationInMonthsTDmthsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DurationInMonthsTDmthsToolStripMenuItem.Text = "Duration in Months (#TDmths)"
            '
            'EffortToolStripMenuItem1
            '
            Me.EffortToolStripMenuItem1.BackColor = System.Drawing.SystemColors.ControlLight
            Me.EffortToolStripMenuItem1.Enabled = False
            Me.EffortToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.EffortToolStripMenuItem1.Name = "EffortToolStripMenuItem1"
            Me.EffortToolStripMenuItem1.Size = New System.Drawing.Size(334, 32)
            Me.EffortToolStripMenuItem1.Text = "Effort"
            '
            'EffortInMinutesTEminsToolStripMenuItem
            '
            Me.EffortInMinutesTEminsToolStripMenuItem.Image = My.Resources.Resources.Effort_16
            Me.EffortInMinutesTEminsToolStripMenuItem.Name = "EffortInMinutesTEminsToolStripMenuItem"
            Me.EffortInMinutesTEminsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.EffortInMinutesTEminsToolStripMenuItem.Text = "Effort in Minutes (#TEmins)"
            '
            'EffortInHoursTEhrsToolStripMenuItem
            '
            Me.EffortInHoursTEhrsToolStripMenuItem.Image = My.Resources.Resources.Effort_16
            Me.EffortInHoursTEhrsToolStripMenuItem.Name = "EffortInHoursTEhrsToolStripMenuItem"
            Me.EffortInHoursTEhrsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.EffortInHoursTEhrsToolStripMenuItem.Text = "Effort in Hours (#TEhrs)"
            '
            'EffortInDaysTEdaysToolStripMenuItem
            '
            Me.EffortInDaysTEdaysToolStripMenuItem.Image = My.Resources.Resources.Effort_16
            Me.EffortInDaysTEdaysToolStripMenuItem.Name = "EffortInDaysTEdaysToolStripMenuItem"
            Me.EffortInDaysTEdaysToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.EffortInDaysTEdaysToolStripMenuItem.Text = "Effort in Days (#TEdays)"
            '
            'EffortInWeeksTEwksToolStripMenuItem
            '
            Me.EffortInWeeksTEwksToolStripMenuItem.Image = My.Resources.Resources.Effort_16
            Me.EffortInWeeksTEwksToolStripMenuItem.Name = "EffortInWeeksTEwksToolStripMenuItem"
            Me.EffortInWeeksTEwksToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.EffortInWeeksTEwksToolStripMenuItem.Text = "Effort in Weeks (#TEwks)"
            '
            'EffortInMonthsTEmthsToolStripMenuItem
            '
            Me.EffortInMonthsTEmthsToolStripMenuItem.Image = My.Resources.Resources.Effort_16
            Me.EffortInMonthsTEmthsToolStripMenuItem.Name = "EffortInMonthsTEmthsToolStripMenuItem"
            Me.EffortInMonthsTEmthsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.EffortInMonthsTEmthsToolStripMenuItem.Text = "Effort in Months (#TEmths)"
            '
            'TaskTimingToolStripMenuItem
            '
            Me.TaskTimingToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.TaskTimingToolStripMenuItem.Enabled = False
            Me.TaskTimingToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.TaskTimingToolStripMenuItem.Name = "TaskTimingToolStripMenuItem"
            Me.TaskTimingToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.TaskTimingToolStripMenuItem.Text = "Task Timing"
            '
            'DaysToTaskStartDTSToolStripMenuItem
            '
            Me.DaysToTaskStartDTSToolStripMenuItem.Image = My.Resources.Resources.Green_Light_161
            Me.DaysToTaskStartDTSToolStripMenuItem.Name = "DaysToTaskStartDTSToolStripMenuItem"
            Me.DaysToTaskStartDTSToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DaysToTaskStartDTSToolStripMenuItem.Text = "Days to Task Start (#DTS)"
            '
            'DaysToTaskDueDTDToolStripMenuItem
            '
            Me.DaysToTaskDueDTDToolStripMenuItem.Image = My.Resources.Resources.Amber_Light_16
            Me.DaysToTaskDueDTDToolStripMenuItem.Name = "DaysToTaskDueDTDToolStripMenuItem"
            Me.DaysToTaskDueDTDToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.DaysToTaskDueDTDToolStripMenuItem.Text = "Days to Task Due (#DTD)"
            '
            'TaskDaysElapsedTDEToolStripMenuItem
            '
            Me.TaskDaysElapsedTDEToolStripMenuItem.Image = My.Resources.Resources.Red_Light_16
            Me.TaskDaysElapsedTDEToolStripMenuItem.Name = "TaskDaysElapsedTDEToolStripMenuItem"
            Me.TaskDaysElapsedTDEToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.TaskDaysElapsedTDEToolStripMenuItem.Text = "Task Days Elapsed (#TDE)"
            '
            'StatusToolStripMenuItem
            '
            Me.StatusToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.StatusToolStripMenuItem.Enabled = False
            Me.StatusToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
            Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.StatusToolStripMenuItem.Text = "Status"
            '
            'OnTrackStatusOTSToolStripMenuItem
            '
            Me.OnTrackStatusOTSToolStripMenuItem.Image = My.Resources.Resources.On_Track_Status
            Me.OnTrackStatusOTSToolStripMenuItem.Name = "OnTrackStatusOTSToolStripMenuItem"
            Me.OnTrackStatusOTSToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.OnTrackStatusOTSToolStripMenuItem.Text = "On Track Status (#OTS)"
            '
            'MapTopicsToolStripMenuItem
            '
            Me.MapTopicsToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLight
            Me.MapTopicsToolStripMenuItem.Enabled = False
            Me.MapTopicsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.MapTopicsToolStripMenuItem.Name = "MapTopicsToolStripMenuItem"
            Me.MapTopicsToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.MapTopicsToolStripMenuItem.Text = "Map Topics"
            '
            'SubTopicsCountSTToolStripMenuItem
            '
            Me.SubTopicsCountSTToolStripMenuItem.Image = My.Resources.Resources.Sub_Topics_Count_16
            Me.SubTopicsCountSTToolStripMenuItem.Name = "SubTopicsCountSTToolStripMenuItem"
            Me.SubTopicsCountSTToolStripMenuItem.Size = New System.Drawing.Size(334, 32)
            Me.SubTopicsCountSTToolStripMenuItem.Text = "Sub-Topics Count (#ST)"
            '
            'ToolStripMenuItem33
            '
            Me.ToolStripMenuItem33.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem33.Enabled = False
            Me.ToolStripMenuItem33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
            Me.ToolStripMenuItem33.Size = New System.Drawing.Size(334, 32)
            Me.ToolStripMenuItem33.Text = "Options"
            '
            'ExcelPropertiesEnabledInRibbon
            '
            Me.ExcelPropertiesEnabledInRibbon.Image = My.Resources.Resources.flag_green
            Me.ExcelPropertiesEnabledInRibbon.Name = "ExcelPropertiesEnabledInRibbon"
            Me.ExcelPropertiesEnabledInRibbon.Size = New System.Drawing.Size(334, 32)
            Me.ExcelPropertiesEnabledInRibbon.Text = "Show in Ribbon"
            '
            'ExtendedPropertiesFavorite
            '
            Me.ExtendedPropertiesFavorite.Image = My.Resources.Resources.flag_red
            Me.ExtendedPropertiesFavorite.Name = "ExtendedPropertiesFavorite"
            Me.ExtendedPropertiesFavorite.Size = New System.Drawing.Size(334, 32)
            Me.ExtendedPropertiesFavorite.Text = "Show in Quick Menu"
            '
            'ExtendedPropertiesSettings
            '
            Me.ExtendedPropertiesSettings.Image = My.Resources.Resources.gear
            Me.ExtendedPropertiesSettings.Name = "ExtendedPropertiesSettings"
            Me.ExtendedPropertiesSettings.Size = New System.Drawing.Size(334, 32)
            Me.ExtendedPropertiesSettings.Text = "Settings"
            '
            'cmsFilterByProperty
            '
            Me.cmsFilterByProperty.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsFilterByProperty.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem36, Me.FilterByPropertyEnabledInRibbon, Me.FilterByPropertyFavorite, Me.ToolStripMenuItem39})
            Me.cmsFilterByProperty.Name = "ContextMenuStrip1"
            Me.cmsFilterByProperty.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem36
            '
            Me.ToolStripMenuItem36.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem36.Enabled = False
            Me.ToolStripMenuItem36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem36.ForeColor = System.Drawing.SystemColors.ControlLightLight
            Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
            Me.ToolStripMenuItem36.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem36.Text = "Options"
            '
            'FilterByPropertyEnabledInRibbon
            '
            Me.FilterByPropertyEnabledInRibbon.Image = My.Resources.Resources.flag_green
            Me.FilterByPropertyEnabledInRibbon.Name = "FilterByPropertyEnabledInRibbon"
            Me.FilterByPropertyEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
            Me.FilterByPropertyEnabledInRibbon.Text = "Show in Ribbon"
            '
            'FilterByPropertyFavorite
            '
            Me.FilterByPropertyFavorite.Image = My.Resources.Resources.flag_green
            Me.FilterByPropertyFavorite.Name = "FilterByPropertyFavorite"
            Me.FilterByPropertyFavorite.Size = New System.Drawing.Size(255, 32)
            Me.FilterByPropertyFavorite.Text = "Show in Quick Menu"
            '
            'ToolStripMenuItem39
            '
            Me.ToolStripMenuItem39.Enabled = False
            Me.ToolStripMenuItem39.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
            Me.ToolStripMenuItem39.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem39.Text = "Settings"
            Me.ToolStripMenuItem39.ToolTipText = "There are no setting for this command"
            '
            'cmsFixedTopicWidth
            '
            Me.cmsFixedTopicWidth.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsFixedTopicWidth.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem40, Me.FixedWidth50PixelsToolStripMenuItem, Me.FixedWidth50PixelsToolStripMenuItem1, Me.FixedWidth50PixelsToolStripMenuItem2, Me.FixedWidth50PixelsToolStripMenuItem3, Me.FixedWidth50PixelsToolStripMenuItem4, Me.FixedWidth50PixelsToolStripMenuItem5, Me.FixedWidth50PixelsToolStripMenuItem6, Me.FixedWidth50PixelsToolStripMenuItem7, Me.FixedWidth50PixelsToolStripMenuItem8, Me.FixedWidth50PixelsToolStripMenuItem9, Me.FixedWidth50PixelsToolStripMenuItem10, Me.FixedWidth50PixelsToolStripMenuItem11, Me.FixedWidth50PixelsToolStripMenuItem12, Me.FixedWidth50PixelsToolStripMenuItem13, Me.FixedWidth50PixelsToolStripMenuItem14, Me.ToolStripMenuItem41, Me.FixedTopicWidthEnabledInRibbon, Me.FixedTopicWidthFavorite, Me.FixedTopicWidthSettings})
            Me.cmsFixedTopicWidth.Name = "ContextMenuStrip1"
            Me.cmsFixedTopicWidth.Size = New System.Drawing.Size(274, 644)
            '
            'ToolStripMenuItem40
            '
            Me.ToolStripMenuItem40.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem40.Enabled = False
            Me.ToolStripMenuItem40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
            Me.ToolStripMenuItem40.Size = New System.Drawing.Size(273, 32)
            Me.ToolStripMenuItem40.Text = "Extra Commands"
            '
            'FixedWidth50PixelsToolStripMenuItem
            '
            Me.FixedWidth50PixelsToolStripMenuItem.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem.Name = "FixedWidth50PixelsToolStripMenuItem"
            Me.FixedWidth50PixelsToolStripMenuItem.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem.Text = "Fixed Width: 50 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem1
            '
            Me.FixedWidth50PixelsToolStripMenuItem1.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem1.Name = "FixedWidth50PixelsToolStripMenuItem1"
            Me.FixedWidth50PixelsToolStripMenuItem1.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem1.Text = "Fixed Width: 75 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem2
            '
            Me.FixedWidth50PixelsToolStripMenuItem2.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem2.Name = "FixedWidth50PixelsToolStripMenuItem2"
            Me.FixedWidth50PixelsToolStripMenuItem2.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem2.Text = "Fixed Width: 100 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem3
            '
            Me.FixedWidth50PixelsToolStripMenuItem3.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem3.Name = "FixedWidth50PixelsToolStripMenuItem3"
            Me.FixedWidth50PixelsToolStripMenuItem3.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem3.Text = "Fixed Width: 125 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem4
            '
            Me.FixedWidth50PixelsToolStripMenuItem4.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem4.Name = "FixedWidth50PixelsToolStripMenuItem4"
            Me.FixedWidth50PixelsToolStripMenuItem4.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem4.Text = "Fixed Width: 150 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem5
            '
            Me.FixedWidth50PixelsToolStripMenuItem5.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem5.Name = "FixedWidth50PixelsToolStripMenuItem5"
            Me.FixedWidth50PixelsToolStripMenuItem5.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem5.Text = "Fixed Width: 175 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem6
            '
            Me.FixedWidth50PixelsToolStripMenuItem6.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem6.Name = "FixedWidth50PixelsToolStripMenuItem6"
            Me.FixedWidth50PixelsToolStripMenuItem6.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem6.Text = "Fixed Width: 200 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem7
            '
            Me.FixedWidth50PixelsToolStripMenuItem7.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem7.Name = "FixedWidth50PixelsToolStripMenuItem7"
            Me.FixedWidth50PixelsToolStripMenuItem7.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem7.Text = "Fixed Width: 225 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem8
            '
            Me.FixedWidth50PixelsToolStripMenuItem8.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem8.Name = "FixedWidth50PixelsToolStripMenuItem8"
            Me.FixedWidth50PixelsToolStripMenuItem8.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem8.Text = "Fixed Width: 250 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem9
            '
            Me.FixedWidth50PixelsToolStripMenuItem9.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem9.Name = "FixedWidth50PixelsToolStripMenuItem9"
            Me.FixedWidth50PixelsToolStripMenuItem9.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem9.Text = "Fixed Width: 275 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem10
            '
            Me.FixedWidth50PixelsToolStripMenuItem10.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem10.Name = "FixedWidth50PixelsToolStripMenuItem10"
            Me.FixedWidth50PixelsToolStripMenuItem10.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem10.Text = "Fixed Width: 300 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem11
            '
            Me.FixedWidth50PixelsToolStripMenuItem11.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem11.Name = "FixedWidth50PixelsToolStripMenuItem11"
            Me.FixedWidth50PixelsToolStripMenuItem11.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem11.Text = "Fixed Width: 325 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem12
            '
            Me.FixedWidth50PixelsToolStripMenuItem12.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem12.Name = "FixedWidth50PixelsToolStripMenuItem12"
            Me.FixedWidth50PixelsToolStripMenuItem12.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem12.Text = "Fixed Width: 350 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem13
            '
            Me.FixedWidth50PixelsToolStripMenuItem13.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem13.Name = "FixedWidth50PixelsToolStripMenuItem13"
            Me.FixedWidth50PixelsToolStripMenuItem13.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem13.Text = "Fixed Width: 375 Pixels"
            '
            'FixedWidth50PixelsToolStripMenuItem14
            '
            Me.FixedWidth50PixelsToolStripMenuItem14.Image = My.Resources.Resources.Fixed_Width_16
            Me.FixedWidth50PixelsToolStripMenuItem14.Name = "FixedWidth50PixelsToolStripMenuItem14"
            Me.FixedWidth50PixelsToolStripMenuItem14.Size = New System.Drawing.Size(273, 32)
            Me.FixedWidth50PixelsToolStripMenuItem14.Text = "Fixed Width: 400 Pixels"
            '
            'ToolStripMenuItem41
            '
            Me.ToolStripMenuItem41.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem41.Enabled = False
            Me.ToolStripMenuItem41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
            Me.ToolStripMenuItem41.Size = New System.Drawing.Size(273, 32)
            Me.ToolStripMenuItem41.Text = "Options"
            '
            'FixedTopicWidthEnabledInRibbon
            '
            Me.FixedTopicWidthEnabledInRibbon.Image = My.Resources.Resources.flag_green
            Me.FixedTopicWidthEnabledInRibbon.Name = "FixedTopicWidthEnabledInRibbon"
            Me.FixedTopicWidthEnabledInRibbon.Size = New System.Drawing.Size(273, 32)
            Me.FixedTopicWidthEnabledInRibbon.Text = "Show in Ribbon"
            Me.FixedTopicWidthEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
            '
            'FixedTopicWidthFavorite
            '
            Me.FixedTopicWidthFavorite.Image = My.Resources.Resources.flag_green
            Me.FixedTopicWidthFavorite.Name = "FixedTopicWidthFavorite"
            Me.FixedTopicWidthFavorite.Size = New System.Drawing.Size(273, 32)
            Me.FixedTopicWidthFavorite.Text = "Show in Quick Menu"
            Me.FixedTopicWidthFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
            '
            'FixedTopicWidthSettings
            '
            Me.FixedTopicWidthSettings.Image = My.Resources.Resources.gear
            Me.FixedTopicWidthSettings.Name = "FixedTopicWidthSettings"
            Me.FixedTopicWidthSettings.Size = New System.Drawing.Size(273, 32)
            Me.FixedTopicWidthSettings.Text = "Settings"
            Me.FixedTopicWidthSettings.ToolTipText = "Change settings for this command"
            '
            'cmsGoogleSearchPlus
            '
            Me.cmsGoogleSearchPlus.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsGoogleSearchPlus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem45, Me.GoogleSearchPlusEnabledInRibbon, Me.GoogleSearchPlusFavorite, Me.ToolStripMenuItem48})
            Me.cmsGoogleSearchPlus.Name = "ContextMenuStrip1"
            Me.cmsGoogleSearchPlus.Size = New System.Drawing.Size(256, 132)
            '
            'ToolStripMenuItem45
            '
            Me.ToolStripMenuItem45.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem45.Enabled = False
            Me.ToolStripMenuItem45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem45.ForeColor = System.Drawing.SystemColors.ControlLightLight
            Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
            Me.ToolStripMenuItem45.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem45.Text = "Options"
            '
            'GoogleSearchPlusEnabledInRibbon
            '
            Me.GoogleSearchPlusEnabledInRibbon.Image = My.Resources.Resources.flag_green
            Me.GoogleSearchPlusEnabledInRibbon.Name = "GoogleSearchPlusEnabledInRibbon"
            Me.GoogleSearchPlusEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
            Me.GoogleSearchPlusEnabledInRibbon.Text = "Show in Ribbon"
            '
            'GoogleSearchPlusFavorite
            '
            Me.GoogleSearchPlusFavorite.Image = My.Resources.Resources.flag_green
            Me.GoogleSearchPlusFavorite.Name = "GoogleSearchPlusFavorite"
            Me.GoogleSearchPlusFavorite.Size = New System.Drawing.Size(255, 32)
            Me.GoogleSearchPlusFavorite.Text = "Show in Quick Menu"
            '
            'ToolStripMenuItem48
            '
            Me.ToolStripMenuItem48.Enabled = False
            Me.ToolStripMenuItem48.Image = My.Resources.Resources.gear
            Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
            Me.ToolStripMenuItem48.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem48.Text = "Settings"
            Me.ToolStripMenuItem48.ToolTipText = "There are no setting for this command"
            '
            'cmsHomeTopic
            '
            Me.cmsHomeTopic.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.cmsHomeTopic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem49, Me.SetHomeTopicToolStripMenuItem, Me.ClearHomeTopicToolStripMenuItem, Me.ToolStripMenuItem50, Me.HomeTopicEnabledInRibbon, Me.HomeTopicFavorite, Me.ToolStripMenuItem53})
            Me.cmsHomeTopic.Name = "ContextMenuStrip1"
            Me.cmsHomeTopic.Size = New System.Drawing.Size(256, 228)
            '
            'ToolStripMenuItem49
            '
            Me.ToolStripMenuItem49.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem49.Enabled = False
            Me.ToolStripMenuItem49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
            Me.ToolStripMenuItem49.Size = New System.Drawing.Size(255, 32)
            Me.ToolStripMenuItem49.Text = "Extra Commands"
            '
            'SetHomeTopicToolStripMenuItem
            '
            Me.SetHomeTopicToolStripMenuItem.Image = My.Resources.Resources.BW_Set_Home_Topic_16
            Me.SetHomeTopicToolStripMenuItem.Name = "SetHomeTopicToolStripMenuItem"
            Me.SetHomeTopicToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
            Me.SetHomeTopicToolStripMenuItem.Text = "Set Home Topic"
            '
            'ClearHomeTopicToolStripMenuItem
            '
            Me.ClearHomeTopicToolStripMenuItem.Image = My.Resources.Resources.BW_Clear_Home_Topic_16
            Me.ClearHomeTopicToolStripMenuItem.Name = "ClearHomeTopicToolStripMenuItem"
            Me.ClearHomeTopicToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
            Me.ClearHomeTopicToolStripMenuItem.Text = "Clear Home Topic"
            '
            'ToolStripMenuItem50
            '
            Me.ToolStripMenuItem50.BackColor = System.Drawing.SystemColors.ControlLight
            Me.ToolStripMenuItem50.Enabled = False
        End Sub

    End Class
End Namespace
