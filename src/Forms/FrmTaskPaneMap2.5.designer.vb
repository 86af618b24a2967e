Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.TextToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.TextToolStripMenuItem.Text = "Topic Text"
        '
        'PriorityToolStripMenuItem
        '
        Me.PriorityToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.PriorityToolStripMenuItem.Name = "PriorityToolStripMenuItem"
        Me.PriorityToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.PriorityToolStripMenuItem.Text = "Priority"
        '
        'ProgressToolStripMenuItem
        '
        Me.ProgressToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.ProgressToolStripMenuItem.Name = "ProgressToolStripMenuItem"
        Me.ProgressToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.ProgressToolStripMenuItem.Text = "Progress"
        '
        'StartDateToolStripMenuItem
        '
        Me.StartDateToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.StartDateToolStripMenuItem.Name = "StartDateToolStripMenuItem"
        Me.StartDateToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.StartDateToolStripMenuItem.Text = "Start Date"
        '
        'DueDateToolStripMenuItem
        '
        Me.DueDateToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.DueDateToolStripMenuItem.Name = "DueDateToolStripMenuItem"
        Me.DueDateToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.DueDateToolStripMenuItem.Text = "Due Date"
        '
        'DurationToolStripMenuItem
        '
        Me.DurationToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.DurationToolStripMenuItem.Name = "DurationToolStripMenuItem"
        Me.DurationToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.DurationToolStripMenuItem.Text = "Duration"
        '
        'EffortToolStripMenuItem
        '
        Me.EffortToolStripMenuItem.Image = My.Resources.Resources.Quick_Sort_16
        Me.EffortToolStripMenuItem.Name = "EffortToolStripMenuItem"
        Me.EffortToolStripMenuItem.Size = New System.Drawing.Size(255, 32)
        Me.EffortToolStripMenuItem.Text = "Effort"
        '
        'ToolStripMenuItem128
        '
        Me.ToolStripMenuItem128.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem128.Enabled = False
        Me.ToolStripMenuItem128.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem128.Name = "ToolStripMenuItem128"
        Me.ToolStripMenuItem128.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem128.Text = "Options"
        '
        'QuickSortEnabledInRibbon
        '
        Me.QuickSortEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.QuickSortEnabledInRibbon.Name = "QuickSortEnabledInRibbon"
        Me.QuickSortEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.QuickSortEnabledInRibbon.Text = "Show in Ribbon"
        Me.QuickSortEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'QuickSortFavorite
        '
        Me.QuickSortFavorite.Image = My.Resources.Resources.flag_green
        Me.QuickSortFavorite.Name = "QuickSortFavorite"
        Me.QuickSortFavorite.Size = New System.Drawing.Size(255, 32)
        Me.QuickSortFavorite.Text = "Show in Quick Menu"
        Me.QuickSortFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem131
        '
        Me.ToolStripMenuItem131.Enabled = False
        Me.ToolStripMenuItem131.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem131.Name = "ToolStripMenuItem131"
        Me.ToolStripMenuItem131.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem131.Text = "Settings"
        Me.ToolStripMenuItem131.ToolTipText = "There are no settings for this command"
        '
        'cmsQuickTask
        '
        Me.cmsQuickTask.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsQuickTask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem132, Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem, Me.ToolStripMenuItem133, Me.QuickTaskEnabledInRibbon, Me.QuickTaskFavorite, Me.QuickTaskSettings})
        Me.cmsQuickTask.Name = "ContextMenuStrip1"
        Me.cmsQuickTask.Size = New System.Drawing.Size(365, 196)
        '
        'ToolStripMenuItem132
        '
        Me.ToolStripMenuItem132.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem132.Enabled = False
        Me.ToolStripMenuItem132.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem132.Name = "ToolStripMenuItem132"
        Me.ToolStripMenuItem132.Size = New System.Drawing.Size(364, 32)
        Me.ToolStripMenuItem132.Text = "Extra Commands"
        '
        'ApplyQuickTaskToSelectedTopicToolStripMenuItem
        '
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Image = My.Resources.Resources.BW_Quick_Task_16
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Name = "ApplyQuickTaskToSelectedTopicToolStripMenuItem"
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Size = New System.Drawing.Size(364, 32)
        Me.ApplyQuickTaskToSelectedTopicToolStripMenuItem.Text = "Apply Quick Task to selected Topic"
        '
        'ToolStripMenuItem133
        '
        Me.ToolStripMenuItem133.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem133.Enabled = False
        Me.ToolStripMenuItem133.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem133.Name = "ToolStripMenuItem133"
        Me.ToolStripMenuItem133.Size = New System.Drawing.Size(364, 32)
        Me.ToolStripMenuItem133.Text = "Options"
        '
        'QuickTaskEnabledInRibbon
        '
        Me.QuickTaskEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.QuickTaskEnabledInRibbon.Name = "QuickTaskEnabledInRibbon"
        Me.QuickTaskEnabledInRibbon.Size = New System.Drawing.Size(364, 32)
        Me.QuickTaskEnabledInRibbon.Text = "Show in Ribbon"
        Me.QuickTaskEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'QuickTaskFavorite
        '
        Me.QuickTaskFavorite.Image = My.Resources.Resources.flag_green
        Me.QuickTaskFavorite.Name = "QuickTaskFavorite"
        Me.QuickTaskFavorite.Size = New System.Drawing.Size(364, 32)
        Me.QuickTaskFavorite.Text = "Show in Quick Menu"
        Me.QuickTaskFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'QuickTaskSettings
        '
        Me.QuickTaskSettings.Image = My.Resources.Resources.gear
        Me.QuickTaskSettings.Name = "QuickTaskSettings"
        Me.QuickTaskSettings.Size = New System.Drawing.Size(364, 32)
        Me.QuickTaskSettings.Text = "Settings"
        Me.QuickTaskSettings.ToolTipText = "Change settings for this command"
        '
        'cmsResizeTopicImages
        '
        Me.cmsResizeTopicImages.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsResizeTopicImages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem137, Me.ResizeTopicImagesEnabledInRibbon, Me.ResizeTopicImagesFavorite, Me.ResizeTopicImagesSettings})
        Me.cmsResizeTopicImages.Name = "ContextMenuStrip1"
        Me.cmsResizeTopicImages.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem137
        '
        Me.ToolStripMenuItem137.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem137.Enabled = False
        Me.ToolStripMenuItem137.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem137.Name = "ToolStripMenuItem137"
        Me.ToolStripMenuItem137.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem137.Text = "Options"
        '
        'ResizeTopicImagesEnabledInRibbon
        '
        Me.ResizeTopicImagesEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.ResizeTopicImagesEnabledInRibbon.Name = "ResizeTopicImagesEnabledInRibbon"
        Me.ResizeTopicImagesEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.ResizeTopicImagesEnabledInRibbon.Text = "Show in Ribbon"
        Me.ResizeTopicImagesEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'ResizeTopicImagesFavorite
        '
        Me.ResizeTopicImagesFavorite.Image = My.Resources.Resources.flag_green
        Me.ResizeTopicImagesFavorite.Name = "ResizeTopicImagesFavorite"
        Me.ResizeTopicImagesFavorite.Size = New System.Drawing.Size(255, 32)
        Me.ResizeTopicImagesFavorite.Text = "Show in Quick Menu"
        Me.ResizeTopicImagesFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ResizeTopicImagesSettings
        '
        Me.ResizeTopicImagesSettings.Image = My.Resources.Resources.gear
        Me.ResizeTopicImagesSettings.Name = "ResizeTopicImagesSettings"
        Me.ResizeTopicImagesSettings.Size = New System.Drawing.Size(255, 32)
        Me.ResizeTopicImagesSettings.Text = "Settings"
        Me.ResizeTopicImagesSettings.ToolTipText = "Change settings for this command"
        '
        'cmsSendToLinkedMaps
        '
        Me.cmsSendToLinkedMaps.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSendToLinkedMaps.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem141, Me.SendToLinkedMapsEnabledInRibbon, Me.SendToLinkedMapsFavorite, Me.ToolStripMenuItem144})
        Me.cmsSendToLinkedMaps.Name = "ContextMenuStrip1"
        Me.cmsSendToLinkedMaps.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem141
        '
        Me.ToolStripMenuItem141.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem141.Enabled = False
        Me.ToolStripMenuItem141.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem141.Name = "ToolStripMenuItem141"
        Me.ToolStripMenuItem141.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem141.Text = "Options"
        '
        'SendToLinkedMapsEnabledInRibbon
        '
        Me.SendToLinkedMapsEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.SendToLinkedMapsEnabledInRibbon.Name = "SendToLinkedMapsEnabledInRibbon"
        Me.SendToLinkedMapsEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.SendToLinkedMapsEnabledInRibbon.Text = "Show in Ribbon"
        Me.SendToLinkedMapsEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'SendToLinkedMapsFavorite
        '
        Me.SendToLinkedMapsFavorite.Image = My.Resources.Resources.flag_green
        Me.SendToLinkedMapsFavorite.Name = "SendToLinkedMapsFavorite"
        Me.SendToLinkedMapsFavorite.Size = New System.Drawing.Size(255, 32)
        Me.SendToLinkedMapsFavorite.Text = "Show in Quick Menu"
        Me.SendToLinkedMapsFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem144
        '
        Me.ToolStripMenuItem144.Enabled = False
        Me.ToolStripMenuItem144.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem144.Name = "ToolStripMenuItem144"
        Me.ToolStripMenuItem144.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem144.Text = "Settings"
        Me.ToolStripMenuItem144.ToolTipText = "There are no settings for this command"
        '
        'cmsSetMultiDependency
        '
        Me.cmsSetMultiDependency.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSetMultiDependency.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem145, Me.SetMultiDependencyEnabledInRibbon, Me.SetMultiDependencyFavorite, Me.ToolStripMenuItem148})
        Me.cmsSetMultiDependency.Name = "ContextMenuStrip1"
        Me.cmsSetMultiDependency.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem145
        '
        Me.ToolStripMenuItem145.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem145.Enabled = False
        Me.ToolStripMenuItem145.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem145.Name = "ToolStripMenuItem145"
        Me.ToolStripMenuItem145.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem145.Text = "Options"
        '
        'SetMultiDependencyEnabledInRibbon
        '
        Me.SetMultiDependencyEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.SetMultiDependencyEnabledInRibbon.Name = "SetMultiDependencyEnabledInRibbon"
        Me.SetMultiDependencyEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.SetMultiDependencyEnabledInRibbon.Text = "Show in Ribbon"
        Me.SetMultiDependencyEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'SetMultiDependencyFavorite
        '
        Me.SetMultiDependencyFavorite.Image = My.Resources.Resources.flag_green
        Me.SetMultiDependencyFavorite.Name = "SetMultiDependencyFavorite"
        Me.SetMultiDependencyFavorite.Size = New System.Drawing.Size(255, 32)
        Me.SetMultiDependencyFavorite.Text = "Show in Quick Menu"
        Me.SetMultiDependencyFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem148
        '
        Me.ToolStripMenuItem148.Enabled = False
        Me.ToolStripMenuItem148.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem148.Name = "ToolStripMenuItem148"
        Me.ToolStripMenuItem148.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem148.Text = "Settings"
        Me.ToolStripMenuItem148.ToolTipText = "There are no settings for this command"
        '
        'cmsShowProperties
        '
        Me.cmsShowProperties.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsShowProperties.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem149, Me.ShowHidePropertiesEnabledInRibbon, Me.ShowHidePropertiesFavorite, Me.ToolStripMenuItem152})
        Me.cmsShowProperties.Name = "ContextMenuStrip1"
        Me.cmsShowProperties.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem149
        '
        Me.ToolStripMenuItem149.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem149.Enabled = False
        Me.ToolStripMenuItem149.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem149.Name = "ToolStripMenuItem149"
        Me.ToolStripMenuItem149.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem149.Text = "Options"
        '
        'ShowHidePropertiesEnabledInRibbon
        '
        Me.ShowHidePropertiesEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.ShowHidePropertiesEnabledInRibbon.Name = "ShowHidePropertiesEnabledInRibbon"
        Me.ShowHidePropertiesEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.ShowHidePropertiesEnabledInRibbon.Text = "Show in Ribbon"
        Me.ShowHidePropertiesEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'ShowHidePropertiesFavorite
        '
        Me.ShowHidePropertiesFavorite.Image = My.Resources.Resources.flag_green
        Me.ShowHidePropertiesFavorite.Name = "ShowHidePropertiesFavorite"
        Me.ShowHidePropertiesFavorite.Size = New System.Drawing.Size(255, 32)
        Me.ShowHidePropertiesFavorite.Text = "Show in Quick Menu"
        Me.ShowHidePropertiesFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem152
        '
        Me.ToolStripMenuItem152.Enabled = False
        Me.ToolStripMenuItem152.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem152.Name = "ToolStripMenuItem152"
        Me.ToolStripMenuItem152.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem152.Text = "Settings"
        Me.ToolStripMenuItem152.ToolTipText = "Change settings for this command"
        '
        'cmsSortProperty
        '
        Me.cmsSortProperty.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSortProperty.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem153, Me.SortByPropertyEnabledInRibbon, Me.SortByPropertyFavorite, Me.ToolStripMenuItem156})
        Me.cmsSortProperty.Name = "ContextMenuStrip1"
        Me.cmsSortProperty.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem153
        '
        Me.ToolStripMenuItem153.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem153.Enabled = False
        Me.ToolStripMenuItem153.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem153.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ToolStripMenuItem153.Name = "ToolStripMenuItem153"
        Me.ToolStripMenuItem153.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem153.Text = "Options"
        '
        'SortByPropertyEnabledInRibbon
        '
        Me.SortByPropertyEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.SortByPropertyEnabledInRibbon.Name = "SortByPropertyEnabledInRibbon"
        Me.SortByPropertyEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.SortByPropertyEnabledInRibbon.Text = "Show in Ribbon"
        '
        'SortByPropertyFavorite
        '
        Me.SortByPropertyFavorite.Image = My.Resources.Resources.flag_green
        Me.SortByPropertyFavorite.Name = "SortByPropertyFavorite"
        Me.SortByPropertyFavorite.Size = New System.Drawing.Size(255, 32)
        Me.SortByPropertyFavorite.Text = "Show in Quick Menu"
        '
        'ToolStripMenuItem156
        '
        Me.ToolStripMenuItem156.Enabled = False
        Me.ToolStripMenuItem156.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem156.Name = "ToolStripMenuItem156"
        Me.ToolStripMenuItem156.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem156.Text = "Settings"
        Me.ToolStripMenuItem156.ToolTipText = "There are no setting for this command"
        '
        'cmsSplitTopic
        '
        Me.cmsSplitTopic.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSplitTopic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem157, Me.SplitTopicEnabledInRibbon, Me.SplitTopicFavorite, Me.ToolStripMenuItem160})
        Me.cmsSplitTopic.Name = "ContextMenuStrip1"
        Me.cmsSplitTopic.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem157
        '
        Me.ToolStripMenuItem157.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem157.Enabled = False
        Me.ToolStripMenuItem157.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem157.Name = "ToolStripMenuItem157"
        Me.ToolStripMenuItem157.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem157.Text = "Options"
        '
        'SplitTopicEnabledInRibbon
        '
        Me.SplitTopicEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.SplitTopicEnabledInRibbon.Name = "SplitTopicEnabledInRibbon"
        Me.SplitTopicEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.SplitTopicEnabledInRibbon.Text = "Show in Ribbon"
        Me.SplitTopicEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'SplitTopicFavorite
        '
        Me.SplitTopicFavorite.Image = My.Resources.Resources.flag_green
        Me.SplitTopicFavorite.Name = "SplitTopicFavorite"
        Me.SplitTopicFavorite.Size = New System.Drawing.Size(255, 32)
        Me.SplitTopicFavorite.Text = "Show in Quick Menu"
        Me.SplitTopicFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem160
        '
        Me.ToolStripMenuItem160.Enabled = False
        Me.ToolStripMenuItem160.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem160.Name = "ToolStripMenuItem160"
        Me.ToolStripMenuItem160.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem160.Text = "Settings"
        Me.ToolStripMenuItem160.ToolTipText = "There are no settings for this command"
        '
        'cmsTopicToMarkers
        '
        Me.cmsTopicToMarkers.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicToMarkers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem161, Me.TopicsToMarkersEnabledInRibbon, Me.TopicToMarkersFavorite, Me.ToolStripMenuItem164})
        Me.cmsTopicToMarkers.Name = "ContextMenuStrip1"
        Me.cmsTopicToMarkers.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem161
        '
        Me.ToolStripMenuItem161.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem161.Enabled = False
        Me.ToolStripMenuItem161.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem161.Name = "ToolStripMenuItem161"
        Me.ToolStripMenuItem161.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem161.Text = "Options"
        '
        'TopicsToMarkersEnabledInRibbon
        '
        Me.TopicsToMarkersEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicsToMarkersEnabledInRibbon.Name = "TopicsToMarkersEnabledInRibbon"
        Me.TopicsToMarkersEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicsToMarkersEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicsToMarkersEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicToMarkersFavorite
        '
        Me.TopicToMarkersFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicToMarkersFavorite.Name = "TopicToMarkersFavorite"
        Me.TopicToMarkersFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicToMarkersFavorite.Text = "Show in Quick Menu"
        Me.TopicToMarkersFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem164
        '
        Me.ToolStripMenuItem164.Enabled = False
        Me.ToolStripMenuItem164.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem164.Name = "ToolStripMenuItem164"
        Me.ToolStripMenuItem164.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem164.Text = "Settings"
        Me.ToolStripMenuItem164.ToolTipText = "There are no settings for this command"
        '
        'cmsSubTopicsToNotes
        '
        Me.cmsSubTopicsToNotes.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSubTopicsToNotes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem165, Me.TopicToNotesEnabledInRibbon, Me.TopicToNotesFavorite, Me.TopicToNotesSettings})
        Me.cmsSubTopicsToNotes.Name = "ContextMenuStrip1"
        Me.cmsSubTopicsToNotes.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem165
        '
        Me.ToolStripMenuItem165.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem165.Enabled = False
        Me.ToolStripMenuItem165.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem165.Name = "ToolStripMenuItem165"
        Me.ToolStripMenuItem165.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem165.Text = "Options"
        '
        'TopicToNotesEnabledInRibbon
        '
        Me.TopicToNotesEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicToNotesEnabledInRibbon.Name = "TopicToNotesEnabledInRibbon"
        Me.TopicToNotesEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicToNotesEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicToNotesEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicToNotesFavorite
        '
        Me.TopicToNotesFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicToNotesFavorite.Name = "TopicToNotesFavorite"
        Me.TopicToNotesFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicToNotesFavorite.Text = "Show in Quick Menu"
        Me.TopicToNotesFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'TopicToNotesSettings
        '
        Me.TopicToNotesSettings.Image = My.Resources.Resources.gear
        Me.TopicToNotesSettings.Name = "TopicToNotesSettings"
        Me.TopicToNotesSettings.Size = New System.Drawing.Size(255, 32)
        Me.TopicToNotesSettings.Text = "Settings"
        Me.TopicToNotesSettings.ToolTipText = "Change settings for this command"
        '
        'cmsSumOfTopics
        '
        Me.cmsSumOfTopics.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSumOfTopics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem169, Me.SumOfTopicsEnabledInRibbon, Me.SumTopicsFavorite, Me.ToolStripMenuItem172})
        Me.cmsSumOfTopics.Name = "ContextMenuStrip1"
        Me.cmsSumOfTopics.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem169
        '
        Me.ToolStripMenuItem169.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem169.Enabled = False
        Me.ToolStripMenuItem169.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem169.Name = "ToolStripMenuItem169"
        Me.ToolStripMenuItem169.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem169.Text = "Options"
        '
        'SumOfTopicsEnabledInRibbon
        '
        Me.SumOfTopicsEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.SumOfTopicsEnabledInRibbon.Name = "SumOfTopicsEnabledInRibbon"
        Me.SumOfTopicsEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.SumOfTopicsEnabledInRibbon.Text = "Show in Ribbon"
        Me.SumOfTopicsEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'SumTopicsFavorite
        '
        Me.SumTopicsFavorite.Image = My.Resources.Resources.flag_green
        Me.SumTopicsFavorite.Name = "SumTopicsFavorite"
        Me.SumTopicsFavorite.Size = New System.Drawing.Size(255, 32)
        Me.SumTopicsFavorite.Text = "Show in Quick Menu"
        Me.SumTopicsFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem172
        '
        Me.ToolStripMenuItem172.Enabled = False
        Me.ToolStripMenuItem172.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem172.Name = "ToolStripMenuItem172"
        Me.ToolStripMenuItem172.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem172.Text = "Settings"
        Me.ToolStripMenuItem172.ToolTipText = "There are no settings for this command"
        '
        'cmsTopicToCallOut
        '
        Me.cmsTopicToCallOut.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicToCallOut.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem173, Me.TopicToCallOutEnabledInRibbon, Me.TopicToCallOutFavorite, Me.ToolStripMenuItem176})
        Me.cmsTopicToCallOut.Name = "ContextMenuStrip1"
        Me.cmsTopicToCallOut.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem173
        '
        Me.ToolStripMenuItem173.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem173.Enabled = False
        Me.ToolStripMenuItem173.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem173.Name = "ToolStripMenuItem173"
        Me.ToolStripMenuItem173.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem173.Text = "Options"
        '
        'TopicToCallOutEnabledInRibbon
        '
        Me.TopicToCallOutEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicToCallOutEnabledInRibbon.Name = "TopicToCallOutEnabledInRibbon"
        Me.TopicToCallOutEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicToCallOutEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicToCallOutEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicToCallOutFavorite
        '
        Me.TopicToCallOutFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicToCallOutFavorite.Name = "TopicToCallOutFavorite"
        Me.TopicToCallOutFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicToCallOutFavorite.Text = "Show in Quick Menu"
        Me.TopicToCallOutFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem176
        '
        Me.ToolStripMenuItem176.Enabled = False
        Me.ToolStripMenuItem176.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem176.Name = "ToolStripMenuItem176"
        Me.ToolStripMenuItem176.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem176.Text = "Settings"
        Me.ToolStripMenuItem176.ToolTipText = "There are no settings for this command"
        '
        'cmsTaskPainter
        '
        Me.cmsTaskPainter.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTaskPainter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem177, Me.TaskPainterEnabledInRibbon, Me.TaskPainterFavorite, Me.ToolStripMenuItem180})
        Me.cmsTaskPainter.Name = "ContextMenuStrip1"
        Me.cmsTaskPainter.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem177
        '
        Me.ToolStripMenuItem177.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem177.Enabled = False
        Me.ToolStripMenuItem177.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem177.Name = "ToolStripMenuItem177"
        Me.ToolStripMenuItem177.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem177.Text = "Options"
        '
        'TaskPainterEnabledInRibbon
        '
        Me.TaskPainterEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TaskPainterEnabledInRibbon.Name = "TaskPainterEnabledInRibbon"
        Me.TaskPainterEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TaskPainterEnabledInRibbon.Text = "Show in Ribbon"
        Me.TaskPainterEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TaskPainterFavorite
        '
        Me.TaskPainterFavorite.Image = My.Resources.Resources.flag_green
        Me.TaskPainterFavorite.Name = "TaskPainterFavorite"
        Me.TaskPainterFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TaskPainterFavorite.Text = "Show in Quick Menu"
        Me.TaskPainterFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem180
        '
        Me.ToolStripMenuItem180.Enabled = False
        Me.ToolStripMenuItem180.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem180.Name = "ToolStripMenuItem180"
        Me.ToolStripMenuItem180.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem180.Text = "Settings"
        Me.ToolStripMenuItem180.ToolTipText = "There are no settings for this command"
        '
        'cmsConfigureTaskPanes
        '
        Me.cmsConfigureTaskPanes.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsConfigureTaskPanes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem181, Me.ShowHideTaskPanesEnabledInRibbon, Me.ShowHideTaskPanesFavorite, Me.ToolStripMenuItem184})
        Me.cmsConfigureTaskPanes.Name = "ContextMenuStrip1"
        Me.cmsConfigureTaskPanes.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem181
        '
        Me.ToolStripMenuItem181.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem181.Enabled = False
        Me.ToolStripMenuItem181.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem181.Name = "ToolStripMenuItem181"
        Me.ToolStripMenuItem181.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem181.Text = "Options"
        '
        'ShowHideTaskPanesEnabledInRibbon
        '
        Me.ShowHideTaskPanesEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.ShowHideTaskPanesEnabledInRibbon.Name = "ShowHideTaskPanesEnabledInRibbon"
        Me.ShowHideTaskPanesEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.ShowHideTaskPanesEnabledInRibbon.Text = "Show in Ribbon"
        Me.ShowHideTaskPanesEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'ShowHideTaskPanesFavorite
        '
        Me.ShowHideTaskPanesFavorite.Image = My.Resources.Resources.flag_green
        Me.ShowHideTaskPanesFavorite.Name = "ShowHideTaskPanesFavorite"
        Me.ShowHideTaskPanesFavorite.Size = New System.Drawing.Size(255, 32)
        Me.ShowHideTaskPanesFavorite.Text = "Show in Quick Menu"
        Me.ShowHideTaskPanesFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem184
        '
        Me.ToolStripMenuItem184.Enabled = False
        Me.ToolStripMenuItem184.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem184.Name = "ToolStripMenuItem184"
        Me.ToolStripMenuItem184.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem184.Text = "Settings"
        Me.ToolStripMenuItem184.ToolTipText = "Change settings for this command"
        '
        'cmsTopicCalculator
        '
        Me.cmsTopicCalculator.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicCalculator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem185, Me.TopicCalculatorEnabledInRibbon, Me.TopicCalculatorFavorite, Me.ToolStripMenuItem188})
        Me.cmsTopicCalculator.Name = "ContextMenuStrip1"
        Me.cmsTopicCalculator.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem185
        '
        Me.ToolStripMenuItem185.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem185.Enabled = False
        Me.ToolStripMenuItem185.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem185.Name = "ToolStripMenuItem185"
        Me.ToolStripMenuItem185.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem185.Text = "Options"
        '
        'TopicCalculatorEnabledInRibbon
        '
        Me.TopicCalculatorEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicCalculatorEnabledInRibbon.Name = "TopicCalculatorEnabledInRibbon"
        Me.TopicCalculatorEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicCalculatorEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicCalculatorEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicCalculatorFavorite
        '
        Me.TopicCalculatorFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicCalculatorFavorite.Name = "TopicCalculatorFavorite"
        Me.TopicCalculatorFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicCalculatorFavorite.Text = "Show in Quick Menu"
        Me.TopicCalculatorFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem188
        '
        Me.ToolStripMenuItem188.Enabled = False
        Me.ToolStripMenuItem188.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem188.Name = "ToolStripMenuItem188"
        Me.ToolStripMenuItem188.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem188.Text = "Settings"
        Me.ToolStripMenuItem188.ToolTipText = "There are no settings for this command"
        '
        'cmsTopicToDate
        '
        Me.cmsTopicToDate.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicToDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem189, Me.TopicToDateEnabledInRibbon, Me.TopicToDateFavorite, Me.ToolStripMenuItem192})
        Me.cmsTopicToDate.Name = "ContextMenuStrip1"
        Me.cmsTopicToDate.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem189
        '
        Me.ToolStripMenuItem189.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem189.Enabled = False
        Me.ToolStripMenuItem189.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem189.Name = "ToolStripMenuItem189"
        Me.ToolStripMenuItem189.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem189.Text = "Options"
        '
        'TopicToDateEnabledInRibbon
        '
        Me.TopicToDateEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicToDateEnabledInRibbon.Name = "TopicToDateEnabledInRibbon"
        Me.TopicToDateEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicToDateEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicToDateEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicToDateFavorite
        '
        Me.TopicToDateFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicToDateFavorite.Name = "TopicToDateFavorite"
        Me.TopicToDateFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicToDateFavorite.Text = "Show in Quick Menu"
        Me.TopicToDateFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem192
        '
        Me.ToolStripMenuItem192.Enabled = False
        Me.ToolStripMenuItem192.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem192.Name = "ToolStripMenuItem192"
        Me.ToolStripMenuItem192.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem192.Text = "Settings"
        Me.ToolStripMenuItem192.ToolTipText = "There are no settings for this command"
        '
        'cmsTopicLinker
        '
        Me.cmsTopicLinker.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicLinker.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem193, Me.TopicLinkerEnabledInRibbon, Me.TopicLinkedFavorite, Me.ToolStripMenuItem196})
        Me.cmsTopicLinker.Name = "ContextMenuStrip1"
        Me.cmsTopicLinker.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem193
        '
        Me.ToolStripMenuItem193.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem193.Enabled = False
        Me.ToolStripMenuItem193.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem193.Name = "ToolStripMenuItem193"
        Me.ToolStripMenuItem193.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem193.Text = "Options"
        '
        'TopicLinkerEnabledInRibbon
        '
        Me.TopicLinkerEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicLinkerEnabledInRibbon.Name = "TopicLinkerEnabledInRibbon"
        Me.TopicLinkerEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicLinkerEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicLinkerEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicLinkedFavorite
        '
        Me.TopicLinkedFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicLinkedFavorite.Name = "TopicLinkedFavorite"
        Me.TopicLinkedFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicLinkedFavorite.Text = "Show in Quick Menu"
        Me.TopicLinkedFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem196
        '
        Me.ToolStripMenuItem196.Enabled = False
        Me.ToolStripMenuItem196.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem196.Name = "ToolStripMenuItem196"
        Me.ToolStripMenuItem196.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem196.Text = "Settings"
        Me.ToolStripMenuItem196.ToolTipText = "There are no settings for this command"
        '
        'cmsTopicTrackerLE
        '
        Me.cmsTopicTrackerLE.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicTrackerLE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem197, Me.UpdateAllTTLETopicsInCurrentMapToolStripMenuItem, Me.ToolStripMenuItem198, Me.TopicTrackerLEEnabledInRibbon, Me.TopicTrackerLEFavorite, Me.ToolStripMenuItem201})
        Me.cmsTopicTrackerLE.Name = "ContextMenuStrip1"
        Me.cmsTopicTrackerLE.Size = New System.Drawing.Size(390, 196)
        '
        'ToolStripMenuItem197
        '
        Me.ToolStripMenuItem197.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem197.Enabled = False
        Me.ToolStripMenuItem197.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem197.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem197.Name = "ToolStripMenuItem197"
        Me.ToolStripMenuItem197.Size = New System.Drawing.Size(389, 32)
        Me.ToolStripMenuItem197.Text = "Extra Commands"
        '
        'UpdateAllTTLETopicsInCurrentMapToolStripMenuItem
        '
        Me.UpdateAllTTLETopicsInCurrentMapToolStripMenuItem.Image = My.Resources.Resources.TTLE_Refresh_Map_16
        Me.UpdateAllTTLETopicsInCurrentMapToolStripMenuItem.Name = "UpdateAllTTLETopicsInCurrentMapToolStripMenuItem"
        Me.UpdateAllTTLETopicsInCurrentMapToolStripMenuItem.Size = New System.Drawing.Size(389, 32)
        Me.UpdateAllTTLETopicsInCurrentMapToolStripMenuItem.Text = "Update All TTLE Topics in current Map"
        '
        'ToolStripMenuItem198
        '
        Me.ToolStripMenuItem198.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem198.Enabled = False
        Me.ToolStripMenuItem198.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem198.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripMenuItem198.Name = "ToolStripMenuItem198"
        Me.ToolStripMenuItem198.Size = New System.Drawing.Size(389, 32)
        Me.ToolStripMenuItem198.Text = "Options"
        '
        'TopicTrackerLEEnabledInRibbon
        '
        Me.TopicTrackerLEEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicTrackerLEEnabledInRibbon.Name = "TopicTrackerLEEnabledInRibbon"
        Me.TopicTrackerLEEnabledInRibbon.Size = New System.Drawing.Size(389, 32)
        Me.TopicTrackerLEEnabledInRibbon.Text = "Show in Ribbon"
        '
        'TopicTrackerLEFavorite
        '
        Me.TopicTrackerLEFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicTrackerLEFavorite.Name = "TopicTrackerLEFavorite"
        Me.TopicTrackerLEFavorite.Size = New System.Drawing.Size(389, 32)
        Me.TopicTrackerLEFavorite.Text = "Show in Quick Menu"
        '
        'ToolStripMenuItem201
        '
        Me.ToolStripMenuItem201.Enabled = False
        Me.ToolStripMenuItem201.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem201.Name = "ToolStripMenuItem201"
        Me.ToolStripMenuItem201.Size = New System.Drawing.Size(389, 32)
        Me.ToolStripMenuItem201.Text = "Settings"
        Me.ToolStripMenuItem201.ToolTipText = "There are no setting for this command"
        '
        'cmsVerticalTopicText
        '
        Me.cmsVerticalTopicText.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsVerticalTopicText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem202, Me.VerticalTopicTextEnabledInRibbon, Me.VerticalTopicFavorite, Me.ToolStripMenuItem205})
        Me.cmsVerticalTopicText.Name = "ContextMenuStrip1"
        Me.cmsVerticalTopicText.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem202
        '
        Me.ToolStripMenuItem202.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem202.Enabled = False
        Me.ToolStripMenuItem202.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem202.Name = "ToolStripMenuItem202"
        Me.ToolStripMenuItem202.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem202.Text = "Options"
        '
        'VerticalTopicTextEnabledInRibbon
        '
        Me.VerticalTopicTextEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.VerticalTopicTextEnabledInRibbon.Name = "VerticalTopicTextEnabledInRibbon"
        Me.VerticalTopicTextEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.VerticalTopicTextEnabledInRibbon.Text = "Show in Ribbon"
        Me.VerticalTopicTextEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'VerticalTopicFavorite
        '
        Me.VerticalTopicFavorite.Image = My.Resources.Resources.flag_green
        Me.VerticalTopicFavorite.Name = "VerticalTopicFavorite"
        Me.VerticalTopicFavorite.Size = New System.Drawing.Size(255, 32)
        Me.VerticalTopicFavorite.Text = "Show in Quick Menu"
        Me.VerticalTopicFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem205
        '
        Me.ToolStripMenuItem205.Enabled = False
        Me.ToolStripMenuItem205.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem205.Name = "ToolStripMenuItem205"
        Me.ToolStripMenuItem205.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem205.Text = "Settings"
        Me.ToolStripMenuItem205.ToolTipText = "There are no settings for this command"
        '
        'cmsMediaPlayer
        '
        Me.cmsMediaPlayer.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMediaPlayer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsExtraCommands, Me.CreateNewMediaPlayerTopicToolStripMenuItem, Me.InsertYouTubeReaderTopicToolStripMenuItem, Me.OptionsToolStripMenuItem1, Me.TsMediaPlayerIsEnabledInRibbon, Me.TsMediaPlayerIsFavorite, Me.TsMediaPlayerSettings})
        Me.cmsMediaPlayer.Name = "cmsMediaPlayer"
        Me.cmsMediaPlayer.Size = New System.Drawing.Size(396, 228)
        '
        'TsExtraCommands
        '
        Me.TsExtraCommands.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TsExtraCommands.Enabled = False
        Me.TsExtraCommands.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TsExtraCommands.Name = "TsExtraCommands"
        Me.TsExtraCommands.Size = New System.Drawing.Size(395, 32)
        Me.TsExtraCommands.Text = "Extra Commands"
        '
        'CreateNewMediaPlayerTopicToolStripMenuItem
        '
        Me.CreateNewMediaPlayerTopicToolStripMenuItem.Image = My.Resources.Resources.YouTubeTopicPlay
        Me.CreateNewMediaPlayerTopicToolStripMenuItem.Name = "CreateNewMediaPlayerTopicToolStripMenuItem"
        Me.CreateNewMediaPlayerTopicToolStripMenuItem.Size = New System.Drawing.Size(395, 32)
        Me.CreateNewMediaPlayerTopicToolStripMenuItem.Text = "Enable YouTube Video Topic AutoView"
        Me.CreateNewMediaPlayerTopicToolStripMenuItem.ToolTipText = "Enable the YouTube Video Topic AutoView feature"
        '
        'InsertYouTubeReaderTopicToolStripMenuItem
        '
        Me.InsertYouTubeReaderTopicToolStripMenuItem.Image = My.Resources.Resources.YouTube
        Me.InsertYouTubeReaderTopicToolStripMenuItem.Name = "InsertYouTubeReaderTopicToolStripMenuItem"
        Me.InsertYouTubeReaderTopicToolStripMenuItem.Size = New System.Drawing.Size(395, 32)
        Me.InsertYouTubeReaderTopicToolStripMenuItem.Text = "Insert YouTube Reader Topic"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.BackColor = System.Drawing.SystemColors.ControlLight
    End Sub

End Class
End Namespace
