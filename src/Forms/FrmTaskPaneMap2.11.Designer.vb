Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Friend WithEvents btntopicToDate As System.Windows.Forms.Button
    Friend WithEvents cmsTopicToDate As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem189 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToDateEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToDateFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem192 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopicLinker As System.Windows.Forms.Button
    Friend WithEvents cmsTopicLinker As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem193 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicLinkerEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicLinkedFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem196 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopicTrackerLE As System.Windows.Forms.Button
    Friend WithEvents cmsTopicTrackerLE As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem197 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateAllTTLETopicsInCurrentMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem198 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicTrackerLEEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicTrackerLEFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem201 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnVerticalTopicText As System.Windows.Forms.Button
    Friend WithEvents cmsVerticalTopicText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem202 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalTopicTextEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalTopicFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem205 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnFavorites As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMediaPlayer As System.Windows.Forms.Button
    Friend WithEvents cmsMediaPlayer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsMediaPlayerIsEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsMediaPlayerIsFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsMediaPlayerSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsExtraCommands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewMediaPlayerTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertYouTubeReaderTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOutMap As System.Windows.Forms.Button
    Friend WithEvents cmsOutMap As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutMapShowInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutMapShowInFavorites As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutMapSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnTrackStatusOTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
