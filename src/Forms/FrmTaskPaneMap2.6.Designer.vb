Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.OptionsToolStripMenuItem1.Enabled = False
        Me.OptionsToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(395, 32)
        Me.OptionsToolStripMenuItem1.Text = "Options"
        '
        'TsMediaPlayerIsEnabledInRibbon
        '
        Me.TsMediaPlayerIsEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TsMediaPlayerIsEnabledInRibbon.Name = "TsMediaPlayerIsEnabledInRibbon"
        Me.TsMediaPlayerIsEnabledInRibbon.Size = New System.Drawing.Size(395, 32)
        Me.TsMediaPlayerIsEnabledInRibbon.Text = "Show in Ribbon"
        '
        'TsMediaPlayerIsFavorite
        '
        Me.TsMediaPlayerIsFavorite.Image = My.Resources.Resources.flag_red
        Me.TsMediaPlayerIsFavorite.Name = "TsMediaPlayerIsFavorite"
        Me.TsMediaPlayerIsFavorite.Size = New System.Drawing.Size(395, 32)
        Me.TsMediaPlayerIsFavorite.Text = "Show in Quick Menu"
        '
        'TsMediaPlayerSettings
        '
        Me.TsMediaPlayerSettings.Enabled = False
        Me.TsMediaPlayerSettings.Image = My.Resources.Resources.gear
        Me.TsMediaPlayerSettings.Name = "TsMediaPlayerSettings"
        Me.TsMediaPlayerSettings.Size = New System.Drawing.Size(395, 32)
        Me.TsMediaPlayerSettings.Text = "Settings"
        Me.TsMediaPlayerSettings.ToolTipText = "There re no settings for this command"
        '
        'cmsTopicDuplicator
        '
        Me.cmsTopicDuplicator.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicDuplicator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.TopicDuplicatorEnabledInRibbon, Me.TopicDuplicatorFavorite, Me.ToolStripMenuItem10})
        Me.cmsTopicDuplicator.Name = "ContextMenuStrip1"
        Me.cmsTopicDuplicator.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem3.Enabled = False
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem3.Text = "Options"
        '
        'TopicDuplicatorEnabledInRibbon
        '
        Me.TopicDuplicatorEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicDuplicatorEnabledInRibbon.Name = "TopicDuplicatorEnabledInRibbon"
        Me.TopicDuplicatorEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicDuplicatorEnabledInRibbon.Text = "Show in Ribbon"
        Me.TopicDuplicatorEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'TopicDuplicatorFavorite
        '
        Me.TopicDuplicatorFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicDuplicatorFavorite.Name = "TopicDuplicatorFavorite"
        Me.TopicDuplicatorFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicDuplicatorFavorite.Text = "Show in Quick Menu"
        Me.TopicDuplicatorFavorite.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Enabled = False
        Me.ToolStripMenuItem10.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem10.Text = "Settings"
        Me.ToolStripMenuItem10.ToolTipText = "There are no settings for this command"
        '
        'cmsPropertyManager
        '
        Me.cmsPropertyManager.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsPropertyManager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.PropertyManagerEnabledInRibbon, Me.PropertyManagerFav})
        Me.cmsPropertyManager.Name = "ContextMenuStrip1"
        Me.cmsPropertyManager.Size = New System.Drawing.Size(256, 100)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem6.Enabled = False
        Me.ToolStripMenuItem6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem6.Text = "Options"
        '
        'PropertyManagerEnabledInRibbon
        '
        Me.PropertyManagerEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.PropertyManagerEnabledInRibbon.Name = "PropertyManagerEnabledInRibbon"
        Me.PropertyManagerEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.PropertyManagerEnabledInRibbon.Text = "Show in Ribbon"
        Me.PropertyManagerEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'PropertyManagerFav
        '
        Me.PropertyManagerFav.Image = My.Resources.Resources.flag_green
        Me.PropertyManagerFav.Name = "PropertyManagerFav"
        Me.PropertyManagerFav.Size = New System.Drawing.Size(255, 32)
        Me.PropertyManagerFav.Text = "Show in Quick Menu"
        Me.PropertyManagerFav.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'cmsTopicPrefix
        '
        Me.cmsTopicPrefix.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicPrefix.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.tsTopicPrefixEnabledInRibbon, Me.tsTopicPrefixFav})
        Me.cmsTopicPrefix.Name = "ContextMenuStrip1"
        Me.cmsTopicPrefix.Size = New System.Drawing.Size(256, 100)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem7.Enabled = False
        Me.ToolStripMenuItem7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem7.Text = "Options"
        '
        'tsTopicPrefixEnabledInRibbon
        '
        Me.tsTopicPrefixEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.tsTopicPrefixEnabledInRibbon.Name = "tsTopicPrefixEnabledInRibbon"
        Me.tsTopicPrefixEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.tsTopicPrefixEnabledInRibbon.Text = "Show in Ribbon"
        Me.tsTopicPrefixEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'tsTopicPrefixFav
        '
        Me.tsTopicPrefixFav.Image = My.Resources.Resources.flag_green
        Me.tsTopicPrefixFav.Name = "tsTopicPrefixFav"
        Me.tsTopicPrefixFav.Size = New System.Drawing.Size(255, 32)
        Me.tsTopicPrefixFav.Text = "Show in Quick Menu"
        Me.tsTopicPrefixFav.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'cmsSelectTopicByLevel
        '
        Me.cmsSelectTopicByLevel.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSelectTopicByLevel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.tsSelectTopicByLevelEnabledInRibbon, Me.tsSelectTopicByLevelFav})
        Me.cmsSelectTopicByLevel.Name = "ContextMenuStrip1"
        Me.cmsSelectTopicByLevel.Size = New System.Drawing.Size(256, 100)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem11.Enabled = False
        Me.ToolStripMenuItem11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem11.Text = "Options"
        '
        'tsSelectTopicByLevelEnabledInRibbon
        '
        Me.tsSelectTopicByLevelEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.tsSelectTopicByLevelEnabledInRibbon.Name = "tsSelectTopicByLevelEnabledInRibbon"
        Me.tsSelectTopicByLevelEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.tsSelectTopicByLevelEnabledInRibbon.Text = "Show in Ribbon"
        Me.tsSelectTopicByLevelEnabledInRibbon.ToolTipText = "Sets whether this command shows in the MAP ribbon menu"
        '
        'tsSelectTopicByLevelFav
        '
        Me.tsSelectTopicByLevelFav.Image = My.Resources.Resources.flag_green
        Me.tsSelectTopicByLevelFav.Name = "tsSelectTopicByLevelFav"
        Me.tsSelectTopicByLevelFav.Size = New System.Drawing.Size(255, 32)
        Me.tsSelectTopicByLevelFav.Text = "Show in Quick Menu"
        Me.tsSelectTopicByLevelFav.ToolTipText = "Sets whether this command shows in the MAP Quick Menu"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.ReshowDelay = 2000
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Command Details"
        Me.ToolTip1.UseFading = False
        '
        'cmsTopicAudioNote
        '
        Me.cmsTopicAudioNote.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTopicAudioNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.TopicAudioNoteEnabledInRibbon, Me.TopicAudioNoteFavorite, Me.ToolStripMenuItem19})
        Me.cmsTopicAudioNote.Name = "ContextMenuStrip1"
        Me.cmsTopicAudioNote.Size = New System.Drawing.Size(256, 132)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripMenuItem14.Enabled = False
        Me.ToolStripMenuItem14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem14.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem14.Text = "Options"
        '
        'TopicAudioNoteEnabledInRibbon
        '
        Me.TopicAudioNoteEnabledInRibbon.Image = My.Resources.Resources.flag_green
        Me.TopicAudioNoteEnabledInRibbon.Name = "TopicAudioNoteEnabledInRibbon"
        Me.TopicAudioNoteEnabledInRibbon.Size = New System.Drawing.Size(255, 32)
        Me.TopicAudioNoteEnabledInRibbon.Text = "Show in Ribbon"
        '
        'TopicAudioNoteFavorite
        '
        Me.TopicAudioNoteFavorite.Image = My.Resources.Resources.flag_green
        Me.TopicAudioNoteFavorite.Name = "TopicAudioNoteFavorite"
        Me.TopicAudioNoteFavorite.Size = New System.Drawing.Size(255, 32)
        Me.TopicAudioNoteFavorite.Text = "Show in Quick Menu"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Enabled = False
        Me.ToolStripMenuItem19.Image = My.Resources.Resources.gear
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(255, 32)
        Me.ToolStripMenuItem19.Text = "Settings"
        Me.ToolStripMenuItem19.ToolTipText = "There are no setting for this command"
        '
        'FrmTaskPaneMap2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1532, 1120)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmTaskPaneMap2"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "frmTaskPaneMap2"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.cmsOutMap.ResumeLayout(False)
        Me.cmsTopicCount.ResumeLayout(False)
        Me.cmsAutoViewRelationships.ResumeLayout(False)
        Me.cmsAutoViewTaskpane.ResumeLayout(False)
        Me.cmsCharacterMap.ResumeLayout(False)
        Me.cmsCollectionAccess.ResumeLayout(False)
        Me.cmsEditNotesFont.ResumeLayout(False)
        Me.cmsCombineSubTopics.ResumeLayout(False)
        Me.cmsEditPropertyValue.ResumeLayout(False)
        Me.cmsExcelProperties.ResumeLayout(False)
        Me.cmsExtendedProperties.ResumeLayout(False)
        Me.cmsFilterByProperty.ResumeLayout(False)
        Me.cmsFixedTopicWidth.ResumeLayout(False)
        Me.cmsGoogleSearchPlus.ResumeLayout(False)
        Me.cmsHomeTopic.ResumeLayout(False)
        Me.cmsHyperlinkToAttachment.ResumeLayout(False)
        Me.cmsImageExport.ResumeLayout(False)
        Me.cmsImageExtractor.ResumeLayout(False)
        Me.cmsLeftMap.ResumeLayout(False)
        Me.cmsLinkedMapRollUp.ResumeLayout(False)
        Me.cmsLinkToPdfPage.ResumeLayout(False)
        Me.cmsLockTopicText.ResumeLayout(False)
        Me.cmsMapFavorites.ResumeLayout(False)
        Me.cmsMapShader.ResumeLayout(False)
        Me.cmsMapSnap.ResumeLayout(False)
        Me.cmsMapSweep.ResumeLayout(False)
        Me.cmsMapTracker.ResumeLayout(False)
        Me.cmsMoveTaskStartDate.ResumeLayout(False)
        Me.cmsMultiFileLinker.ResumeLayout(False)
        Me.cmsPropertyClipboard.ResumeLayout(False)
        Me.cmsPropertyRenamer.ResumeLayout(False)
        Me.cmsQuickPdf.ResumeLayout(False)
        Me.cmsQuickSort.ResumeLayout(False)
        Me.cmsQuickTask.ResumeLayout(False)
        Me.cmsResizeTopicImages.ResumeLayout(False)
        Me.cmsSendToLinkedMaps.ResumeLayout(False)
        Me.cmsSetMultiDependency.ResumeLayout(False)
        Me.cmsShowProperties.ResumeLayout(False)
        Me.cmsSortProperty.ResumeLayout(False)
        Me.cmsSplitTopic.ResumeLayout(False)
        Me.cmsTopicToMarkers.ResumeLayout(False)
        Me.cmsSubTopicsToNotes.ResumeLayout(False)
        Me.cmsSumOfTopics.ResumeLayout(False)
        Me.cmsTopicToCallOut.ResumeLayout(False)
        Me.cmsTaskPainter.ResumeLayout(False)
        Me.cmsConfigureTaskPanes.ResumeLayout(False)
        Me.cmsTopicCalculator.ResumeLayout(False)
        Me.cmsTopicToDate.ResumeLayout(False)
        Me.cmsTopicLinker.ResumeLayout(False)
        Me.cmsTopicTrackerLE.ResumeLayout(False)
        Me.cmsVerticalTopicText.ResumeLayout(False)
        Me.cmsMediaPlayer.ResumeLayout(False)
        Me.cmsTopicDuplicator.ResumeLayout(False)
        Me.cmsPropertyManager.ResumeLayout(False)
        Me.cmsTopicPrefix.ResumeLayout(False)
        Me.cmsSelectTopicByLevel.ResumeLayout(False)
        Me.cmsTopicAudioNote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
