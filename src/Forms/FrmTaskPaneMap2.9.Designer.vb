Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Friend WithEvents StartDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DueDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem128 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickSortEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickSortFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem131 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuickTask As System.Windows.Forms.Button
    Friend WithEvents cmsQuickTask As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem132 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplyQuickTaskToSelectedTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem133 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickTaskEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickTaskFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickTaskSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnResizeTopicImages As System.Windows.Forms.Button
    Friend WithEvents cmsResizeTopicImages As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem137 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResizeTopicImagesEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResizeTopicImagesFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResizeTopicImagesSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSendToLinkedMaps As System.Windows.Forms.Button
    Friend WithEvents cmsSendToLinkedMaps As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem141 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToLinkedMapsEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToLinkedMapsFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem144 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMultiDependency As System.Windows.Forms.Button
    Friend WithEvents cmsSetMultiDependency As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem145 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetMultiDependencyEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetMultiDependencyFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem148 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShowProperties As System.Windows.Forms.Button
    Friend WithEvents cmsShowProperties As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem149 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHidePropertiesEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHidePropertiesFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem152 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSortByProperty As System.Windows.Forms.Button
    Friend WithEvents cmsSortProperty As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem153 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByPropertyEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByPropertyFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem156 As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
