Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        If My.Settings.AutoViewRelationshipsEnabled Then
            AutoViewRelationshipsEnabled.Image = My.Resources.flag_green
            AutoViewRelationshipsEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnAutoViewRelationships.FlatAppearance.BorderColor = Color.Olive
            btnAutoViewRelationships.FlatAppearance.BorderSize = 2
        ElseIf My.Settings.AutoViewRelationshipsEnabled = False Then
            AutoViewRelationshipsEnabled.Image = My.Resources.flag_red
            AutoViewRelationshipsEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnAutoViewRelationships.FlatAppearance.BorderColor = Color.Red
            btnAutoViewRelationships.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settAutoRelationshipFav = True Then
            AutoViewRelationshipFavorite.Image = My.Resources.pin_green
            AutoViewRelationshipFavorite.Text = "Remove from My Favorites"
            btnAutoViewRelationships.Tag = "Auto Views*"
            btnAutoViewRelationships.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settAutoRelationshipFav = False Then
            AutoViewRelationshipFavorite.Image = My.Resources.pin_red
            AutoViewRelationshipFavorite.Text = "Add to My Favorites"
            btnAutoViewRelationships.Tag = "Auto Views"
            btnAutoViewRelationships.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.AutoViewTaskInfoEnabled = True Then
            AutoViewTaskpaneEnabled.Image = My.Resources.flag_green
            AutoViewTaskpaneEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnAutoViewTaskpane.FlatAppearance.BorderColor = Color.Olive
            btnAutoViewTaskpane.FlatAppearance.BorderSize = 2
        Else
            AutoViewTaskpaneEnabled.Image = My.Resources.flag_red
            AutoViewTaskpaneEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnAutoViewTaskpane.FlatAppearance.BorderColor = Color.Red
            btnAutoViewTaskpane.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settAutoTaskFav = True Then
            AutoViewTaskpaneFavorite.Image = My.Resources.pin_green
            AutoViewTaskpaneFavorite.Text = "Remove from My Favorites"
            btnAutoViewTaskpane.Tag = "Auto Views*"
            btnAutoViewTaskpane.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settAutoTaskFav = False Then
            AutoViewTaskpaneFavorite.Image = My.Resources.pin_red
            AutoViewTaskpaneFavorite.Text = "Add to My Favorites"
            btnAutoViewTaskpane.Tag = "Auto Views"
            btnAutoViewTaskpane.ForeColor = SystemColors.ControlText
        End If

        'CHARACTER MAP
        If My.Settings.SettSymbolsEnabled = True Then
            CharacterMapEnabled.Image = My.Resources.flag_green
            CharacterMapEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnCharacterMap.FlatAppearance.BorderColor = Color.Olive
            btnCharacterMap.FlatAppearance.BorderSize = 2
        Else
            CharacterMapEnabled.Image = My.Resources.flag_red
            CharacterMapEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnCharacterMap.FlatAppearance.BorderColor = Color.Red
            btnCharacterMap.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettSymbolsQL = True Then
            CharacterMapFavorite.Image = My.Resources.pin_green
            CharacterMapFavorite.Text = "Remove from My Favorites"
            btnCharacterMap.Tag = "Tools*"
            btnCharacterMap.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettSymbolsQL = False Then
            CharacterMapFavorite.Image = My.Resources.pin_red
            CharacterMapFavorite.Text = "Add to My Favorites"
            btnCharacterMap.Tag = "Tools"
            btnCharacterMap.ForeColor = SystemColors.ControlText
        End If

        'COLLECTION ACCESS
        If My.Settings.CollectionAccessEnabled = True Then
            CollectionAccessEnabled.Image = My.Resources.flag_green
            CollectionAccessEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnCollectionAccess.FlatAppearance.BorderColor = Color.Olive
            btnCollectionAccess.FlatAppearance.BorderSize = 2
        Else
            CollectionAccessEnabled.Image = My.Resources.flag_red
            CollectionAccessEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnCollectionAccess.FlatAppearance.BorderColor = Color.Red
            btnCollectionAccess.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.CollectionAccessQL = True Then
            CollectionAccessFavorite.Image = My.Resources.pin_green
            CollectionAccessFavorite.Text = "Remove from My Favorites"
            btnCollectionAccess.Tag = "Navigation*"
            btnCollectionAccess.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.CollectionAccessQL = False Then
            CollectionAccessFavorite.Image = My.Resources.pin_red
            CollectionAccessFavorite.Text = "Add to My Favorites"
            btnCollectionAccess.Tag = "Navigation"
            btnCollectionAccess.ForeColor = SystemColors.ControlText
        End If

        'COMBINE SUBTOPICS
        If My.Settings.CombineSubTopicsEnabled = True Then
            CombineSubTopicsEnabled.Image = My.Resources.flag_green
            CombineSubTopicsEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnCombineSubTopics.FlatAppearance.BorderColor = Color.Olive
            btnCombineSubTopics.FlatAppearance.BorderSize = 2
        Else
            CombineSubTopicsEnabled.Image = My.Resources.flag_red
            CombineSubTopicsEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnCombineSubTopics.FlatAppearance.BorderColor = Color.Red
            btnCombineSubTopics.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settCombineSubTopicsFav = True Then
            CombineSubTopicsFavorite.Image = My.Resources.pin_green
            CombineSubTopicsFavorite.Text = "Remove from My Favorites"
            btnCombineSubTopics.Tag = "Topic Actions*"
            btnCombineSubTopics.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settCombineSubTopicsFav = False Then
            CombineSubTopicsFavorite.Image = My.Resources.pin_red
            CombineSubTopicsFavorite.Text = "Add to My Favorites"
            btnCombineSubTopics.Tag = "Topic Actions"
            btnCombineSubTopics.ForeColor = SystemColors.ControlText
        End If

        'EDIT NOTES FONT
        If My.Settings.EditNotesFontEnabled = True Then
            EditNotesFontEnabled.Image = My.Resources.flag_green
            EditNotesFontEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnEditNotesFont.FlatAppearance.BorderColor = Color.Olive
            btnEditNotesFont.FlatAppearance.BorderSize = 2
        Else
            EditNotesFontEnabled.Image = My.Resources.flag_red
            EditNotesFontEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnEditNotesFont.FlatAppearance.BorderColor = Color.Red
            btnEditNotesFont.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettEditNotesFontQL = True Then
            EditNotesFontFavorite.Image = My.Resources.pin_green
            EditNotesFontFavorite.Text = "Remove from My Favorites"
            btnEditNotesFont.Tag = "Map Actions*"
            btnEditNotesFont.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettEditNotesFontQL = False Then
            EditNotesFontFavorite.Image = My.Resources.pin_red
            EditNotesFontFavorite.Text = "Add to My Favorites"
            btnEditNotesFont.Tag = "Map Actions"
            btnEditNotesFont.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.EditPropertyValueEnabled = True Then
            EditPropertyValueEnabled.Image = My.Resources.flag_green
            EditPropertyValueEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnEditPropertyvalue.FlatAppearance.BorderColor = Color.Olive
            btnEditPropertyvalue.FlatAppearance.BorderSize = 2
        Else
            EditPropertyValueEnabled.Image = My.Resources.flag_red
            EditPropertyValueEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnEditPropertyvalue.FlatAppearance.BorderColor = Color.Red
            btnEditPropertyvalue.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettEditPropertyValueQL = True Then
            EditPropertyValueFavorite.Image = My.Resources.pin_green
            EditPropertyValueFavorite.Text = "Remove from My Favorites"
            btnEditPropertyvalue.Tag = "Topic Properties*"
            btnEditPropertyvalue.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettEditPropertyValueQL = False Then
            EditPropertyValueFavorite.Image = My.Resources.pin_red
            EditPropertyValueFavorite.Text = "Add to My Favorites"
            btnEditPropertyvalue.Tag = "Topic Properties"
            btnEditPropertyvalue.ForeColor = SystemColors.ControlText
        End If

        'EXCEL PROPERTIES
        If My.Settings.SettExcelPropertiesEnabled = True Then
            ExcelPropertiesEnabled.Image = My.Resources.flag_green
            ExcelPropertiesEnabled.Text = "Show in Ribbon Menu (Enabled)"
            btnExcelProperties.FlatAppearance.BorderColor = Color.Olive
            btnExcelProperties.FlatAppearance.BorderSize = 2
        Else
            ExcelPropertiesEnabled.Image = My.Resources.flag_red
            ExcelPropertiesEnabled.Text = "Show in Ribbon Menu (Disabled)"
            btnExcelProperties.FlatAppearance.BorderColor = Color.Red
            btnExcelProperties.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.SettExcelPropertiesQL = True Then
            ExcelPropertiesFavorite.Image = My.Resources.pin_green
            ExcelPropertiesFavorite.Text = "Remove from My Favorites"
            btnExcelProperties.Tag = "Topic Properties*"
            btnExcelProperties.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettExcelPropertiesQL = False Then
            ExcelPropertiesFavorite.Image = My.Resources.pin_red
            ExcelPropertiesFavorite.Text = "Add to My Favorites"
            btnExcelProperties.Tag = "Topic Properties"
            btnExcelProperties.ForeColor = SystemColors.ControlText
        End If


        If My.Settings.SettExtendedPropertiesCommandEnabled = True Then
            TopicCountEnabledInRibbon.Image = My.Resources.flag_green
            TopicCountEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnExtendedProperties.FlatAppearance.BorderColor = Color.Olive
            btnExtendedProperties.FlatAppearance.BorderSize = 2
        Else
            TopicCountEnabledInRibbon.Image = My.Resources.flag_red
            TopicCountEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnExtendedProperties.FlatAppearance.BorderColor = Color.Red
            btnExtendedProperties.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettExtendedPropertiesCommandQL = True Then
            ExtendedPropertiesFavorite.Image = My.Resources.pin_green
            ExtendedPropertiesFavorite.Text = "Remove from My Favorites"
            btnExtendedProperties.Tag = "Topic Properties*"
            btnExtendedProperties.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettExtendedPropertiesCommandQL = False Then
            ExtendedPropertiesFavorite.Image = My.Resources.pin_red
            ExtendedPropertiesFavorite.Text = "Add to My Favorites"
            btnExtendedProperties.Tag = "Topic Properties"
            btnExtendedProperties.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.FP_Enabled = True Then
            FilterByPropertyEnabledInRibbon.Image = My.Resources.flag_green
            FilterByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnFilterByProperty.FlatAppearance.BorderColor = Color.Olive
            btnFilterByProperty.FlatAppearance.BorderSize = 2
        Else
            FilterByPropertyEnabledInRibbon.Image = My.Resources.flag_red
            FilterByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnFilterByProperty.FlatAppearance.BorderColor = Color.Red
            btnFilterByProperty.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.FP_Quick_Menu = True Then
            FilterByPropertyFavorite.Image = My.Resources.pin_green
            FilterByPropertyFavorite.Text = "Remove from My Favorites"
            btnFilterByProperty.Tag = "Topic Properties*"
            btnFilterByProperty.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.FP_Quick_Menu = False Then
            FilterByPropertyFavorite.Image = My.Resources.pin_red
            FilterByPropertyFavorite.Text = "Add to My Favorites"
            btnFilterByProperty.Tag = "Topic Properties"
            btnFilterByProperty.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.FixedWidthTopicEnabled = True Then
            FixedTopicWidthEnabledInRibbon.Image = My.Resources.flag_green
            FixedTopicWidthEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnFixedTopicWidth.FlatAppearance.BorderColor = Color.Olive
            btnFixedTopicWidth.FlatAppearance.BorderSize = 2
        Else
            FixedTopicWidthEnabledInRibbon.Image = My.Resources.flag_red
            FixedTopicWidthEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnFixedTopicWidth.FlatAppearance.BorderColor = Color.Red
            btnFixedTopicWidth.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settFixedTopicWidthFav = True Then
            FixedTopicWidthFavorite.Image = My.Resources.pin_green
            FixedTopicWidthFavorite.Text = "Remove from My Favorites"
            btnFixedTopicWidth.Tag = "Topic Actions*"
            btnFixedTopicWidth.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settFixedTopicWidthFav = False Then
            FixedTopicWidthFavorite.Image = My.Resources.pin_red
            FixedTopicWidthFavorite.Text = "Add to My Favorites"
            btnFixedTopicWidth.Tag = "Topic Actions"
            btnFixedTopicWidth.ForeColor = SystemColors.ControlText
        End If


        'GOOGLE SEARCH PLUS
        If My.Settings.settGoogleSearchPlusEnabled = True Then
            GoogleSearchPlusEnabledInRibbon.Image = My.Resources.flag_green
            GoogleSearchPlusEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnGoogleSearchPlus.FlatAppearance.BorderColor = Color.Olive
            btnGoogleSearchPlus.FlatAppearance.BorderSize = 2
        Else
            GoogleSearchPlusEnabledInRibbon.Image = My.Resources.flag_red
            GoogleSearchPlusEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnGoogleSearchPlus.FlatAppearance.BorderColor = Color.Red
            btnGoogleSearchPlus.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settGoogleSearchPlusFav = True Then
            GoogleSearchPlusFavorite.Image = My.Resources.pin_green
            GoogleSearchPlusFavorite.Text = "Remove from My Favorites"
            btnGoogleSearchPlus.Tag = "Linking*"
            btnGoogleSearchPlus.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settGoogleSearchPlusFav = False Then
            GoogleSearchPlusFavorite.Image = My.Resources.pin_red
            GoogleSearchPlusFavorite.Text = "Add to My Favorites"
            btnGoogleSearchPlus.Tag = "Linking"
            btnGoogleSearchPlus.ForeColor = SystemColors.ControlText
        End If

        'HOME TOPIC
        If My.Settings.HomeTopicEnabled = True Then
            HomeTopicEnabledInRibbon.Image = My.Resources.flag_green
            HomeTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnHomeTopic.FlatAppearance.BorderColor = Color.Olive
            btnHomeTopic.FlatAppearance.BorderSize = 2
        Else
            HomeTopicEnabledInRibbon.Image = My.Resources.flag_red
            HomeTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnHomeTopic.FlatAppearance.BorderColor = Color.Red
            btnHomeTopic.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settHomeTopicFav = True Then
            HomeTopicFavorite.Image = My.Resources.pin_green
            HomeTopicFavorite.Text = "Remove from My Favorites"
            btnHomeTopic.Tag = "Navigation*"
            btnHomeTopic.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settHomeTopicFav = False Then
            HomeTopicFavorite.Image = My.Resources.pin_red
            HomeTopicFavorite.Text = "Add to My Favorites"
            btnHomeTopic.Tag = "Navigation"
            btnHomeTopic.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.Link2AttachmentEnabled = True Then
            HyperlinkToAttachmentEnabledInRibbon.Image = My.Resources.flag_green
            HyperlinkToAttachmentEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnHyperlinkToAttachment.FlatAppearance.BorderColor = Color.Olive
            btnHyperlinkToAttachment.FlatAppearance.BorderSize = 2
        Else
            HyperlinkToAttachmentEnabledInRibbon.Image = My.Resources.flag_red
            HyperlinkToAttachmentEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnHyperlinkToAttachment.FlatAppearance.BorderColor = Color.Red
            btnHyperlinkToAttachment.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settLink2AttachmentFav = True Then
            HyperlinkToAttachmentFavorite.Image = My.Resources.pin_green
            HyperlinkToAttachmentFavorite.Text = "Remove from My Favorites"
            btnHyperlinkToAttachment.Tag = "Linking*"
            btnHyperlinkToAttachment.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settLink2AttachmentFav = False Then
            HyperlinkToAttachmentFavorite.Image = My.Resources.pin_red
            HyperlinkToAttachmentFavorite.Text = "Add to My Favorites"
            btnHyperlinkToAttachment.Tag = "Linking"
            btnHyperlinkToAttachment.ForeColor = SystemColors.ControlText
        End If

        'IMAGE EXPORT
        If My.Settings.SettImageExportEnabled = True Then
            ImageExportEnabledInRibbon.Image = My.Resources.flag_green
            ImageExportEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnImageExport.FlatAppearance.BorderColor = Color.Olive
            btnImageExport.FlatAppearance.BorderSize = 2
        Else
            ImageExportEnabledInRibbon.Image = My.Resources.flag_red
            ImageExportEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnImageExport.FlatAppearance.BorderColor = Color.Red
            btnImageExport.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettImageExportFavEnabled = True Then
            ImageExportFavorite.Image = My.Resources.pin_green
            ImageExportFavorite.Text = "Remove from My Favorites"
            btnImageExport.Tag = "Exports*"
            btnImageExport.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettImageExportFavEnabled = False Then
            ImageExportFavorite.Image = My.Resources.pin_red
            ImageExportFavorite.Text = "Add to My Favorites"
            btnImageExport.Tag = "Exports"
            btnImageExport.ForeColor = SystemColors.ControlText
        End If

        'IMAGE EXTRACTOR 
        If My.Settings.SettImageExtrcatorEnabled = True Then
            ImageExtractorEnabledInRibbon.Image = My.Resources.flag_green
            ImageExtractorEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnImageExtractor.FlatAppearance.BorderColor = Color.Olive
            btnImageExtractor.FlatAppearance.BorderSize = 2
        Else
            ImageExtractorEnabledInRibbon.Image = My.Resources.flag_red
            ImageExtractorEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnImageExtractor.FlatAppearance.BorderColor = Color.Red
            btnImageExtractor.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettImageExtractorQuickMenuEnabled = True Then
            ImageExtractorFavorite.Image = My.Resources.pin_green
            ImageExtractorFavorite.Text = "Remove from My Favorites"
            btnImageExtractor.Tag = "Tools*"
            btnImageExtractor.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettImageExtractorQuickMenuEnabled = False Then
            ImageExtractorFavorite.Image = My.Resources.pin_red
            ImageExtractorFavorite.Text = "Add to My Favorites"
            btnImageExtractor.Tag = "Tools"
            btnImageExtractor.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.LeftAlignedMapEnabled = True Then
            LeftMapEnabledInRibbon.Image = My.Resources.flag_green
            LeftMapEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnLeftMap.FlatAppearance.BorderColor = Color.Olive
            btnLeftMap.FlatAppearance.BorderSize = 2
        Else
            LeftMapEnabledInRibbon.Image = My.Resources.flag_red
            LeftMapEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnLeftMap.FlatAppearance.BorderColor = Color.Red
            btnLeftMap.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settTopics2LeftFav = True Then
            LeftMapFavorite.Image = My.Resources.pin_green
            LeftMapFavorite.Text = "Remove from My Favorites"
            btnLeftMap.Tag = "Map Actions*"
            btnLeftMap.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopics2LeftFav = False Then
            LeftMapFavorite.Image = My.Resources.pin_red
            LeftMapFavorite.Text = "Add to My Favorites"
            btnLeftMap.Tag = "Map Actions"
            btnLeftMap.ForeColor = SystemColors.ControlText
        End If


        'MULTI MAP
        If My.Settings.SettMultiMapHTML5Enabled = True Then
            LinkedMapRollUpEnabledInRibbon.Image = My.Resources.flag_green
            LinkedMapRollUpEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnlinkedMapRollUp.FlatAppearance.BorderColor = Color.Olive
            btnlinkedMapRollUp.FlatAppearance.BorderSize = 2
        Else
            LinkedMapRollUpEnabledInRibbon.Image = My.Resources.flag_red
            LinkedMapRollUpEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnlinkedMapRollUp.FlatAppearance.BorderColor = Color.Red
            btnlinkedMapRollUp.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettMultiMapHTML5QL = True Then
            LinkedMapRollUpFavorite.Image = My.Resources.pin_green
            LinkedMapRollUpFavorite.Text = "Remove from My Favorites"
            btnlinkedMapRollUp.Tag = "Linking*"
            btnlinkedMapRollUp.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettMultiMapHTML5QL = False Then
            LinkedMapRollUpFavorite.Image = My.Resources.pin_red
            LinkedMapRollUpFavorite.Text = "Add to My Favorites"
            btnlinkedMapRollUp.Tag = "Linking"
            btnlinkedMapRollUp.ForeColor = SystemColors.ControlText
        End If

        'LINK TO PDF PAGE NUMBER
        If My.Settings.settPdfLinkToPageEnabled = True Then
            LinkToPdfPageEnabledInRibbon.Image = My.Resources.flag_green
            LinkToPdfPageEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnLinktoPdfPage.FlatAppearance.BorderColor = Color.Olive
            btnLinktoPdfPage.FlatAppearance.BorderSize = 2
        Else
            LinkToPdfPageEnabledInRibbon.Image = My.Resources.flag_red
            LinkToPdfPageEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnLinktoPdfPage.FlatAppearance.BorderColor = Color.Red
            btnLinktoPdfPage.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settPdfLinkToPageFav = True Then
            linkToPdfPageFavorite.Image = My.Resources.pin_green
            linkToPdfPageFavorite.Text = "Remove from My Favorites"
            btnLinktoPdfPage.Tag = "Linking*"
            btnLinktoPdfPage.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settPdfLinkToPageFav = False Then
            linkToPdfPageFavorite.Image = My.Resources.pin_red
            linkToPdfPageFavorite.Text = "Add to My Favorites"
            btnLinktoPdfPage.Tag = "Linking"
            btnLinktoPdfPage.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.TopicLockEnabled = True Then
            TopicTextLockEnabledInRibbon.Image = My.Resources.flag_green
            TopicTextLockEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnLockTopicText.FlatAppearance.BorderColor = Color.Olive
            btnLockTopicText.FlatAppearance.BorderSize = 2
        Else
            TopicTextLockEnabledInRibbon.Image = My.Resources.flag_red
            TopicTextLockEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnLockTopicText.FlatAppearance.BorderColor = Color.Red
            btnLockTopicText.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settTopicTextLockFav = True Then
            TopicTextLockFavorite.Image = My.Resources.pin_green
            TopicTextLockFavorite.Text = "Remove from My Favorites"
            btnLockTopicText.Tag = "Topic Actions*"
            btnLockTopicText.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopicTextLockFav = False Then
            TopicTextLockFavorite.Image = My.Resources.pin_red
            TopicTextLockFavorite.Text = "Add to My Favorites"
            btnLockTopicText.Tag = "Topic Actions"
            btnLockTopicText.ForeColor = SystemColors.ControlText
        End If


        'MAP FAVORITES
        If My.Settings.MAPFavouritesEnabled = True Then
            MapFavoritesEnabledInRibbon.Image = My.Resources.flag_green
            MapFavoritesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapFavourites.FlatAppearance.BorderColor = Color.Olive
            btnMapFavourites.FlatAppearance.BorderSize = 2
        Else
            MapFavoritesEnabledInRibbon.Image = My.Resources.flag_red
            MapFavoritesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapFavourites.FlatAppearance.BorderColor = Color.Red
            btnMapFavourites.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettMAPFavouritesQL = True Then
            MapFavoritesFavorite.Image = My.Resources.pin_green
            MapFavoritesFavorite.Text = "Remove from My Favorites"
            btnMapFavourites.Tag = "Navigation*"
            btnMapFavourites.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettMAPFavouritesQL = False Then
            MapFavoritesFavorite.Image = My.Resources.pin_red
            MapFavoritesFavorite.Text = "Add to My Favorites"
            btnMapFavourites.Tag = "Navigation"
            btnMapFavourites.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.TopicShaderEnabled = True Then
            MapShaderEnabledInRibbon.Image = My.Resources.flag_green
            MapShaderEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapShader.FlatAppearance.BorderColor = Color.Olive
            btnMapShader.FlatAppearance.BorderSize = 2
        Else
            MapShaderEnabledInRibbon.Image = My.Resources.flag_red
            MapShaderEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapShader.FlatAppearance.BorderColor = Color.Red
            btnMapShader.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settTopicShaderFav = True Then
            MapShaderFavorite.Image = My.Resources.pin_green
            MapShaderFavorite.Text = "Remove from My Favorites"
            btnMapShader.Tag = "Map Actions*"
            btnMapShader.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopicShaderFav = False Then
            MapShaderFavorite.Image = My.Resources.pin_red
            MapShaderFavorite.Text = "Add to My Favorites"
            btnMapShader.Tag = "Map Actions"
            btnMapShader.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.MS_Enabled = True Then
            MapSnapEnabledInRibbon.Image = My.Resources.flag_green
            MapSnapEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapSnap.FlatAppearance.BorderColor = Color.Olive
            btnMapSnap.FlatAppearance.BorderSize = 2
        Else
            MapSnapEnabledInRibbon.Image = My.Resources.flag_red
            MapSnapEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapSnap.FlatAppearance.BorderColor = Color.Red
            btnMapSnap.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.MS_Map_Quick_Menu = True Then
            MapSnapFavorite.Image = My.Resources.pin_green
            MapSnapFavorite.Text = "Remove from My Favorites"
            btnMapSnap.Tag = "Map Actions*"
            btnMapSnap.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.MS_Map_Quick_Menu = False Then
            MapSnapFavorite.Image = My.Resources.pin_red
            MapSnapFavorite.Text = "Add to My Favorites"
            btnMapSnap.Tag = "Map Actions"
            btnMapSnap.ForeColor = SystemColors.ControlText
        End If


        If My.Settings.MS_AutoSnapEnabled = True Then
            AutoSnapDisabledToolStripMenuItem.Image = My.Resources.flag_green
            AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap (Enabled)"
            btnMapSnap.BackColor = Color.Gold
        ElseIf My.Settings.MS_AutoSnapEnabled = False Then
            AutoSnapDisabledToolStripMenuItem.Image = My.Resources.flag_red
            AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap (Disabled)"
            btnMapSnap.BackColor = Color.FromName("ControlLightLight")
        End If

        If My.Settings.MapSweepEnabled = True Then
            MapSweepEnabledInRibbon.Image = My.Resources.flag_green
            MapSweepEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapSweep.FlatAppearance.BorderColor = Color.Olive
            btnMapSweep.FlatAppearance.BorderSize = 2
        Else
            MapSweepEnabledInRibbon.Image = My.Resources.flag_red
            MapSweepEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapSweep.FlatAppearance.BorderColor = Color.Red
            btnMapSweep.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settMapSweepFav = True Then
            MapSweepFavorite.Image = My.Resources.pin_green
            MapSweepFavorite.Text = "Remove from My Favorites"
            btnMapSweep.Tag = "Map Actions*"
            btnMapSweep.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settMapSweepFav = False Then
            MapSweepFavorite.Image = My.Resources.pin_red
            MapSweepFavorite.Text = "Add to My Favorites"
            btnMapSweep.Tag = "Map Actions"
            btnMapSweep.ForeColor = SystemColors.ControlText
        End If

        'MAP TRACKER
        If My.Settings.MapTrackerEnabled = True Then
            MapTrackerEnabledInRibbon.Image = My.Resources.flag_green
            MapTrackerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapTracker.FlatAppearance.BorderColor = Color.Olive
            btnMapTracker.FlatAppearance.BorderSize = 2
        Else
            MapTrackerEnabledInRibbon.Image = My.Resources.flag_red
            MapTrackerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapTracker.FlatAppearance.BorderColor = Color.Red
            btnMapTracker.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettMapTrackerQL = True Then
            MapTrackerFavorite.Image = My.Resources.pin_green
            MapTrackerFavorite.Text = "Remove from My Favorites"
            btnMapTracker.Tag = "Navigation*"
            btnMapTracker.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettMapTrackerQL = False Then
            MapTrackerFavorite.Image = My.Resources.pin_red
            MapTrackerFavorite.Text = "Add to My Favorites"
            btnMapTracker.Tag = "Navigation"
            btnMapTracker.ForeColor = SystemColors.ControlText
        End If


        If My.Settings.SettMoveStartDateEnabled = True Then
            MoveTaskStartDateEnabledInRibbon.Image = My.Resources.flag_green
            MoveTaskStartDateEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMoveTaskStartDate.FlatAppearance.BorderColor = Color.Olive
            btnMoveTaskStartDate.FlatAppearance.BorderSize = 2
        Else
            MoveTaskStartDateEnabledInRibbon.Image = My.Resources.flag_red
            MoveTaskStartDateEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMoveTaskStartDate.FlatAppearance.BorderColor = Color.Red
            btnMoveTaskStartDate.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettcbMoveStartDateFav = True Then
            MoveTaskStartDateFavorite.Image = My.Resources.pin_green
            MoveTaskStartDateFavorite.Text = "Remove from My Favorites"
            btnMoveTaskStartDate.Tag = "Topic Actions*"
            btnMoveTaskStartDate.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettcbMoveStartDateFav = False Then
            MoveTaskStartDateFavorite.Image = My.Resources.pin_red
            MoveTaskStartDateFavorite.Text = "Add to My Favorites"
            btnMoveTaskStartDate.Tag = "Topic Actions"
            btnMoveTaskStartDate.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.SettMultiFileLinkerEnabled = True Then
            MultiFileLinkerEnabledInRibbon.Image = My.Resources.flag_green
            MultiFileLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMultiFileLinker.FlatAppearance.BorderColor = Color.Olive
            btnMultiFileLinker.FlatAppearance.BorderSize = 2
        Else
            MultiFileLinkerEnabledInRibbon.Image = My.Resources.flag_red
            MultiFileLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMultiFileLinker.FlatAppearance.BorderColor = Color.Red
            btnMultiFileLinker.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.SettMultiFileLinkerFav = True Then
            MultiFileLinkerFavorite.Image = My.Resources.pin_green
            MultiFileLinkerFavorite.Text = "Remove from My Favorites"
            btnMultiFileLinker.Tag = "Linking*"
            btnMultiFileLinker.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettMultiFileLinkerFav = False Then
            MultiFileLinkerFavorite.Image = My.Resources.pin_red
            MultiFileLinkerFavorite.Text = "Add to My Favorites"
            btnMultiFileLinker.Tag = "Linking"
            btnMultiFileLinker.ForeColor = SystemColors.ControlText
        End If

        'PROPERTY CLIPBOARD
        If My.Settings.SettCopyPropertiesEnabled = True Then
            PropertyClipboardEnabledInRibbon.Image = My.Resources.flag_green
            PropertyClipboardEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnPropertyClipboard.FlatAppearance.BorderColor = Color.Olive
            btnPropertyClipboard.FlatAppearance.BorderSize = 2
        Else
            PropertyClipboardEnabledInRibbon.Image = My.Resources.flag_red
            PropertyClipboardEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnPropertyClipboard.FlatAppearance.BorderColor = Color.Red
            btnPropertyClipboard.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettCopyPropertiesQL = True Then
            PropertyClipboardFavorite.Image = My.Resources.pin_green
            PropertyClipboardFavorite.Text = "Remove from My Favorites"
            btnPropertyClipboard.Tag = "Topic Properties*"
            btnPropertyClipboard.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettCopyPropertiesQL = False Then
            PropertyClipboardFavorite.Image = My.Resources.pin_red
            PropertyClipboardFavorite.Text = "Add to My Favorites"
            btnPropertyClipboard.Tag = "Topic Properties"
            btnPropertyClipboard.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.SettPropertyRenamerEnabled = True Then
            PropertyRenamerEnabledInRibbon.Image = My.Resources.flag_green
            PropertyRenamerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnPropertyRenamer.FlatAppearance.BorderColor = Color.Olive
            btnPropertyRenamer.FlatAppearance.BorderSize = 2
        Else
            PropertyRenamerEnabledInRibbon.Image = My.Resources.flag_red
            PropertyRenamerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnPropertyRenamer.FlatAppearance.BorderColor = Color.Red
            btnPropertyRenamer.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettPropertyRenamerFav = True Then
            PropertyRenamerFavorite.Image = My.Resources.pin_green
            PropertyRenamerFavorite.Text = "Remove from My Favorites"
            btnPropertyRenamer.Tag = "Topic Properties*"
            btnPropertyRenamer.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettPropertyRenamerFav = False Then
            PropertyRenamerFavorite.Image = My.Resources.pin_red
            PropertyRenamerFavorite.Text = "Add to My Favorites"
            btnPropertyRenamer.Tag = "Topic Properties"
            btnPropertyRenamer.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.SettQuickPdfEnabled = True Then
            QuickPdfEnabledInRibbon.Image = My.Resources.flag_green
            QuickPdfEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnQuickPdf.FlatAppearance.BorderColor = Color.Olive
            btnQuickPdf.FlatAppearance.BorderSize = 2
        Else
            QuickPdfEnabledInRibbon.Image = My.Resources.flag_red
            QuickPdfEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnQuickPdf.FlatAppearance.BorderColor = Color.Red
            btnQuickPdf.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.SettQuickPdfQL = True Then
            QuickPdfFavorite.Image = My.Resources.pin_green
            QuickPdfFavorite.Text = "Remove from My Favorites"
            btnQuickPdf.Tag = "Exports*"
            btnQuickPdf.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettQuickPdfQL = False Then
            QuickPdfFavorite.Image = My.Resources.pin_red
            QuickPdfFavorite.Text = "Add to My Favorites"
            btnQuickPdf.Tag = "Exports"
            btnQuickPdf.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.QuickSortEnabled = True Then
            QuickSortEnabledInRibbon.Image = My.Resources.flag_green
            QuickSortEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnQuickSort.FlatAppearance.BorderColor = Color.Olive
            btnQuickSort.FlatAppearance.BorderSize = 2
        Else
            QuickSortEnabledInRibbon.Image = My.Resources.flag_red
            QuickSortEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnQuickSort.FlatAppearance.BorderColor = Color.Red
            btnQuickSort.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.SettQuickSortQL = True Then
            QuickSortFavorite.Image = My.Resources.pin_green
            QuickSortFavorite.Text = "Remove from My Favorites"
            btnQuickSort.Tag = "Topic Properties*"
            btnQuickSort.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettQuickSortQL = False Then
            QuickSortFavorite.Image = My.Resources.pin_red
            QuickSortFavorite.Text = "Add to My Favorites"
            btnQuickSort.Tag = "Topic Properties"
            btnQuickSort.ForeColor = SystemColors.ControlText
        End If

        'QUICK TASK
        If My.Settings.QuickTask = True Then
            QuickTaskEnabledInRibbon.Image = My.Resources.flag_green
            QuickTaskEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnQuickTask.FlatAppearance.BorderColor = Color.Olive
            btnQuickTask.FlatAppearance.BorderSize = 2
        Else
            QuickTaskEnabledInRibbon.Image = My.Resources.flag_red
            QuickTaskEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnQuickTask.FlatAppearance.BorderColor = Color.Red
            btnQuickTask.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settQuickTaskFav = True Then
            QuickTaskFavorite.Image = My.Resources.pin_green
            QuickTaskFavorite.Text = "Remove from My Favorites"
            btnQuickTask.Tag = "Topic Actions*"
            btnQuickTask.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settQuickTaskFav = False Then
            QuickTaskFavorite.Image = My.Resources.pin_red
            QuickTaskFavorite.Text = "Add to My Favorites"
            btnQuickTask.Tag = "Topic Actions"
            btnQuickTask.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.ResizeImage = True Then
            ResizeTopicImagesEnabledInRibbon.Image = My.Resources.flag_green
            ResizeTopicImagesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnResizeTopicImages.FlatAppearance.BorderColor = Color.Olive
            btnResizeTopicImages.FlatAppearance.BorderSize = 2
        Else
            ResizeTopicImagesEnabledInRibbon.Image = My.Resources.flag_red
            ResizeTopicImagesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnResizeTopicImages.FlatAppearance.BorderColor = Color.Red
            btnResizeTopicImages.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settImageResizeFav = True Then
            ResizeTopicImagesFavorite.Image = My.Resources.pin_green
            ResizeTopicImagesFavorite.Text = "Remove from My Favorites"
            btnResizeTopicImages.Tag = "Topic Actions*"
            btnResizeTopicImages.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settImageResizeFav = False Then
            ResizeTopicImagesFavorite.Image = My.Resources.pin_red
            ResizeTopicImagesFavorite.Text = "Add to My Favorites"
            btnResizeTopicImages.Tag = "Topic Actions"
            btnResizeTopicImages.ForeColor = SystemColors.ControlText
        End If


        'SEND TO LINKED MAPS
        If My.Settings.Send2LinkedMapsEnabled = True Then
            SendToLinkedMapsEnabledInRibbon.Image = My.Resources.flag_green
            SendToLinkedMapsEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSendToLinkedMaps.FlatAppearance.BorderColor = Color.Olive
            btnSendToLinkedMaps.FlatAppearance.BorderSize = 2
        Else
            SendToLinkedMapsEnabledInRibbon.Image = My.Resources.flag_red
            SendToLinkedMapsEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSendToLinkedMaps.FlatAppearance.BorderColor = Color.Red
            btnSendToLinkedMaps.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settTopics2LinkedMapsFav = True Then
            SendToLinkedMapsFavorite.Image = My.Resources.pin_green
            SendToLinkedMapsFavorite.Text = "Remove from My Favorites"
            btnSendToLinkedMaps.Tag = "Topic Actions*"
            btnSendToLinkedMaps.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopics2LinkedMapsFav = False Then
            SendToLinkedMapsFavorite.Image = My.Resources.pin_red
            SendToLinkedMapsFavorite.Text = "Add to My Favorites"
            btnSendToLinkedMaps.Tag = "Topic Actions"
            btnSendToLinkedMaps.ForeColor = SystemColors.ControlText
        End If


        If My.Settings.SettMultiDependencyEnabled = True Then
            SetMultiDependencyEnabledInRibbon.Image = My.Resources.flag_green
            SetMultiDependencyEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMultiDependency.FlatAppearance.BorderColor = Color.Olive
            btnMultiDependency.FlatAppearance.BorderSize = 2
        Else
            SetMultiDependencyEnabledInRibbon.Image = My.Resources.flag_red
            SetMultiDependencyEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMultiDependency.FlatAppearance.BorderColor = Color.Red
            btnMultiDependency.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.SettMultiDependencyQuickMenu = True Then
            SetMultiDependencyFavorite.Image = My.Resources.pin_green
            SetMultiDependencyFavorite.Text = "Remove from My Favorites"
            btnMultiDependency.Tag = "Topic Actions*"
            btnMultiDependency.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettMultiDependencyQuickMenu = False Then
            SetMultiDependencyFavorite.Image = My.Resources.pin_red
            SetMultiDependencyFavorite.Text = "Add to My Favorites"
            btnMultiDependency.Tag = "Topic Actions"
            btnMultiDependency.ForeColor = SystemColors.ControlText
        End If


        'SHOW HIDE PROPTERIES
        If My.Settings.settToggleCustomPropertiesEnabled = True Then
            ShowHidePropertiesEnabledInRibbon.Image = My.Resources.flag_green
            ShowHidePropertiesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnShowProperties.FlatAppearance.BorderColor = Color.Olive
            btnShowProperties.FlatAppearance.BorderSize = 2
        ElseIf My.Settings.settToggleCustomPropertiesEnabled = False Then
            ShowHidePropertiesEnabledInRibbon.Image = My.Resources.flag_red
            ShowHidePropertiesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnShowProperties.FlatAppearance.BorderColor = Color.Red
            btnShowProperties.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settShowHidePropertiesFav = True Then
            ShowHidePropertiesFavorite.Image = My.Resources.pin_green
            ShowHidePropertiesFavorite.Text = "Remove from My Favorites"
            btnShowProperties.Tag = "Show Hide*"
            btnShowProperties.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settShowHidePropertiesFav = False Then
            ShowHidePropertiesFavorite.Image = My.Resources.pin_red
            ShowHidePropertiesFavorite.Text = "Add to My Favorites"
            btnShowProperties.Tag = "Show Hide"
            btnShowProperties.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.SP_Enabled = True Then
            SortByPropertyEnabledInRibbon.Image = My.Resources.flag_green
            SortByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSortByProperty.FlatAppearance.BorderColor = Color.Olive
            btnSortByProperty.FlatAppearance.BorderSize = 2
        Else
            SortByPropertyEnabledInRibbon.Image = My.Resources.flag_red
            SortByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSortByProperty.FlatAppearance.BorderColor = Color.Red
            btnSortByProperty.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SP_Quick_Menu = True Then
            SortByPropertyFavorite.Image = My.Resources.pin_green
            SortByPropertyFavorite.Text = "Remove from My Favorites"
            btnSortByProperty.Tag = "Topic Properties*"
            btnSortByProperty.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SP_Quick_Menu = False Then
            SortByPropertyFavorite.Image = My.Resources.pin_red
            SortByPropertyFavorite.Text = "Add to My Favorites"
            btnSortByProperty.Tag = "Topic Properties"
            btnSortByProperty.ForeColor = SystemColors.ControlText
        End If


        'SPLIT TOPIC
        If My.Settings.settSplitTopicEnabled = True Then
            SplitTopicEnabledInRibbon.Image = My.Resources.flag_green
            SplitTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSplitTopic.FlatAppearance.BorderColor = Color.Olive
            btnSplitTopic.FlatAppearance.BorderSize = 2
        Else
            SplitTopicEnabledInRibbon.Image = My.Resources.flag_red
            SplitTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSplitTopic.FlatAppearance.BorderColor = Color.Red
            btnSplitTopic.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settSplitTopicFav = True Then
            SplitTopicFavorite.Image = My.Resources.pin_green
            SplitTopicFavorite.Text = "Remove from My Favorites"
            btnSplitTopic.Tag = "Topic Actions*"
            btnSplitTopic.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settSplitTopicFav = False Then
            SplitTopicFavorite.Image = My.Resources.pin_red
            SplitTopicFavorite.Text = "Add to My Favorites"
            btnSplitTopic.Tag = "Topic Actions"
            btnSplitTopic.ForeColor = SystemColors.ControlText
        End If


        'SUBTOPIC TO MARKERS
        If My.Settings.Topic2MarkerEnabled = True Then
            TopicsToMarkersEnabledInRibbon.Image = My.Resources.flag_green
            TopicsToMarkersEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSubTopicsToMarkers.FlatAppearance.BorderColor = Color.Olive
            btnSubTopicsToMarkers.FlatAppearance.BorderSize = 2
        Else
            TopicsToMarkersEnabledInRibbon.Image = My.Resources.flag_red
            TopicsToMarkersEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSubTopicsToMarkers.FlatAppearance.BorderColor = Color.Red
            btnSubTopicsToMarkers.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopic2MarkerFav = True Then
            TopicToMarkersFavorite.Image = My.Resources.pin_green
            TopicToMarkersFavorite.Text = "Remove from My Favorites"
            btnSubTopicsToMarkers.Tag = "Topic Actions*"
            btnSubTopicsToMarkers.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopic2MarkerFav = False Then
            TopicToMarkersFavorite.Image = My.Resources.pin_red
            TopicToMarkersFavorite.Text = "Add to My Favorites"
            btnSubTopicsToMarkers.Tag = "Topic Actions"
            btnSubTopicsToMarkers.ForeColor = SystemColors.ControlText
        End If


        'SUBTOPICS TO NOTES
        If My.Settings.Topic2NotesEnabled = True Then
            TopicToNotesEnabledInRibbon.Image = My.Resources.flag_green
            TopicToNotesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSubTopicsToNotes.FlatAppearance.BorderColor = Color.Olive
            btnSubTopicsToNotes.FlatAppearance.BorderSize = 2
        Else
            TopicToNotesEnabledInRibbon.Image = My.Resources.flag_red
            TopicToNotesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSubTopicsToNotes.FlatAppearance.BorderColor = Color.Red
            btnSubTopicsToNotes.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopic2NotesFav = True Then
            TopicToNotesFavorite.Image = My.Resources.pin_green
            TopicToNotesFavorite.Text = "Remove from My Favorites"
            btnSubTopicsToNotes.Tag = "Topic Actions*"
            btnSubTopicsToNotes.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopic2NotesFav = False Then
            TopicToNotesFavorite.Image = My.Resources.pin_red
            TopicToNotesFavorite.Text = "Add to My Favorites"
            btnSubTopicsToNotes.Tag = "Topic Actions"
            btnSubTopicsToNotes.ForeColor = SystemColors.ControlText
        End If

        'SUM OF TOPICS
        If My.Settings.TopicSumEnabled = True Then
            SumOfTopicsEnabledInRibbon.Image = My.Resources.flag_green
            SumOfTopicsEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSumOfTopics.FlatAppearance.BorderColor = Color.Olive
            btnSumOfTopics.FlatAppearance.BorderSize = 2
        Else
            SumOfTopicsEnabledInRibbon.Image = My.Resources.flag_red
            SumOfTopicsEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSumOfTopics.FlatAppearance.BorderColor = Color.Red
            btnSumOfTopics.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settSumTopicsFav = True Then
            SumTopicsFavorite.Image = My.Resources.pin_green
            SumTopicsFavorite.Text = "Remove from My Favorites"
            btnSumOfTopics.Tag = "Topic Actions*"
            btnSumOfTopics.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settSumTopicsFav = False Then
            SumTopicsFavorite.Image = My.Resources.pin_red
            SumTopicsFavorite.Text = "Add to My Favorites"
            btnSumOfTopics.Tag = "Topic Actions"
            btnSumOfTopics.ForeColor = SystemColors.ControlText
        End If


        'TOPIC AUDIO NOTE
        If My.Settings.TopicAudioNoteEnabled = True Then
            TopicAudioNoteEnabledInRibbon.Image = My.Resources.flag_green
            TopicAudioNoteEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicAudioNote.FlatAppearance.BorderColor = Color.Olive
            btnTopicAudioNote.FlatAppearance.BorderSize = 2
        Else
            TopicAudioNoteEnabledInRibbon.Image = My.Resources.flag_red
            TopicAudioNoteEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicAudioNote.FlatAppearance.BorderColor = Color.Red
            btnTopicAudioNote.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopicAudioNoteFav = True Then
            TopicAudioNoteFavorite.Image = My.Resources.pin_green
            TopicAudioNoteFavorite.Text = "Remove from My Favorites"
            btnTopicAudioNote.Tag = "Topic Actions*"
            btnTopicAudioNote.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopicAudioNoteFav = False Then
            TopicAudioNoteFavorite.Image = My.Resources.pin_red
            TopicAudioNoteFavorite.Text = "Add to My Favorites"
            btnTopicAudioNote.Tag = "Topic Actions"
            btnTopicAudioNote.ForeColor = SystemColors.ControlText
        End If


        If My.Settings.Topic2CallOutEnabled = True Then
            TopicToCallOutEnabledInRibbon.Image = My.Resources.flag_green
            TopicToCallOutEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSwitchTopicCallOut.FlatAppearance.BorderColor = Color.Olive
            btnSwitchTopicCallOut.FlatAppearance.BorderSize = 2
        Else
            TopicToCallOutEnabledInRibbon.Image = My.Resources.flag_red
            TopicToCallOutEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSwitchTopicCallOut.FlatAppearance.BorderColor = Color.Red
            btnSwitchTopicCallOut.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopicCallOutFav = True Then
            TopicToCallOutFavorite.Image = My.Resources.pin_green
            TopicToCallOutFavorite.Text = "Remove from My Favorites"
            btnSwitchTopicCallOut.Tag = "Topic Actions*"
            btnSwitchTopicCallOut.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopicCallOutFav = False Then
            TopicToCallOutFavorite.Image = My.Resources.pin_red
            TopicToCallOutFavorite.Text = "Add to My Favorites"
            btnSwitchTopicCallOut.Tag = "Topic Actions"
            btnSwitchTopicCallOut.ForeColor = SystemColors.ControlText
        End If


        'TASK PAINTER
        If My.Settings.TaskPainterEnabled = True Then
            TaskPainterEnabledInRibbon.Image = My.Resources.flag_green
            TaskPainterEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTaskPainter.FlatAppearance.BorderColor = Color.Olive
            btnTaskPainter.FlatAppearance.BorderSize = 2
        Else
            TaskPainterEnabledInRibbon.Image = My.Resources.flag_red
            TaskPainterEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTaskPainter.FlatAppearance.BorderColor = Color.Red
            btnTaskPainter.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTaskPainterFav = True Then
            TaskPainterFavorite.Image = My.Resources.pin_green
            TaskPainterFavorite.Text = "Remove from My Favorites"
            btnTaskPainter.Tag = "Topic Actions*"
            btnTaskPainter.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTaskPainterFav = False Then
            TaskPainterFavorite.Image = My.Resources.pin_red
            TaskPainterFavorite.Text = "Add to My Favorites"
            btnTaskPainter.Tag = "Topic Actions"
            btnTaskPainter.ForeColor = SystemColors.ControlText
        End If


        'ShowHideTaskPanes
        If My.Settings.TaskPaneChooserEnabled = True Then
            ShowHideTaskPanesEnabledInRibbon.Image = My.Resources.flag_green
            ShowHideTaskPanesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnConfigureTaskPanes.FlatAppearance.BorderColor = Color.Olive
            btnConfigureTaskPanes.FlatAppearance.BorderSize = 2
        Else
            ShowHideTaskPanesEnabledInRibbon.Image = My.Resources.flag_red
            ShowHideTaskPanesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnConfigureTaskPanes.FlatAppearance.BorderColor = Color.Red
            btnConfigureTaskPanes.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTaskPaneFav = True Then
            ShowHideTaskPanesFavorite.Image = My.Resources.pin_green
            ShowHideTaskPanesFavorite.Text = "Remove from My Favorites"
            btnConfigureTaskPanes.Tag = "Show Hide*"
            btnConfigureTaskPanes.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTaskPaneFav = False Then
            ShowHideTaskPanesFavorite.Image = My.Resources.pin_red
            ShowHideTaskPanesFavorite.Text = "Add to My Favorites"
            btnConfigureTaskPanes.Tag = "Show Hide"
            btnConfigureTaskPanes.ForeColor = SystemColors.ControlText
        End If


        'TOPIC CALCULATOR
        If My.Settings.TopicCalculatorEnabled = True Then
            TopicCalculatorEnabledInRibbon.Image = My.Resources.flag_green
            TopicCalculatorEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicCalculator.FlatAppearance.BorderColor = Color.Olive
            btnTopicCalculator.FlatAppearance.BorderSize = 2
        Else
            TopicCalculatorEnabledInRibbon.Image = My.Resources.flag_red
            TopicCalculatorEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicCalculator.FlatAppearance.BorderColor = Color.Red
            btnTopicCalculator.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopicCalculatorFav = True Then
            TopicCalculatorFavorite.Image = My.Resources.pin_green
            TopicCalculatorFavorite.Text = "Remove from My Favorites"
            btnTopicCalculator.Tag = "Math*"
            btnTopicCalculator.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopicCalculatorFav = False Then
            TopicCalculatorFavorite.Image = My.Resources.pin_red
            TopicCalculatorFavorite.Text = "Add to My Favorites"
            btnTopicCalculator.Tag = "Math"
            btnTopicCalculator.ForeColor = SystemColors.ControlText
        End If

        'TOPIC COUNT
        If My.Settings.SettTopicCountEnabled = True Then
            TopicCountEnabledInRibbon.Image = My.Resources.flag_green
            TopicCountEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicCount.FlatAppearance.BorderColor = Color.Olive
            btnTopicCount.FlatAppearance.BorderSize = 2
        Else
            TopicCountEnabledInRibbon.Image = My.Resources.flag_red
            TopicCountEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicCount.FlatAppearance.BorderColor = Color.Red
            btnTopicCount.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.SettTopicCountQL = True Then
            TopicCountFavorite.Image = My.Resources.pin_green
            TopicCountFavorite.Text = "Remove from My Favorites"
            btnTopicCount.Tag = "Topic Actions*"
            btnTopicCount.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.SettTopicCountQL = False Then
            TopicCountFavorite.Image = My.Resources.pin_red
            TopicCountFavorite.Text = "Add to My Favorites"
            btnTopicCount.Tag = "Topic Actions"
            btnTopicCount.ForeColor = SystemColors.ControlText
        End If

        'TOPIC TO DATE
        If My.Settings.Topic2DateEnabled = True Then
            TopicToDateEnabledInRibbon.Image = My.Resources.flag_green
            TopicToDateEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btntopicToDate.FlatAppearance.BorderColor = Color.Olive
            btntopicToDate.FlatAppearance.BorderSize = 2
        Else
            TopicToDateEnabledInRibbon.Image = My.Resources.flag_red
            TopicToDateEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btntopicToDate.FlatAppearance.BorderColor = Color.Red
            btntopicToDate.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopic2DateFav = True Then
            TopicToDateFavorite.Image = My.Resources.pin_green
            TopicToDateFavorite.Text = "Remove from My Favorites"
            btntopicToDate.Tag = "Topic Actions*"
            btntopicToDate.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopic2DateFav = False Then
            TopicToDateFavorite.Image = My.Resources.pin_red
            TopicToDateFavorite.Text = "Add to My Favorites"
            btntopicToDate.Tag = "Topic Actions"
            btntopicToDate.ForeColor = SystemColors.ControlText
        End If


        'TOPIC DUPLICATOR
        If My.Settings.TopicDuplicatorEnabled = True Then
            TopicDuplicatorEnabledInRibbon.Image = My.Resources.flag_green
            TopicDuplicatorEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicDuplicator.FlatAppearance.BorderColor = Color.Olive
            btnTopicDuplicator.FlatAppearance.BorderSize = 2
        Else
            TopicDuplicatorEnabledInRibbon.Image = My.Resources.flag_red
            TopicDuplicatorEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicDuplicator.FlatAppearance.BorderColor = Color.Red
            btnTopicDuplicator.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopicDuplicatorFav = True Then
            TopicDuplicatorFavorite.Image = My.Resources.pin_green
            TopicDuplicatorFavorite.Text = "Remove from My Favorites"
            btnTopicDuplicator.Tag = "Topic Actions*"
            btnTopicDuplicator.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopicDuplicatorFav = False Then
            TopicDuplicatorFavorite.Image = My.Resources.pin_red
            TopicDuplicatorFavorite.Text = "Add to My Favorites"
            btnTopicDuplicator.Tag = "Topic Actions"
            btnTopicDuplicator.ForeColor = SystemColors.ControlText
        End If

        'TOPIC LINKER
        If My.Settings.Topic2TopicEnabled = True Then
            TopicLinkerEnabledInRibbon.Image = My.Resources.flag_green
            TopicLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicLinker.FlatAppearance.BorderColor = Color.Olive
            btnTopicLinker.FlatAppearance.BorderSize = 2
        Else
            TopicLinkerEnabledInRibbon.Image = My.Resources.flag_red
            TopicLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicLinker.FlatAppearance.BorderColor = Color.Red
            btnTopicLinker.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settTopic2TopicFav = True Then
            TopicLinkedFavorite.Image = My.Resources.pin_green
            TopicLinkedFavorite.Text = "Remove from My Favorites"
            btnTopicLinker.Tag = "Topic Actions*"
            btnTopicLinker.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settTopic2TopicFav = False Then
            TopicLinkedFavorite.Image = My.Resources.pin_red
            TopicLinkedFavorite.Text = "Add to My Favorites"
            btnTopicLinker.Tag = "Topic Actions"
            btnTopicLinker.ForeColor = SystemColors.ControlText
        End If

        'TOPIC TRACKER LE
        If My.Settings.TTLE_Enabled = True Then
            TopicTrackerLEEnabledInRibbon.Image = My.Resources.flag_green
            TopicTrackerLEEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicTrackerLE.FlatAppearance.BorderColor = Color.Olive
            btnTopicTrackerLE.FlatAppearance.BorderSize = 2
        Else
            TopicTrackerLEEnabledInRibbon.Image = My.Resources.flag_red
            TopicTrackerLEEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicTrackerLE.FlatAppearance.BorderColor = Color.Red
            btnTopicTrackerLE.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.TTLE_Map_Quick_Menu = True Then
            TopicTrackerLEFavorite.Image = My.Resources.pin_green
            TopicTrackerLEFavorite.Text = "Remove from My Favorites"
            btnTopicTrackerLE.Tag = "Topic Actions*"
            btnTopicTrackerLE.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.TTLE_Map_Quick_Menu = False Then
            TopicTrackerLEFavorite.Image = My.Resources.pin_red
            TopicTrackerLEFavorite.Text = "Add to My Favorites"
            btnTopicTrackerLE.Tag = "Topic Actions"
            btnTopicTrackerLE.ForeColor = SystemColors.ControlText
        End If

        'VERTICAL TOPIC TEXT
        If My.Settings.Topic2VerticalEnabled = True Then
            VerticalTopicTextEnabledInRibbon.Image = My.Resources.flag_green
            VerticalTopicTextEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnVerticalTopicText.FlatAppearance.BorderColor = Color.Olive
            btnVerticalTopicText.FlatAppearance.BorderSize = 2
        Else
            VerticalTopicTextEnabledInRibbon.Image = My.Resources.flag_red
            VerticalTopicTextEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnVerticalTopicText.FlatAppearance.BorderColor = Color.Red
            btnVerticalTopicText.FlatAppearance.BorderSize = 2
        End If
        If My.Settings.settVerticalTextFav = True Then
            VerticalTopicFavorite.Image = My.Resources.pin_green
            VerticalTopicFavorite.Text = "Remove from My Favorites"
            btnVerticalTopicText.Tag = "Topic Actions*"
            btnVerticalTopicText.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settVerticalTextFav = False Then
            VerticalTopicFavorite.Image = My.Resources.pin_red
            VerticalTopicFavorite.Text = "Add to My Favorites"
            btnVerticalTopicText.Tag = "Topic Actions"
            btnVerticalTopicText.ForeColor = SystemColors.ControlText
        End If

        'OVERFLOW MENU OPTIONS
        'Media Player 
        If My.Settings.settMediaPlayerIsEnabledInRibbon = True Then
            TsMediaPlayerIsEnabledInRibbon.Image = My.Resources.flag_green
            TsMediaPlayerIsEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMediaPlayer.FlatAppearance.BorderColor = Color.Olive
            btnMediaPlayer.FlatAppearance.BorderSize = 2
        Else
            TsMediaPlayerIsEnabledInRibbon.Image = My.Resources.flag_red
            TsMediaPlayerIsEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMediaPlayer.FlatAppearance.BorderColor = Color.Red
            btnMediaPlayer.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settMediaPlayerIsFavorite = True Then
            TsMediaPlayerIsFavorite.Image = My.Resources.pin_green
            TsMediaPlayerIsFavorite.Text = "Remove from My Favorites"
            btnMediaPlayer.Tag = "Topic Actions*"
            btnMediaPlayer.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settMediaPlayerIsFavorite = False Then
            TsMediaPlayerIsFavorite.Image = My.Resources.pin_red
            TsMediaPlayerIsFavorite.Text = "Add to My Favorites"
            btnMediaPlayer.Tag = "Topic Actions"
            btnMediaPlayer.ForeColor = SystemColors.ControlText
        End If


        'Outline Map
        If My.Settings.settOutMapIsEnabledInRibbon = True Then
            OutMapShowInRibbon.Image = My.Resources.flag_green
            OutMapShowInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnOutMap.FlatAppearance.BorderColor = Color.Olive
            btnOutMap.FlatAppearance.BorderSize = 2
        Else
            OutMapShowInRibbon.Image = My.Resources.flag_red
            OutMapShowInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnOutMap.FlatAppearance.BorderColor = Color.Red
            btnOutMap.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.settOutMapFav = True Then
            OutMapShowInFavorites.Image = My.Resources.pin_green
            OutMapShowInFavorites.Text = "Remove from My Favorites"
            btnOutMap.Tag = "Exports*"
            btnOutMap.Tag = "Exports*"
            btnOutMap.Tag = "Exports*"
            btnOutMap.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.settOutMapFav = False Then
            OutMapShowInFavorites.Image = My.Resources.pin_red
            OutMapShowInFavorites.Text = "Add to My Favorites"
            btnOutMap.Tag = "Exports"
            btnOutMap.ForeColor = SystemColors.ControlText
        End If

        If My.Settings.PropertyManagerEnabled = True Then
            PropertyManagerEnabledInRibbon.Image = My.Resources.flag_green
            PropertyManagerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnPropertyManager.FlatAppearance.BorderColor = Color.Olive
            btnPropertyManager.FlatAppearance.BorderSize = 2
        Else
            PropertyManagerEnabledInRibbon.Image = My.Resources.flag_red
            PropertyManagerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnPropertyManager.FlatAppearance.BorderColor = Color.Red
            btnPropertyManager.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.PropertyManagerFav = True Then
            PropertyManagerFav.Image = My.Resources.pin_green
            PropertyManagerFav.Text = "Remove from My Favorites"
            btnPropertyManager.Tag = "Topic Properties*"
            btnPropertyManager.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.PropertyManagerFav = False Then
            PropertyManagerFav.Image = My.Resources.pin_red
            PropertyManagerFav.Text = "Add to My Favorites"
            btnPropertyManager.Tag = "Topic Properties"
            btnPropertyManager.ForeColor = SystemColors.ControlText
        End If

        'Topic Prefix
        If My.Settings.TopicPrefixEnabled = True Then
            tsTopicPrefixEnabledInRibbon.Image = My.Resources.flag_green
            tsTopicPrefixEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicPrefix.FlatAppearance.BorderColor = Color.Olive
            btnTopicPrefix.FlatAppearance.BorderSize = 2
        Else
            tsTopicPrefixEnabledInRibbon.Image = My.Resources.flag_red
            tsTopicPrefixEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicPrefix.FlatAppearance.BorderColor = Color.Red
            btnTopicPrefix.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.TopicPrefixFav = True Then
            tsTopicPrefixFav.Image = My.Resources.pin_green
            tsTopicPrefixFav.Text = "Remove from My Favorites"
            btnTopicPrefix.Tag = "Topic Actions*"
            btnTopicPrefix.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.TopicPrefixFav = False Then
            tsTopicPrefixFav.Image = My.Resources.pin_red
            tsTopicPrefixFav.Text = "Add to My Favorites"
            btnTopicPrefix.Tag = "Topic Actions"
            btnTopicPrefix.ForeColor = SystemColors.ControlText
        End If

        'Select Topic By Level
        If My.Settings.TopicSelectByLevelEnabled = True Then
            tsSelectTopicByLevelEnabledInRibbon.Image = My.Resources.flag_green
            tsSelectTopicByLevelEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSelectByLevel.FlatAppearance.BorderColor = Color.Olive
            btnSelectByLevel.FlatAppearance.BorderSize = 2
        Else
            tsSelectTopicByLevelEnabledInRibbon.Image = My.Resources.flag_red
            tsSelectTopicByLevelEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSelectByLevel.FlatAppearance.BorderColor = Color.Red
            btnSelectByLevel.FlatAppearance.BorderSize = 2
        End If

        If My.Settings.TopicSelectByLevelFav = True Then
            tsSelectTopicByLevelFav.Image = My.Resources.pin_green
            tsSelectTopicByLevelFav.Text = "Remove from My Favorites"
            btnSelectByLevel.Tag = "Topic Actions*"
            btnSelectByLevel.ForeColor = Color.RoyalBlue
        ElseIf My.Settings.TopicSelectByLevelFav = False Then
            tsSelectTopicByLevelFav.Image = My.Resources.pin_red
            tsSelectTopicByLevelFav.Text = "Add to My Favorites"
            btnSelectByLevel.Tag = "Topic Actions"
            btnSelectByLevel.ForeColor = SystemColors.ControlText
        End If


    End Sub

End Class
End Namespace
