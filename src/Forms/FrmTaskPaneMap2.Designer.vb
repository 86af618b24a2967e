Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnShowAll = New System.Windows.Forms.ToolStripSplitButton()
        Me.FavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NavigationGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoViewGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHideGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapActionGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicActionGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnFavorites = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn4Cols = New System.Windows.Forms.ToolStripButton()
        Me.tcbtn3Cols = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn2Cols = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnHelpOptions = New System.Windows.Forms.ToolStripSplitButton()
        Me.MAPHelpMapFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MAPSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAutoViewRelationships = New System.Windows.Forms.Button()
        Me.btnAutoViewTaskpane = New System.Windows.Forms.Button()
        Me.btnCharacterMap = New System.Windows.Forms.Button()
        Me.btnCollectionAccess = New System.Windows.Forms.Button()
        Me.btnCombineSubTopics = New System.Windows.Forms.Button()
        Me.btnEditNotesFont = New System.Windows.Forms.Button()
        Me.btnEditPropertyvalue = New System.Windows.Forms.Button()
        Me.btnExcelProperties = New System.Windows.Forms.Button()
        Me.btnExtendedProperties = New System.Windows.Forms.Button()
        Me.btnFilterByProperty = New System.Windows.Forms.Button()
        Me.btnFixedTopicWidth = New System.Windows.Forms.Button()
        Me.btnGoogleSearchPlus = New System.Windows.Forms.Button()
        Me.btnHomeTopic = New System.Windows.Forms.Button()
        Me.btnHyperlinkToAttachment = New System.Windows.Forms.Button()
        Me.btnImageExport = New System.Windows.Forms.Button()
        Me.btnImageExtractor = New System.Windows.Forms.Button()
        Me.btnLeftMap = New System.Windows.Forms.Button()
        Me.btnlinkedMapRollUp = New System.Windows.Forms.Button()
        Me.btnLinktoPdfPage = New System.Windows.Forms.Button()
        Me.btnLockTopicText = New System.Windows.Forms.Button()
        Me.btnMapFavourites = New System.Windows.Forms.Button()
        Me.btnMapShader = New System.Windows.Forms.Button()
        Me.btnMapSnap = New System.Windows.Forms.Button()
        Me.btnMapSweep = New System.Windows.Forms.Button()
        Me.btnMapTracker = New System.Windows.Forms.Button()
        Me.btnMoveTaskStartDate = New System.Windows.Forms.Button()
        Me.btnMultiFileLinker = New System.Windows.Forms.Button()
        Me.btnOutMap = New System.Windows.Forms.Button()
        Me.btnPropertyClipboard = New System.Windows.Forms.Button()
        Me.btnPropertyManager = New System.Windows.Forms.Button()
        Me.btnPropertyRenamer = New System.Windows.Forms.Button()
        Me.btnQuickPdf = New System.Windows.Forms.Button()
        Me.btnQuickSort = New System.Windows.Forms.Button()
        Me.btnQuickTask = New System.Windows.Forms.Button()
        Me.btnResizeTopicImages = New System.Windows.Forms.Button()
        Me.btnSelectByLevel = New System.Windows.Forms.Button()
        Me.btnSendToLinkedMaps = New System.Windows.Forms.Button()
        Me.btnMultiDependency = New System.Windows.Forms.Button()
        Me.btnShowProperties = New System.Windows.Forms.Button()
        Me.btnSortByProperty = New System.Windows.Forms.Button()
        Me.btnSplitTopic = New System.Windows.Forms.Button()
        Me.btnSubTopicsToMarkers = New System.Windows.Forms.Button()
        Me.btnSubTopicsToNotes = New System.Windows.Forms.Button()
        Me.btnSumOfTopics = New System.Windows.Forms.Button()
        Me.btnSwitchTopicCallOut = New System.Windows.Forms.Button()
        Me.btnTaskPainter = New System.Windows.Forms.Button()
        Me.btnConfigureTaskPanes = New System.Windows.Forms.Button()
        Me.btnTopicAudioNote = New System.Windows.Forms.Button()
        Me.btnTopicCalculator = New System.Windows.Forms.Button()
        Me.btnTopicCount = New System.Windows.Forms.Button()
        Me.btntopicToDate = New System.Windows.Forms.Button()
        Me.btnTopicDuplicator = New System.Windows.Forms.Button()
        Me.btnTopicLinker = New System.Windows.Forms.Button()
        Me.btnTopicPrefix = New System.Windows.Forms.Button()
        Me.btnTopicTrackerLE = New System.Windows.Forms.Button()
        Me.btnVerticalTopicText = New System.Windows.Forms.Button()
        Me.btnMediaPlayer = New System.Windows.Forms.Button()
        Me.cmsOutMap = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutMapShowInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutMapShowInFavorites = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutMapSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicCount = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicCountEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicCountFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicCountSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsAutoViewRelationships = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoViewRelationshipsEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoViewRelationshipFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsAutoViewTaskpane = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoViewTaskpaneEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoViewTaskpaneFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCharacterMap = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CharacterMapEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.CharacterMapFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCollectionAccess = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectionAccessEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectionAccessFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsEditNotesFont = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditNotesFontEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditNotesFontFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCombineSubTopics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExtraCommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComineSubTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RollUpChildTopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombineSubTopicsEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombineSubTopicsFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsEditPropertyValue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditPropertyValueEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditPropertyValueFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsExcelProperties = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExcelCommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewExcelPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditRemoveExcelPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateExcelPropertiesMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetrieveValuesFROMExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateValuesTOExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateExcelPropertiesTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetrieveValuesFROMExcelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateValuesTOExcelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelPropertiesEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelPropertiesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsExtendedProperties = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TaskInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriorityTPyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressTPsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartDateTSDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueDateTDDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationInMinutesTDminsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationInHoursTDhrsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationInDaysTDdaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationInWeeksTDwksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationInMonthsTDmthsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortInMinutesTEminsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortInHoursTEhrsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortInDaysTEdaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortInWeeksTEwksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortInMonthsTEmthsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskTimingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaysToTaskStartDTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaysToTaskDueDTDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskDaysElapsedTDEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnTrackStatusOTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapTopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubTopicsCountSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelPropertiesEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtendedPropertiesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtendedPropertiesSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsFilterByProperty = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterByPropertyEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterByPropertyFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsFixedTopicWidth = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedWidth50PixelsToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedTopicWidthEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedTopicWidthFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedTopicWidthSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsGoogleSearchPlus = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleSearchPlusEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleSearchPlusFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsHomeTopic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetHomeTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearHomeTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeTopicEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeTopicFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem53 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsHyperlinkToAttachment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem54 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HyperlinkToAttachmentEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.HyperlinkToAttachmentFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem57 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsImageExport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem58 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExportWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExportPowerPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem59 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExportEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExportFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExportSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsImageExtractor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem63 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExtractorEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageExtractorFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem66 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLeftMap = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftMapEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftMapFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLinkedMapRollUp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem71 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkedMapRollUpEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkedMapRollUpFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem74 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLinkToPdfPage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem75 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkToPdfPageEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.linkToPdfPageFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem78 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLockTopicText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem79 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicTextLockEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicTextLockFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem82 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMapFavorites = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem83 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BiggerplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BiggerplatecomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindMapsForBusinessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindMapsForEducationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BiggerplateOnTwitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BiggerplateOnFacebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadCurrentMapToBiggerplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapsForThatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapsForThatcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindMapsForBusinessToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindMapsForEductationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindjetOnTweitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindjetOnFacebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadCurrentMapToMapsForThatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.User1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.User2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.User3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.User4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.User5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem84 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapFavoritesEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapFavoritesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapFavoriteSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMapShader = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem88 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapShaderEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapShaderFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem91 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMapSnap = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem92 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMapSnapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMapSnapFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoSnapDisabledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem93 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapSnapEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapSnapFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem96 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMapSweep = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExtraCommandsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanAttachmentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanBoundariesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanBulletsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanCalloutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanFormulasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanHyperlinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanRelationshipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanResourcesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanReviewCommentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem97 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapSweepEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapSweepFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapSweepSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMapTracker = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem101 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddCurrentMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoModeOnOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapTrackerEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapTrackerFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem105 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMoveTaskStartDate = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem106 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveTaskStartDateEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveTaskStartDateFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem109 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMultiFileLinker = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MultiFileLinkerEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MultiFileLinkerFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsPropertyClipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem114 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomPropertiesFormulasAutocalcsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutocalcFormulasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelLinkedPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmbeddedSpreadsheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearPropertyClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem115 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyClipboardEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyClipboardFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyClipboardSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsPropertyRenamer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem119 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyRenamerEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyRenamerFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem122 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsQuickPdf = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem123 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPdfEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPdfFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem126 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsQuickSort = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem127 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem128 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickSortEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickSortFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem131 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsQuickTask = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem132 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem133 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickTaskEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickTaskFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickTaskSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsResizeTopicImages = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem137 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResizeTopicImagesEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResizeTopicImagesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResizeTopicImagesSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSendToLinkedMaps = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem141 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToLinkedMapsEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToLinkedMapsFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem144 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSetMultiDependency = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem145 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetMultiDependencyEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetMultiDependencyFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem148 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsShowProperties = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem149 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHidePropertiesEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHidePropertiesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem152 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSortProperty = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem153 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortByPropertyEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortByPropertyFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem156 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSplitTopic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem157 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitTopicEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitTopicFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem160 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicToMarkers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem161 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicsToMarkersEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToMarkersFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem164 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSubTopicsToNotes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem165 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToNotesEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToNotesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToNotesSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSumOfTopics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem169 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SumOfTopicsEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.SumTopicsFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem172 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicToCallOut = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem173 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToCallOutEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToCallOutFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem176 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTaskPainter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem177 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskPainterEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskPainterFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsConfigureTaskPanes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHideTaskPanesEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHideTaskPanesFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem184 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicCalculator = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem185 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicCalculatorEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicCalculatorFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem188 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicToDate = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem189 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToDateEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicToDateFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem192 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicLinker = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem193 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicLinkerEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicLinkedFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem196 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicTrackerLE = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem197 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateAllTTLETopicsInCurrentMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem198 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicTrackerLEEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicTrackerLEFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem201 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsVerticalTopicText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem202 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalTopicTextEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalTopicFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem205 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMediaPlayer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsExtraCommands = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewMediaPlayerTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertYouTubeReaderTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsMediaPlayerIsEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsMediaPlayerIsFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsMediaPlayerSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicDuplicator = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicDuplicatorEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicDuplicatorFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsPropertyManager = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyManagerEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyManagerFav = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTopicPrefix = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTopicPrefixEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTopicPrefixFav = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSelectTopicByLevel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSelectTopicByLevelEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSelectTopicByLevelFav = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsTopicAudioNote = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicAudioNoteEnabledInRibbon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicAudioNoteFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.cmsOutMap.SuspendLayout()
        Me.cmsTopicCount.SuspendLayout()
        Me.cmsAutoViewRelationships.SuspendLayout()
        Me.cmsAutoViewTaskpane.SuspendLayout()
        Me.cmsCharacterMap.SuspendLayout()
        Me.cmsCollectionAccess.SuspendLayout()
        Me.cmsEditNotesFont.SuspendLayout()
        Me.cmsCombineSubTopics.SuspendLayout()
        Me.cmsEditPropertyValue.SuspendLayout()
        Me.cmsExcelProperties.SuspendLayout()
        Me.cmsExtendedProperties.SuspendLayout()
        Me.cmsFilterByProperty.SuspendLayout()
        Me.cmsFixedTopicWidth.SuspendLayout()
        Me.cmsGoogleSearchPlus.SuspendLayout()
        Me.cmsHomeTopic.SuspendLayout()
        Me.cmsHyperlinkToAttachment.SuspendLayout()
        Me.cmsImageExport.SuspendLayout()
        Me.cmsImageExtractor.SuspendLayout()
        Me.cmsLeftMap.SuspendLayout()
        Me.cmsLinkedMapRollUp.SuspendLayout()
        Me.cmsLinkToPdfPage.SuspendLayout()
        Me.cmsLockTopicText.SuspendLayout()
        Me.cmsMapFavorites.SuspendLayout()
        Me.cmsMapShader.SuspendLayout()
        Me.cmsMapSnap.SuspendLayout()
        Me.cmsMapSweep.SuspendLayout()
        Me.cmsMapTracker.SuspendLayout()
        Me.cmsMoveTaskStartDate.SuspendLayout()
        Me.cmsMultiFileLinker.SuspendLayout()
        Me.cmsPropertyClipboard.SuspendLayout()
        Me.cmsPropertyRenamer.SuspendLayout()
        Me.cmsQuickPdf.SuspendLayout()
        Me.cmsQuickSort.SuspendLayout()
        Me.cmsQuickTask.SuspendLayout()
        Me.cmsResizeTopicImages.SuspendLayout()
        Me.cmsSendToLinkedMaps.SuspendLayout()
        Me.cmsSetMultiDependency.SuspendLayout()
        Me.cmsShowProperties.SuspendLayout()
        Me.cmsSortProperty.SuspendLayout()
        Me.cmsSplitTopic.SuspendLayout()
        Me.cmsTopicToMarkers.SuspendLayout()
        Me.cmsSubTopicsToNotes.SuspendLayout()
        Me.cmsSumOfTopics.SuspendLayout()
        Me.cmsTopicToCallOut.SuspendLayout()
        Me.cmsTaskPainter.SuspendLayout()
        Me.cmsConfigureTaskPanes.SuspendLayout()
        Me.cmsTopicCalculator.SuspendLayout()
        Me.cmsTopicToDate.SuspendLayout()
        Me.cmsTopicLinker.SuspendLayout()
        Me.cmsTopicTrackerLE.SuspendLayout()
        Me.cmsVerticalTopicText.SuspendLayout()
        Me.cmsMediaPlayer.SuspendLayout()
        Me.cmsTopicDuplicator.SuspendLayout()
        Me.cmsPropertyManager.SuspendLayout()
        Me.cmsTopicPrefix.SuspendLayout()
        Me.cmsSelectTopicByLevel.SuspendLayout()
        Me.cmsTopicAudioNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1526, 1114)
        Me.SplitContainer1.SplitterDistance = 40
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnShowAll, Me.ToolStripSeparator6, Me.tsbtnFavorites, Me.ToolStripSeparator1, Me.tsbtn4Cols, Me.tcbtn3Cols, Me.tsbtn2Cols, Me.ToolStripSeparator2, Me.tsbtnHelpOptions, Me.ToolStripSeparator5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(1526, 40)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbtnShowAll
        '
        Me.tsbtnShowAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnShowAll.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FavoritesToolStripMenuItem, Me.NavigationGroupToolStripMenuItem, Me.ExportGroupToolStripMenuItem, Me.AutoViewGroupToolStripMenuItem, Me.ShowHideGroupToolStripMenuItem, Me.MapActionGroupToolStripMenuItem, Me.TopicActionGroupToolStripMenuItem, Me.PropertiesToolStripMenuItem, Me.LinkingToolStripMenuItem, Me.MathToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.tsbtnShowAll.Image = My.Resources.Resources.select_all
        Me.tsbtnShowAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnShowAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnShowAll.Name = "tsbtnShowAll"
        Me.tsbtnShowAll.Size = New System.Drawing.Size(41, 35)
        Me.tsbtnShowAll.Text = "Display ALL commands"
        Me.tsbtnShowAll.ToolTipText = "Display ALL commands by clicking the icon" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Display individual command groups usi" & _
            "ng the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dropdown."
        '
        'FavoritesToolStripMenuItem
        '
        Me.FavoritesToolStripMenuItem.Image = My.Resources.Resources.favorite
        Me.FavoritesToolStripMenuItem.Name = "FavoritesToolStripMenuItem"
        Me.FavoritesToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.FavoritesToolStripMenuItem.Text = "My Favorites"
        '
        'NavigationGroupToolStripMenuItem
        '
        Me.NavigationGroupToolStripMenuItem.Image = My.Resources.Resources.TP_Navigation_20
        Me.NavigationGroupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NavigationGroupToolStripMenuItem.Name = "NavigationGroupToolStripMenuItem"
        Me.NavigationGroupToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.NavigationGroupToolStripMenuItem.Text = "Navigation"
        '
        'ExportGroupToolStripMenuItem
        '
        Me.ExportGroupToolStripMenuItem.Image = My.Resources.Resources.Exports
        Me.ExportGroupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExportGroupToolStripMenuItem.Name = "ExportGroupToolStripMenuItem"
        Me.ExportGroupToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.ExportGroupToolStripMenuItem.Text = "Exports"
        '
        'AutoViewGroupToolStripMenuItem
        '
        Me.AutoViewGroupToolStripMenuItem.Image = My.Resources.Resources.Auto_View_20_New
        Me.AutoViewGroupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AutoViewGroupToolStripMenuItem.Name = "AutoViewGroupToolStripMenuItem"
        Me.AutoViewGroupToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.AutoViewGroupToolStripMenuItem.Text = "Auto View"
        '
        'ShowHideGroupToolStripMenuItem
        '
        Me.ShowHideGroupToolStripMenuItem.Image = My.Resources.Resources.Show_Hide_20_New
        Me.ShowHideGroupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowHideGroupToolStripMenuItem.Name = "ShowHideGroupToolStripMenuItem"
        Me.ShowHideGroupToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.ShowHideGroupToolStripMenuItem.Text = "Show/Hide"
        '
        'MapActionGroupToolStripMenuItem
        '
        Me.MapActionGroupToolStripMenuItem.Image = My.Resources.Resources.Map_Actions_20_New
        Me.MapActionGroupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MapActionGroupToolStripMenuItem.Name = "MapActionGroupToolStripMenuItem"
        Me.MapActionGroupToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.MapActionGroupToolStripMenuItem.Text = "Map Action"
        '
        'TopicActionGroupToolStripMenuItem
        '
        Me.TopicActionGroupToolStripMenuItem.Image = My.Resources.Resources.Topic_Actions_20_New
        Me.TopicActionGroupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TopicActionGroupToolStripMenuItem.Name = "TopicActionGroupToolStripMenuItem"
        Me.TopicActionGroupToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.TopicActionGroupToolStripMenuItem.Text = "Topic Action"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Image = My.Resources.Resources.Properties_20_New
        Me.PropertiesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'LinkingToolStripMenuItem
        '
        Me.LinkingToolStripMenuItem.Image = My.Resources.Resources.Linking_20_New
        Me.LinkingToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LinkingToolStripMenuItem.Name = "LinkingToolStripMenuItem"
        Me.LinkingToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.LinkingToolStripMenuItem.Text = "Linking"
        '
        'MathToolStripMenuItem
        '
        Me.MathToolStripMenuItem.Image = My.Resources.Resources.Math_20_New
        Me.MathToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MathToolStripMenuItem.Name = "MathToolStripMenuItem"
        Me.MathToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.MathToolStripMenuItem.Text = "Math"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.Image = My.Resources.Resources.Tool_20_New
        Me.ToolsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(214, 34)
        Me.ToolsToolStripMenuItem.Text = "MAP Tools"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 40)
        '
        'tsbtnFavorites
        '
        Me.tsbtnFavorites.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnFavorites.Image = My.Resources.Resources.favorite
        Me.tsbtnFavorites.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFavorites.Name = "tsbtnFavorites"
        Me.tsbtnFavorites.Size = New System.Drawing.Size(34, 35)
        Me.tsbtnFavorites.Text = "ToolStripButton1"
        Me.tsbtnFavorites.ToolTipText = "Show your Favorite MAP commands"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'tsbtn4Cols
        '
        Me.tsbtn4Cols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn4Cols.Image = My.Resources.Resources.Four_Cols_20
        Me.tsbtn4Cols.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn4Cols.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn4Cols.Name = "tsbtn4Cols"
        Me.tsbtn4Cols.Size = New System.Drawing.Size(34, 35)
        Me.tsbtn4Cols.Text = "tsbtn4"
        Me.tsbtn4Cols.ToolTipText = "Display commands in 4 columns"
        '
        'tcbtn3Cols
        '
        Me.tcbtn3Cols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tcbtn3Cols.Image = My.Resources.Resources.Three_Cols_20
        Me.tcbtn3Cols.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tcbtn3Cols.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tcbtn3Cols.Name = "tcbtn3Cols"
        Me.tcbtn3Cols.Size = New System.Drawing.Size(34, 35)
        Me.tcbtn3Cols.Text = "ToolStripButton2"
        Me.tcbtn3Cols.ToolTipText = "Display commands in 3 columns"
        '
        'tsbtn2Cols
        '
        Me.tsbtn2Cols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn2Cols.Image = My.Resources.Resources.Two_Cols_20
        Me.tsbtn2Cols.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn2Cols.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn2Cols.Name = "tsbtn2Cols"
        Me.tsbtn2Cols.Size = New System.Drawing.Size(34, 35)
        Me.tsbtn2Cols.Text = "ToolStripButton3"
        Me.tsbtn2Cols.ToolTipText = "Display commands in 2 columns"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'tsbtnHelpOptions
        '
        Me.tsbtnHelpOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnHelpOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MAPHelpMapFormatToolStripMenuItem, Me.MAPSettingsToolStripMenuItem})
        Me.tsbtnHelpOptions.Image = My.Resources.Resources.favicon_16x16
        Me.tsbtnHelpOptions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnHelpOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnHelpOptions.Name = "tsbtnHelpOptions"
        Me.tsbtnHelpOptions.Size = New System.Drawing.Size(37, 35)
        Me.tsbtnHelpOptions.Text = "MAP Help"
        Me.tsbtnHelpOptions.ToolTipText = "MAP for MindManager Help & Options"
        '
        'MAPHelpMapFormatToolStripMenuItem
        '
        Me.MAPHelpMapFormatToolStripMenuItem.Image = My.Resources.Resources.help2
        Me.MAPHelpMapFormatToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MAPHelpMapFormatToolStripMenuItem.Name = "MAPHelpMapFormatToolStripMenuItem"
        Me.MAPHelpMapFormatToolStripMenuItem.Size = New System.Drawing.Size(307, 34)
        Me.MAPHelpMapFormatToolStripMenuItem.Text = "MAP Help (Map Format)"
        '
        'MAPSettingsToolStripMenuItem
        '
        Me.MAPSettingsToolStripMenuItem.Image = My.Resources.Resources.BW_Settings_16
        Me.MAPSettingsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MAPSettingsToolStripMenuItem.Name = "MAPSettingsToolStripMenuItem"
        Me.MAPSettingsToolStripMenuItem.Size = New System.Drawing.Size(307, 34)
        Me.MAPSettingsToolStripMenuItem.Text = "MAP Settings"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 40)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAutoViewRelationships)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAutoViewTaskpane)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCharacterMap)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCollectionAccess)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCombineSubTopics)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnEditNotesFont)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnEditPropertyvalue)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnExcelProperties)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnExtendedProperties)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnFilterByProperty)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnFixedTopicWidth)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnGoogleSearchPlus)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnHomeTopic)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnHyperlinkToAttachment)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnImageExport)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnImageExtractor)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLeftMap)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnlinkedMapRollUp)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLinktoPdfPage)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLockTopicText)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMapFavourites)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMapShader)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMapSnap)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMapSweep)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMapTracker)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMoveTaskStartDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMultiFileLinker)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOutMap)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPropertyClipboard)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPropertyManager)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPropertyRenamer)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnQuickPdf)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnQuickSort)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnQuickTask)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnResizeTopicImages)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSelectByLevel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSendToLinkedMaps)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMultiDependency)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnShowProperties)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
End Namespace
