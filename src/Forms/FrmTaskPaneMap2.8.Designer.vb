Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    Friend WithEvents MapTrackerEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapTrackerFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem105 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMoveTaskStartDate As System.Windows.Forms.Button
    Friend WithEvents cmsMoveTaskStartDate As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem106 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveTaskStartDateEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveTaskStartDateFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem109 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMultiFileLinker As System.Windows.Forms.Button
    Friend WithEvents cmsMultiFileLinker As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem110 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiFileLinkerEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiFileLinkerFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem113 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPropertyClipboard As System.Windows.Forms.Button
    Friend WithEvents cmsPropertyClipboard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem114 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomPropertiesFormulasAutocalcsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutocalcFormulasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelLinkedPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmbeddedSpreadsheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearPropertyClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem115 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyClipboardEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyClipboardFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyClipboardSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPropertyRenamer As System.Windows.Forms.Button
    Friend WithEvents cmsPropertyRenamer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem119 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyRenamerEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyRenamerFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem122 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuickPdf As System.Windows.Forms.Button
    Friend WithEvents cmsQuickPdf As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem123 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickPdfEnabledInRibbon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickPdfFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem126 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuickSort As System.Windows.Forms.Button
    Friend WithEvents cmsQuickSort As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem127 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriorityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
