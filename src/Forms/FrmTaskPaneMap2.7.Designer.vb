Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnMapShader As System.Windows.Forms.Button
    Friend WithEvents cmsMapShader As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem88 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapShaderEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapShaderFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem91 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMapSnap As System.Windows.Forms.Button
    Friend WithEvents cmsMapSnap As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem92 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMapSnapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMapSnapFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoSnapDisabledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem93 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapSnapEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapSnapFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem96 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMapSweep As System.Windows.Forms.Button
    Friend WithEvents cmsMapSweep As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExtraCommandsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanAttachmentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanBoundariesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanBulletsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanCalloutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanFormulasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanHyperlinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanRelationshipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanResourcesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanReviewCommentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem97 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapSweepEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapSweepFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapSweepSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMapTracker As System.Windows.Forms.Button
    Friend WithEvents cmsMapTracker As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem101 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddCurrentMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoModeOnOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem102 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
