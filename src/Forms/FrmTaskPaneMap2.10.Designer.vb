Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSplitTopic As System.Windows.Forms.Button
    Friend WithEvents cmsSplitTopic As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem157 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitTopicEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitTopicFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem160 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSubTopicsToMarkers As System.Windows.Forms.Button
    Friend WithEvents cmsTopicToMarkers As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem161 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicsToMarkersEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToMarkersFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem164 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSubTopicsToNotes As System.Windows.Forms.Button
    Friend WithEvents cmsSubTopicsToNotes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem165 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToNotesEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToNotesFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToNotesSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSumOfTopics As System.Windows.Forms.Button
    Friend WithEvents cmsSumOfTopics As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem169 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SumOfTopicsEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SumTopicsFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem172 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSwitchTopicCallOut As System.Windows.Forms.Button
    Friend WithEvents cmsTopicToCallOut As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem173 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToCallOutEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicToCallOutFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem176 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTaskPainter As System.Windows.Forms.Button
    Friend WithEvents cmsTaskPainter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem177 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskPainterEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskPainterFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnConfigureTaskPanes As System.Windows.Forms.Button
    Friend WithEvents cmsConfigureTaskPanes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem181 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHideTaskPanesEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHideTaskPanesFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem184 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopicCalculator As System.Windows.Forms.Button
    Friend WithEvents cmsTopicCalculator As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem185 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicCalculatorEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicCalculatorFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem188 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
