Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Friend WithEvents DurationInMinutesTDminsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationInHoursTDhrsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationInDaysTDdaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationInWeeksTDwksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DurationInMonthsTDmthsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortInMinutesTEminsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortInHoursTEhrsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortInDaysTEdaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortInWeeksTEwksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffortInMonthsTEmthsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopicDuplicator As System.Windows.Forms.Button
    Friend WithEvents cmsTopicDuplicator As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicDuplicatorEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicDuplicatorFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPropertyManager As System.Windows.Forms.Button
    Friend WithEvents cmsPropertyManager As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyManagerEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyManagerFav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopicPrefix As System.Windows.Forms.Button
    Friend WithEvents cmsTopicPrefix As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsTopicPrefixEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsTopicPrefixFav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSelectByLevel As System.Windows.Forms.Button
    Friend WithEvents cmsSelectTopicByLevel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSelectTopicByLevelEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSelectTopicByLevelFav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopicAudioNote As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmsTopicAudioNote As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicAudioNoteEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicAudioNoteFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
