Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSortByProperty)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSplitTopic)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSubTopicsToMarkers)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSubTopicsToNotes)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSumOfTopics)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSwitchTopicCallOut)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTaskPainter)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnConfigureTaskPanes)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicAudioNote)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicCalculator)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicCount)
        Me.FlowLayoutPanel1.Controls.Add(Me.btntopicToDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicDuplicator)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicLinker)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicPrefix)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTopicTrackerLE)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnVerticalTopicText)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMediaPlayer)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1526, 1068)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'btnAutoViewRelationships
        '
        Me.btnAutoViewRelationships.FlatAppearance.BorderSize = 2
        Me.btnAutoViewRelationships.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoViewRelationships.Image = My.Resources.Resources.Auto_View_Relationships_32_
        Me.btnAutoViewRelationships.Location = New System.Drawing.Point(4, 5)
        Me.btnAutoViewRelationships.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAutoViewRelationships.Name = "btnAutoViewRelationships"
        Me.btnAutoViewRelationships.Size = New System.Drawing.Size(128, 131)
        Me.btnAutoViewRelationships.TabIndex = 55
        Me.btnAutoViewRelationships.Tag = "Auto Views"
        Me.btnAutoViewRelationships.Text = "Auto View Relationships"
        Me.btnAutoViewRelationships.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAutoViewRelationships.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnAutoViewRelationships, "Enables automatic visbility of Topics connected")
        Me.btnAutoViewRelationships.UseVisualStyleBackColor = True
        '
        'btnAutoViewTaskpane
        '
        Me.btnAutoViewTaskpane.FlatAppearance.BorderSize = 2
        Me.btnAutoViewTaskpane.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoViewTaskpane.Image = My.Resources.Resources.Auto_View_Task_32_New
        Me.btnAutoViewTaskpane.Location = New System.Drawing.Point(140, 5)
        Me.btnAutoViewTaskpane.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAutoViewTaskpane.Name = "btnAutoViewTaskpane"
        Me.btnAutoViewTaskpane.Size = New System.Drawing.Size(128, 131)
        Me.btnAutoViewTaskpane.TabIndex = 56
        Me.btnAutoViewTaskpane.Tag = "Auto Views"
        Me.btnAutoViewTaskpane.Text = "Auto View Taskpane"
        Me.btnAutoViewTaskpane.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAutoViewTaskpane.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnAutoViewTaskpane, "Enables automatic display of the Task Task Pane")
        Me.btnAutoViewTaskpane.UseVisualStyleBackColor = True
        '
        'btnCharacterMap
        '
        Me.btnCharacterMap.FlatAppearance.BorderSize = 2
        Me.btnCharacterMap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCharacterMap.Image = My.Resources.Resources.Character_Map_32_New
        Me.btnCharacterMap.Location = New System.Drawing.Point(276, 5)
        Me.btnCharacterMap.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCharacterMap.Name = "btnCharacterMap"
        Me.btnCharacterMap.Size = New System.Drawing.Size(128, 131)
        Me.btnCharacterMap.TabIndex = 57
        Me.btnCharacterMap.Tag = "Tools"
        Me.btnCharacterMap.Text = "Character Map"
        Me.btnCharacterMap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCharacterMap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnCharacterMap, "Select & insert special character codes into your Map text.")
        Me.btnCharacterMap.UseVisualStyleBackColor = True
        '
        'btnCollectionAccess
        '
        Me.btnCollectionAccess.FlatAppearance.BorderSize = 2
        Me.btnCollectionAccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCollectionAccess.Image = My.Resources.Resources.Collection_Access_32_New
        Me.btnCollectionAccess.Location = New System.Drawing.Point(412, 5)
        Me.btnCollectionAccess.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCollectionAccess.Name = "btnCollectionAccess"
        Me.btnCollectionAccess.Size = New System.Drawing.Size(128, 131)
        Me.btnCollectionAccess.TabIndex = 58
        Me.btnCollectionAccess.Tag = "Navigation"
        Me.btnCollectionAccess.Text = "Collection Access"
        Me.btnCollectionAccess.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCollectionAccess.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnCollectionAccess, "Enables the opening/closing of Map Collections,")
        Me.btnCollectionAccess.UseVisualStyleBackColor = True
        '
        'btnCombineSubTopics
        '
        Me.btnCombineSubTopics.FlatAppearance.BorderSize = 2
        Me.btnCombineSubTopics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCombineSubTopics.Image = My.Resources.Resources.Combine_Topics_32_New
        Me.btnCombineSubTopics.Location = New System.Drawing.Point(548, 5)
        Me.btnCombineSubTopics.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCombineSubTopics.Name = "btnCombineSubTopics"
        Me.btnCombineSubTopics.Size = New System.Drawing.Size(128, 131)
        Me.btnCombineSubTopics.TabIndex = 60
        Me.btnCombineSubTopics.Tag = "Topic Actions"
        Me.btnCombineSubTopics.Text = "Combine Sub Topics"
        Me.btnCombineSubTopics.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCombineSubTopics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnCombineSubTopics, "Combine the 1st int_Level of Sub-Topics into the Parent Topic")
        Me.btnCombineSubTopics.UseVisualStyleBackColor = True
        '
        'btnEditNotesFont
        '
        Me.btnEditNotesFont.FlatAppearance.BorderSize = 2
        Me.btnEditNotesFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditNotesFont.Image = My.Resources.Resources.Edit_Notes_Font_32_New
        Me.btnEditNotesFont.Location = New System.Drawing.Point(684, 5)
        Me.btnEditNotesFont.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEditNotesFont.Name = "btnEditNotesFont"
        Me.btnEditNotesFont.Size = New System.Drawing.Size(128, 131)
        Me.btnEditNotesFont.TabIndex = 59
        Me.btnEditNotesFont.Tag = "Map Actions"
        Me.btnEditNotesFont.Text = "Edit Notes Font"
        Me.btnEditNotesFont.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditNotesFont.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnEditNotesFont, "Edit the Notes Font across the Map or for selected Topics.")
        Me.btnEditNotesFont.UseVisualStyleBackColor = True
        '
        'btnEditPropertyvalue
        '
        Me.btnEditPropertyvalue.FlatAppearance.BorderSize = 2
        Me.btnEditPropertyvalue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPropertyvalue.Image = My.Resources.Resources.Edit_Property_Value_32_New
        Me.btnEditPropertyvalue.Location = New System.Drawing.Point(820, 5)
        Me.btnEditPropertyvalue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEditPropertyvalue.Name = "btnEditPropertyvalue"
        Me.btnEditPropertyvalue.Size = New System.Drawing.Size(128, 131)
        Me.btnEditPropertyvalue.TabIndex = 61
        Me.btnEditPropertyvalue.Tag = "Topic Properties"
        Me.btnEditPropertyvalue.Text = "Edit Property Value"
        Me.btnEditPropertyvalue.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditPropertyvalue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnEditPropertyvalue, "Edit the value of Custom Properties across the Map.")
        Me.btnEditPropertyvalue.UseVisualStyleBackColor = True
        Me.btnEditPropertyvalue.Visible = False
        '
        'btnExcelProperties
        '
        Me.btnExcelProperties.FlatAppearance.BorderSize = 2
        Me.btnExcelProperties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcelProperties.Image = My.Resources.Resources.Excel_Properties_32_New
        Me.btnExcelProperties.Location = New System.Drawing.Point(956, 5)
        Me.btnExcelProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExcelProperties.Name = "btnExcelProperties"
        Me.btnExcelProperties.Size = New System.Drawing.Size(128, 131)
        Me.btnExcelProperties.TabIndex = 62
        Me.btnExcelProperties.Tag = "Topic Properties"
        Me.btnExcelProperties.Text = "Excel Properties"
        Me.btnExcelProperties.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcelProperties.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnExcelProperties, "Add, Edit and Update Excel Properties on the Topic or Map.")
        Me.btnExcelProperties.UseVisualStyleBackColor = True
        '
        'btnExtendedProperties
        '
        Me.btnExtendedProperties.FlatAppearance.BorderSize = 2
        Me.btnExtendedProperties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtendedProperties.Image = My.Resources.Resources.Extended_Properties_32_New
        Me.btnExtendedProperties.Location = New System.Drawing.Point(1092, 5)
        Me.btnExtendedProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExtendedProperties.Name = "btnExtendedProperties"
        Me.btnExtendedProperties.Size = New System.Drawing.Size(128, 131)
        Me.btnExtendedProperties.TabIndex = 63
        Me.btnExtendedProperties.Tag = "Topic Properties"
        Me.btnExtendedProperties.Text = "Extended Properties"
        Me.btnExtendedProperties.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExtendedProperties.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnExtendedProperties, "Enable Extended Properties and include additional")
        Me.btnExtendedProperties.UseVisualStyleBackColor = True
        '
        'btnFilterByProperty
        '
        Me.btnFilterByProperty.FlatAppearance.BorderSize = 2
        Me.btnFilterByProperty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFilterByProperty.Image = My.Resources.Resources.FilterByProperty_32
        Me.btnFilterByProperty.Location = New System.Drawing.Point(1228, 5)
        Me.btnFilterByProperty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFilterByProperty.Name = "btnFilterByProperty"
        Me.btnFilterByProperty.Size = New System.Drawing.Size(128, 131)
        Me.btnFilterByProperty.TabIndex = 64
        Me.btnFilterByProperty.Tag = "Topic Properties"
        Me.btnFilterByProperty.Text = "Filter By Property"
        Me.btnFilterByProperty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFilterByProperty.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFilterByProperty, "Enables the filtering of Map Topics based on a Property Value.")
        Me.btnFilterByProperty.UseVisualStyleBackColor = True
        '
        'btnFixedTopicWidth
        '
        Me.btnFixedTopicWidth.FlatAppearance.BorderSize = 2
        Me.btnFixedTopicWidth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFixedTopicWidth.Image = My.Resources.Resources.Fixed_Topic_Width_32_New
        Me.btnFixedTopicWidth.Location = New System.Drawing.Point(1364, 5)
        Me.btnFixedTopicWidth.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFixedTopicWidth.Name = "btnFixedTopicWidth"
        Me.btnFixedTopicWidth.Size = New System.Drawing.Size(128, 131)
        Me.btnFixedTopicWidth.TabIndex = 65
        Me.btnFixedTopicWidth.Tag = "Topic Actions"
        Me.btnFixedTopicWidth.Text = "Fixed Topic Width"
        Me.btnFixedTopicWidth.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFixedTopicWidth.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFixedTopicWidth, "Enables you to force the width of Map Topics that")
        Me.btnFixedTopicWidth.UseVisualStyleBackColor = True
        '
        'btnGoogleSearchPlus
        '
        Me.btnGoogleSearchPlus.FlatAppearance.BorderSize = 2
        Me.btnGoogleSearchPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoogleSearchPlus.Image = My.Resources.Resources.Google
        Me.btnGoogleSearchPlus.Location = New System.Drawing.Point(4, 146)
        Me.btnGoogleSearchPlus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGoogleSearchPlus.Name = "btnGoogleSearchPlus"
        Me.btnGoogleSearchPlus.Size = New System.Drawing.Size(128, 131)
        Me.btnGoogleSearchPlus.TabIndex = 66
        Me.btnGoogleSearchPlus.Tag = "Linking"
        Me.btnGoogleSearchPlus.Text = "Google Search Plus"
        Me.btnGoogleSearchPlus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGoogleSearchPlus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnGoogleSearchPlus, "Enables you to search Google for the selected Topic Text")
        Me.btnGoogleSearchPlus.UseVisualStyleBackColor = True
        '
        'btnHomeTopic
        '
        Me.btnHomeTopic.FlatAppearance.BorderSize = 2
        Me.btnHomeTopic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHomeTopic.Image = My.Resources.Resources.Home_Topic_32_New
        Me.btnHomeTopic.Location = New System.Drawing.Point(140, 146)
        Me.btnHomeTopic.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHomeTopic.Name = "btnHomeTopic"
        Me.btnHomeTopic.Size = New System.Drawing.Size(128, 131)
        Me.btnHomeTopic.TabIndex = 67
        Me.btnHomeTopic.Tag = "Navigation"
        Me.btnHomeTopic.Text = "Home Topic"
        Me.btnHomeTopic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHomeTopic.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnHomeTopic, "Sets the current Topic as the Home Topic which can then")
        Me.btnHomeTopic.UseVisualStyleBackColor = True
        '
        'btnHyperlinkToAttachment
        '
        Me.btnHyperlinkToAttachment.FlatAppearance.BorderSize = 2
        Me.btnHyperlinkToAttachment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHyperlinkToAttachment.Image = My.Resources.Resources.Link_To_Attachment_32_New
        Me.btnHyperlinkToAttachment.Location = New System.Drawing.Point(276, 146)
        Me.btnHyperlinkToAttachment.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHyperlinkToAttachment.Name = "btnHyperlinkToAttachment"
        Me.btnHyperlinkToAttachment.Size = New System.Drawing.Size(128, 131)
        Me.btnHyperlinkToAttachment.TabIndex = 68
        Me.btnHyperlinkToAttachment.Tag = "Linking"
        Me.btnHyperlinkToAttachment.Text = "Hyperlink to Attachment"
        Me.btnHyperlinkToAttachment.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHyperlinkToAttachment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnHyperlinkToAttachment, "Convert files that are referenced by hyperlinks")
        Me.btnHyperlinkToAttachment.UseVisualStyleBackColor = True
        '
        'btnImageExport
        '
        Me.btnImageExport.FlatAppearance.BorderSize = 2
        Me.btnImageExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImageExport.Image = My.Resources.Resources.Image_Export_32_New
        Me.btnImageExport.Location = New System.Drawing.Point(412, 146)
        Me.btnImageExport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImageExport.Name = "btnImageExport"
        Me.btnImageExport.Size = New System.Drawing.Size(128, 131)
        Me.btnImageExport.TabIndex = 69
        Me.btnImageExport.Tag = "Exports"
        Me.btnImageExport.Text = "Image Export"
        Me.btnImageExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImageExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnImageExport, "Exports any Topic marked as a Slide as an image")
        Me.btnImageExport.UseVisualStyleBackColor = True
        '
        'btnImageExtractor
        '
        Me.btnImageExtractor.FlatAppearance.BorderSize = 2
        Me.btnImageExtractor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImageExtractor.Image = My.Resources.Resources.ImageExtract_32
        Me.btnImageExtractor.Location = New System.Drawing.Point(548, 146)
        Me.btnImageExtractor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImageExtractor.Name = "btnImageExtractor"
        Me.btnImageExtractor.Size = New System.Drawing.Size(128, 131)
        Me.btnImageExtractor.TabIndex = 70
        Me.btnImageExtractor.Tag = "Tools"
        Me.btnImageExtractor.Text = "Image Extractor"
        Me.btnImageExtractor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImageExtractor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnImageExtractor, "Extract images and/or icons from the Map to a local folder.")
        Me.btnImageExtractor.UseVisualStyleBackColor = True
        '
        'btnLeftMap
        '
        Me.btnLeftMap.FlatAppearance.BorderSize = 2
        Me.btnLeftMap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeftMap.Image = My.Resources.Resources.Left_Map_32_New
        Me.btnLeftMap.Location = New System.Drawing.Point(684, 146)
        Me.btnLeftMap.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLeftMap.Name = "btnLeftMap"
        Me.btnLeftMap.Size = New System.Drawing.Size(128, 131)
        Me.btnLeftMap.TabIndex = 71
        Me.btnLeftMap.Tag = "Map Actions"
        Me.btnLeftMap.Text = "Left Map"
        Me.btnLeftMap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLeftMap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnLeftMap, "Change the Sub-Topic layout of the active Map so")
        Me.btnLeftMap.UseVisualStyleBackColor = True
        '
        'btnlinkedMapRollUp
        '
        Me.btnlinkedMapRollUp.FlatAppearance.BorderSize = 2
        Me.btnlinkedMapRollUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnlinkedMapRollUp.Image = My.Resources.Resources.MM_Map_Roll_Up_32
        Me.btnlinkedMapRollUp.Location = New System.Drawing.Point(820, 146)
        Me.btnlinkedMapRollUp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnlinkedMapRollUp.Name = "btnlinkedMapRollUp"
        Me.btnlinkedMapRollUp.Size = New System.Drawing.Size(128, 131)
        Me.btnlinkedMapRollUp.TabIndex = 72
        Me.btnlinkedMapRollUp.Tag = "Linking"
        Me.btnlinkedMapRollUp.Text = "Linked Map Roll Up"
        Me.btnlinkedMapRollUp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnlinkedMapRollUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnlinkedMapRollUp, "Convert Multi-Map structures with Hyperlinks to a single")
        Me.btnlinkedMapRollUp.UseVisualStyleBackColor = True
        '
        'btnLinktoPdfPage
        '
        Me.btnLinktoPdfPage.FlatAppearance.BorderSize = 2
        Me.btnLinktoPdfPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLinktoPdfPage.Image = My.Resources.Resources.PdfLinkToPage_32
        Me.btnLinktoPdfPage.Location = New System.Drawing.Point(956, 146)
        Me.btnLinktoPdfPage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLinktoPdfPage.Name = "btnLinktoPdfPage"
        Me.btnLinktoPdfPage.Size = New System.Drawing.Size(128, 131)
        Me.btnLinktoPdfPage.TabIndex = 73
        Me.btnLinktoPdfPage.Tag = "Linking"
        Me.btnLinktoPdfPage.Text = "Link to PDF Page#"
        Me.btnLinktoPdfPage.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLinktoPdfPage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnLinktoPdfPage, "Enables Hyperlinking to a specific page within")
        Me.btnLinktoPdfPage.UseVisualStyleBackColor = True
        '
        'btnLockTopicText
        '
        Me.btnLockTopicText.FlatAppearance.BorderSize = 2
        Me.btnLockTopicText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLockTopicText.Image = My.Resources.Resources.Lock_Topic_32_New
        Me.btnLockTopicText.Location = New System.Drawing.Point(1092, 146)
        Me.btnLockTopicText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLockTopicText.Name = "btnLockTopicText"
        Me.btnLockTopicText.Size = New System.Drawing.Size(128, 131)
        Me.btnLockTopicText.TabIndex = 74
        Me.btnLockTopicText.Tag = "Topic Actions"
        Me.btnLockTopicText.Text = "Lock Topic Text"
        Me.btnLockTopicText.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLockTopicText.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnLockTopicText, "Lock the Topic Text of the selected Topic")
        Me.btnLockTopicText.UseVisualStyleBackColor = True
        '
        'btnMapFavourites
        '
        Me.btnMapFavourites.FlatAppearance.BorderSize = 2
        Me.btnMapFavourites.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMapFavourites.Image = My.Resources.Resources.Map_Favorites_32_New
        Me.btnMapFavourites.Location = New System.Drawing.Point(1228, 146)
        Me.btnMapFavourites.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapFavourites.Name = "btnMapFavourites"
        Me.btnMapFavourites.Size = New System.Drawing.Size(128, 131)
        Me.btnMapFavourites.TabIndex = 75
        Me.btnMapFavourites.Tag = "Navigation"
        Me.btnMapFavourites.Text = "MAP Favorites"
        Me.btnMapFavourites.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMapFavourites.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMapFavourites, "Quick access to the Biggerplate and Maps for That")
        Me.btnMapFavourites.UseVisualStyleBackColor = True
        '
        'btnMapShader
        '
        Me.btnMapShader.FlatAppearance.BorderSize = 2
        Me.btnMapShader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMapShader.Image = My.Resources.Resources.Map_Shader_32_New
        Me.btnMapShader.Location = New System.Drawing.Point(1364, 146)
        Me.btnMapShader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapShader.Name = "btnMapShader"
        Me.btnMapShader.Size = New System.Drawing.Size(128, 131)
        Me.btnMapShader.TabIndex = 76
        Me.btnMapShader.Tag = "Map Actions"
        Me.btnMapShader.Text = "Map Shader"
        Me.btnMapShader.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMapShader.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMapShader, "Automatically shade the Map Topics based")
        Me.btnMapShader.UseVisualStyleBackColor = True
        '
        'btnMapSnap
        '
        Me.btnMapSnap.FlatAppearance.BorderSize = 2
        Me.btnMapSnap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMapSnap.Image = My.Resources.Resources.Map_Snap_32
        Me.btnMapSnap.Location = New System.Drawing.Point(4, 287)
        Me.btnMapSnap.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapSnap.Name = "btnMapSnap"
        Me.btnMapSnap.Size = New System.Drawing.Size(128, 131)
        Me.btnMapSnap.TabIndex = 77
        Me.btnMapSnap.Tag = "Map Actions"
        Me.btnMapSnap.Text = "Map Snap"
        Me.btnMapSnap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMapSnap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMapSnap, "Creates a 'snap' of the current Map and stores a copy in the")
        Me.btnMapSnap.UseVisualStyleBackColor = True
        '
        'btnMapSweep
        '
        Me.btnMapSweep.FlatAppearance.BorderSize = 2
        Me.btnMapSweep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMapSweep.Image = My.Resources.Resources.Map_Sweep_32_New
        Me.btnMapSweep.Location = New System.Drawing.Point(140, 287)
        Me.btnMapSweep.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapSweep.Name = "btnMapSweep"
        Me.btnMapSweep.Size = New System.Drawing.Size(128, 131)
        Me.btnMapSweep.TabIndex = 78
        Me.btnMapSweep.Tag = "Map Actions"
        Me.btnMapSweep.Text = "Map Sweep"
        Me.btnMapSweep.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMapSweep.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMapSweep, "Sweep the current Map cleaning (deleting) Topic elements")
        Me.btnMapSweep.UseVisualStyleBackColor = True
        '
        'btnMapTracker
        '
        Me.btnMapTracker.FlatAppearance.BorderSize = 2
        Me.btnMapTracker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMapTracker.Image = My.Resources.Resources.Map_Tracker_32_New
        Me.btnMapTracker.Location = New System.Drawing.Point(276, 287)
        Me.btnMapTracker.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapTracker.Name = "btnMapTracker"
        Me.btnMapTracker.Size = New System.Drawing.Size(128, 131)
        Me.btnMapTracker.TabIndex = 79
        Me.btnMapTracker.Tag = "Navigation"
        Me.btnMapTracker.Text = "Map Tracker"
        Me.btnMapTracker.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMapTracker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMapTracker, "Sets the current Topic as the Home Topic for")
        Me.btnMapTracker.UseVisualStyleBackColor = True
        '
        'btnMoveTaskStartDate
        '
        Me.btnMoveTaskStartDate.FlatAppearance.BorderSize = 2
        Me.btnMoveTaskStartDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveTaskStartDate.Image = My.Resources.Resources.Move_Task_Start_Date_32_New
        Me.btnMoveTaskStartDate.Location = New System.Drawing.Point(412, 287)
        Me.btnMoveTaskStartDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMoveTaskStartDate.Name = "btnMoveTaskStartDate"
        Me.btnMoveTaskStartDate.Size = New System.Drawing.Size(128, 131)
        Me.btnMoveTaskStartDate.TabIndex = 80
        Me.btnMoveTaskStartDate.Tag = "Topic Actions"
        Me.btnMoveTaskStartDate.Text = "Move Task Start Date"
        Me.btnMoveTaskStartDate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMoveTaskStartDate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMoveTaskStartDate, "Enables the moving of all Task Start Dates")
        Me.btnMoveTaskStartDate.UseVisualStyleBackColor = True
        '
        'btnMultiFileLinker
        '
        Me.btnMultiFileLinker.FlatAppearance.BorderSize = 2
        Me.btnMultiFileLinker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMultiFileLinker.Image = My.Resources.Resources.Multi_File_Link_32_New
        Me.btnMultiFileLinker.Location = New System.Drawing.Point(548, 287)
        Me.btnMultiFileLinker.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMultiFileLinker.Name = "btnMultiFileLinker"
        Me.btnMultiFileLinker.Size = New System.Drawing.Size(128, 131)
        Me.btnMultiFileLinker.TabIndex = 81
        Me.btnMultiFileLinker.Tag = "Linking"
        Me.btnMultiFileLinker.Text = "Multi-File Linker"
        Me.btnMultiFileLinker.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMultiFileLinker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMultiFileLinker, "Quickly Hyperlink/Attach multiple files to the")
        Me.btnMultiFileLinker.UseVisualStyleBackColor = True
        '
        'btnOutMap
        '
        Me.btnOutMap.FlatAppearance.BorderSize = 2
        Me.btnOutMap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutMap.Image = My.Resources.Resources.OutMap_32
        Me.btnOutMap.Location = New System.Drawing.Point(684, 287)
        Me.btnOutMap.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOutMap.Name = "btnOutMap"
        Me.btnOutMap.Size = New System.Drawing.Size(128, 131)
        Me.btnOutMap.TabIndex = 105
        Me.btnOutMap.Tag = "Exports"
        Me.btnOutMap.Text = "Outlook Mail Map"
        Me.btnOutMap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutMap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnOutMap, "Outlook Mail Map imports e-mails from your Microsoft Outlook")
        Me.btnOutMap.UseVisualStyleBackColor = True
        '
        'btnPropertyClipboard
        '
        Me.btnPropertyClipboard.FlatAppearance.BorderSize = 2
        Me.btnPropertyClipboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyClipboard.Image = My.Resources.Resources.Property_Clipboard_32_New
        Me.btnPropertyClipboard.Location = New System.Drawing.Point(820, 287)
        Me.btnPropertyClipboard.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPropertyClipboard.Name = "btnPropertyClipboard"
        Me.btnPropertyClipboard.Size = New System.Drawing.Size(128, 131)
        Me.btnPropertyClipboard.TabIndex = 82
        Me.btnPropertyClipboard.Tag = "Topic Properties"
        Me.btnPropertyClipboard.Text = "Property Clipboard"
        Me.btnPropertyClipboard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPropertyClipboard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnPropertyClipboard, "Copy Custom Properties including Autocalc")
        Me.btnPropertyClipboard.UseVisualStyleBackColor = True
        '
        'btnPropertyManager
        '
        Me.btnPropertyManager.FlatAppearance.BorderSize = 2
        Me.btnPropertyManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyManager.Image = My.Resources.Resources.Property_Manager_32
        Me.btnPropertyManager.Location = New System.Drawing.Point(956, 287)
        Me.btnPropertyManager.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPropertyManager.Name = "btnPropertyManager"
        Me.btnPropertyManager.Size = New System.Drawing.Size(128, 131)
        Me.btnPropertyManager.TabIndex = 107
        Me.btnPropertyManager.Tag = "Topic Properties"
        Me.btnPropertyManager.Text = "Property Manager"
        Me.btnPropertyManager.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPropertyManager.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnPropertyManager, "Manage Topic Properties in your Map.")
        Me.btnPropertyManager.UseVisualStyleBackColor = True
        '
        'btnPropertyRenamer
        '
        Me.btnPropertyRenamer.FlatAppearance.BorderSize = 2
        Me.btnPropertyRenamer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyRenamer.Image = My.Resources.Resources.Property_Renamer_32_New
        Me.btnPropertyRenamer.Location = New System.Drawing.Point(1092, 287)
        Me.btnPropertyRenamer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPropertyRenamer.Name = "btnPropertyRenamer"
        Me.btnPropertyRenamer.Size = New System.Drawing.Size(128, 131)
        Me.btnPropertyRenamer.TabIndex = 83
        Me.btnPropertyRenamer.Tag = "Topic Properties"
        Me.btnPropertyRenamer.Text = "Property Renamer"
        Me.btnPropertyRenamer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPropertyRenamer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnPropertyRenamer, "Enables the renaming of Topic Properties across the Map.")
        Me.btnPropertyRenamer.UseVisualStyleBackColor = True
        Me.btnPropertyRenamer.Visible = False
        '
        'btnQuickPdf
        '
        Me.btnQuickPdf.FlatAppearance.BorderSize = 2
        Me.btnQuickPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuickPdf.Image = My.Resources.Resources.Quick_PDF_32
        Me.btnQuickPdf.Location = New System.Drawing.Point(1228, 287)
        Me.btnQuickPdf.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnQuickPdf.Name = "btnQuickPdf"
        Me.btnQuickPdf.Size = New System.Drawing.Size(128, 131)
        Me.btnQuickPdf.TabIndex = 84
        Me.btnQuickPdf.Tag = "Exports"
        Me.btnQuickPdf.Text = "Quick PDF"
        Me.btnQuickPdf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnQuickPdf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnQuickPdf, "Save your current Map as a PDF file for quick sharing.")
        Me.btnQuickPdf.UseVisualStyleBackColor = True
        '
        'btnQuickSort
        '
        Me.btnQuickSort.FlatAppearance.BorderSize = 2
        Me.btnQuickSort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuickSort.Image = My.Resources.Resources.Quick_Sort_32_New
        Me.btnQuickSort.Location = New System.Drawing.Point(1364, 287)
        Me.btnQuickSort.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnQuickSort.Name = "btnQuickSort"
        Me.btnQuickSort.Size = New System.Drawing.Size(128, 131)
        Me.btnQuickSort.TabIndex = 85
        Me.btnQuickSort.Tag = "Topic Actions"
        Me.btnQuickSort.Text = "Quick Sort"
        Me.btnQuickSort.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnQuickSort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnQuickSort, "Sort the first int_Level of Sub-Topics of the selected")
        Me.btnQuickSort.UseVisualStyleBackColor = True
        '
        'btnQuickTask
        '
        Me.btnQuickTask.FlatAppearance.BorderSize = 2
        Me.btnQuickTask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuickTask.Image = My.Resources.Resources.Quick_Task_32_New
        Me.btnQuickTask.Location = New System.Drawing.Point(4, 428)
        Me.btnQuickTask.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnQuickTask.Name = "btnQuickTask"
        Me.btnQuickTask.Size = New System.Drawing.Size(128, 131)
        Me.btnQuickTask.TabIndex = 86
        Me.btnQuickTask.Tag = "Topic Actions"
        Me.btnQuickTask.Text = "Quick Task"
        Me.btnQuickTask.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnQuickTask.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnQuickTask, "Insert a New Sub-Topic with predefined Task")
        Me.btnQuickTask.UseVisualStyleBackColor = True
        '
        'btnResizeTopicImages
        '
        Me.btnResizeTopicImages.FlatAppearance.BorderSize = 2
        Me.btnResizeTopicImages.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResizeTopicImages.Image = My.Resources.Resources.Resize_Images_32_New
        Me.btnResizeTopicImages.Location = New System.Drawing.Point(140, 428)
        Me.btnResizeTopicImages.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnResizeTopicImages.Name = "btnResizeTopicImages"
        Me.btnResizeTopicImages.Size = New System.Drawing.Size(128, 131)
        Me.btnResizeTopicImages.TabIndex = 87
        Me.btnResizeTopicImages.Tag = "Topic Actions"
        Me.btnResizeTopicImages.Text = "Re-Size Topic Images"
        Me.btnResizeTopicImages.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnResizeTopicImages.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnResizeTopicImages, "Resizes the Images on selected Topics to a predefined")
        Me.btnResizeTopicImages.UseVisualStyleBackColor = True
        '
        'btnSelectByLevel
        '
        Me.btnSelectByLevel.FlatAppearance.BorderSize = 2
        Me.btnSelectByLevel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectByLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectByLevel.Image = My.Resources.Resources.TopicLevelSelect_32
        Me.btnSelectByLevel.Location = New System.Drawing.Point(276, 428)
        Me.btnSelectByLevel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSelectByLevel.Name = "btnSelectByLevel"
        Me.btnSelectByLevel.Size = New System.Drawing.Size(128, 131)
        Me.btnSelectByLevel.TabIndex = 109
        Me.btnSelectByLevel.Tag = "Topic Actions"
        Me.btnSelectByLevel.Text = "Select Topic by Level"
        Me.btnSelectByLevel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSelectByLevel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSelectByLevel, "Select Map Topics by their level in the Map hierarchy")
        Me.btnSelectByLevel.UseVisualStyleBackColor = True
        '
        'btnSendToLinkedMaps
        '
        Me.btnSendToLinkedMaps.FlatAppearance.BorderSize = 2
        Me.btnSendToLinkedMaps.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendToLinkedMaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendToLinkedMaps.Image = My.Resources.Resources.Linked_Maps_32_New
        Me.btnSendToLinkedMaps.Location = New System.Drawing.Point(412, 428)
        Me.btnSendToLinkedMaps.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSendToLinkedMaps.Name = "btnSendToLinkedMaps"
        Me.btnSendToLinkedMaps.Size = New System.Drawing.Size(128, 131)
        Me.btnSendToLinkedMaps.TabIndex = 88
        Me.btnSendToLinkedMaps.Tag = "Linking"
        Me.btnSendToLinkedMaps.Text = "SendTo Linked Maps"
        Me.btnSendToLinkedMaps.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSendToLinkedMaps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSendToLinkedMaps, "Create multiple linked Maps from tagged Topics")
        Me.btnSendToLinkedMaps.UseVisualStyleBackColor = True
        '
        'btnMultiDependency
        '
        Me.btnMultiDependency.FlatAppearance.BorderSize = 2
        Me.btnMultiDependency.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMultiDependency.Image = My.Resources.Resources.Set_Multiple_Dependencies_3
        Me.btnMultiDependency.Location = New System.Drawing.Point(548, 428)
        Me.btnMultiDependency.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMultiDependency.Name = "btnMultiDependency"
        Me.btnMultiDependency.Size = New System.Drawing.Size(128, 131)
        Me.btnMultiDependency.TabIndex = 89
        Me.btnMultiDependency.Tag = "Topic Actions"
        Me.btnMultiDependency.Text = "Set Multi Dependency"
        Me.btnMultiDependency.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMultiDependency.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnMultiDependency, "Set one to many Dependencies for the selected Topic.")
        Me.btnMultiDependency.UseVisualStyleBackColor = True
        '
        'btnShowProperties
        '
        Me.btnShowProperties.FlatAppearance.BorderSize = 2
        Me.btnShowProperties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowProperties.Image = My.Resources.Resources.Show_Properties_32_New
        Me.btnShowProperties.Location = New System.Drawing.Point(684, 428)
        Me.btnShowProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnShowProperties.Name = "btnShowProperties"
        Me.btnShowProperties.Size = New System.Drawing.Size(128, 131)
        Me.btnShowProperties.TabIndex = 90
        Me.btnShowProperties.Tag = "Show Hide"
        Me.btnShowProperties.Text = "Show/Hide Properties"
        Me.btnShowProperties.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnShowProperties.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnShowProperties, "Show or hide the Properties on Topic")
        Me.btnShowProperties.UseVisualStyleBackColor = True
        '
        'btnSortByProperty
        '
        Me.btnSortByProperty.FlatAppearance.BorderSize = 2
        Me.btnSortByProperty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSortByProperty.Image = My.Resources.Resources.SortByProperty_32
        Me.btnSortByProperty.Location = New System.Drawing.Point(820, 428)
        Me.btnSortByProperty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSortByProperty.Name = "btnSortByProperty"
        Me.btnSortByProperty.Size = New System.Drawing.Size(128, 131)
        Me.btnSortByProperty.TabIndex = 91
        Me.btnSortByProperty.Tag = "Topic Properties"
        Me.btnSortByProperty.Text = "Sort By Property"
        Me.btnSortByProperty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSortByProperty.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSortByProperty, "Enables the sorting of Map Topics based on a Property Value.")
        Me.btnSortByProperty.UseVisualStyleBackColor = True
        '
        'btnSplitTopic
        '
        Me.btnSplitTopic.FlatAppearance.BorderSize = 2
        Me.btnSplitTopic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSplitTopic.Image = My.Resources.Resources.Split_Topic_32
        Me.btnSplitTopic.Location = New System.Drawing.Point(956, 428)
        Me.btnSplitTopic.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSplitTopic.Name = "btnSplitTopic"
        Me.btnSplitTopic.Size = New System.Drawing.Size(128, 131)
        Me.btnSplitTopic.TabIndex = 92
        Me.btnSplitTopic.Tag = "Topic Actions"
        Me.btnSplitTopic.Text = "Split Topic by Delimiter"
        Me.btnSplitTopic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSplitTopic.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSplitTopic, "Split the text of the selected Topic based on a predefined delimiter.")
        Me.btnSplitTopic.UseVisualStyleBackColor = True
        '
        'btnSubTopicsToMarkers
        '
        Me.btnSubTopicsToMarkers.FlatAppearance.BorderSize = 2
        Me.btnSubTopicsToMarkers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubTopicsToMarkers.Image = My.Resources.Resources.BW_Topic2Marker_32
        Me.btnSubTopicsToMarkers.Location = New System.Drawing.Point(1092, 428)
        Me.btnSubTopicsToMarkers.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSubTopicsToMarkers.Name = "btnSubTopicsToMarkers"
        Me.btnSubTopicsToMarkers.Size = New System.Drawing.Size(128, 131)
        Me.btnSubTopicsToMarkers.TabIndex = 93
        Me.btnSubTopicsToMarkers.Tag = "Topic Actions"
        Me.btnSubTopicsToMarkers.Text = "Sub-Topics to Markers"
        Me.btnSubTopicsToMarkers.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSubTopicsToMarkers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSubTopicsToMarkers, "Create a Map Marker Group and Markers from")
        Me.btnSubTopicsToMarkers.UseVisualStyleBackColor = True
        '
        'btnSubTopicsToNotes
        '
        Me.btnSubTopicsToNotes.FlatAppearance.BorderSize = 2
        Me.btnSubTopicsToNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubTopicsToNotes.Image = My.Resources.Resources.Topic_To_Notes_32_New
        Me.btnSubTopicsToNotes.Location = New System.Drawing.Point(1228, 428)
        Me.btnSubTopicsToNotes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSubTopicsToNotes.Name = "btnSubTopicsToNotes"
        Me.btnSubTopicsToNotes.Size = New System.Drawing.Size(128, 131)
        Me.btnSubTopicsToNotes.TabIndex = 94
        Me.btnSubTopicsToNotes.Tag = "Topic Actions"
        Me.btnSubTopicsToNotes.Text = "Sub-Topics to Notes"
        Me.btnSubTopicsToNotes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSubTopicsToNotes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSubTopicsToNotes, "Convert and insert the Sub-Topics of the selected")
        Me.btnSubTopicsToNotes.UseVisualStyleBackColor = True
        '
        'btnSumOfTopics
        '
        Me.btnSumOfTopics.FlatAppearance.BorderSize = 2
        Me.btnSumOfTopics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumOfTopics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSumOfTopics.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSumOfTopics.Image = My.Resources.Resources.Sum_Topics_32_New
        Me.btnSumOfTopics.Location = New System.Drawing.Point(1364, 428)
        Me.btnSumOfTopics.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSumOfTopics.Name = "btnSumOfTopics"
        Me.btnSumOfTopics.Size = New System.Drawing.Size(128, 131)
        Me.btnSumOfTopics.TabIndex = 95
        Me.btnSumOfTopics.Tag = "Math"
        Me.btnSumOfTopics.Text = "Sum of Topics"
        Me.btnSumOfTopics.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSumOfTopics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSumOfTopics, "Calculate the total of multiple selected numerical Topics")
        Me.btnSumOfTopics.UseVisualStyleBackColor = True
        '
        'btnSwitchTopicCallOut
        '
        Me.btnSwitchTopicCallOut.FlatAppearance.BorderSize = 2
        Me.btnSwitchTopicCallOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwitchTopicCallOut.Image = My.Resources.Resources.Topic_CallOut_32_New
        Me.btnSwitchTopicCallOut.Location = New System.Drawing.Point(4, 569)
        Me.btnSwitchTopicCallOut.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSwitchTopicCallOut.Name = "btnSwitchTopicCallOut"
        Me.btnSwitchTopicCallOut.Size = New System.Drawing.Size(128, 131)
        Me.btnSwitchTopicCallOut.TabIndex = 96
        Me.btnSwitchTopicCallOut.Tag = "Topic Actions"
        Me.btnSwitchTopicCallOut.Text = "Switch Topic To Call-Out"
        Me.btnSwitchTopicCallOut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSwitchTopicCallOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnSwitchTopicCallOut, "Switches the selected item from Topic")
        Me.btnSwitchTopicCallOut.UseVisualStyleBackColor = True
        '
        'btnTaskPainter
        '
        Me.btnTaskPainter.FlatAppearance.BorderSize = 2
        Me.btnTaskPainter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaskPainter.Image = My.Resources.Resources.Task_Painter_32_New
        Me.btnTaskPainter.Location = New System.Drawing.Point(140, 569)
        Me.btnTaskPainter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTaskPainter.Name = "btnTaskPainter"
        Me.btnTaskPainter.Size = New System.Drawing.Size(128, 131)
        Me.btnTaskPainter.TabIndex = 97
        Me.btnTaskPainter.Tag = "Topic Actions"
        Me.btnTaskPainter.Text = "Task Painter"
        Me.btnTaskPainter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTaskPainter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnTaskPainter, "Copies Task attributes from the selected Topic to another Topic.")
        Me.btnTaskPainter.UseVisualStyleBackColor = True
        '
        'btnConfigureTaskPanes
        '
        Me.btnConfigureTaskPanes.FlatAppearance.BorderSize = 2
        Me.btnConfigureTaskPanes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigureTaskPanes.Image = My.Resources.Resources.Task_Pane_View_32_New
        Me.btnConfigureTaskPanes.Location = New System.Drawing.Point(276, 569)
        Me.btnConfigureTaskPanes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnConfigureTaskPanes.Name = "btnConfigureTaskPanes"
        Me.btnConfigureTaskPanes.Size = New System.Drawing.Size(128, 131)
        Me.btnConfigureTaskPanes.TabIndex = 98
        Me.btnConfigureTaskPanes.Tag = "Show Hide"
        Me.btnConfigureTaskPanes.Text = "Task Panes"
        Me.btnConfigureTaskPanes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConfigureTaskPanes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnConfigureTaskPanes, "Enables individual Task Panes to be made visible/invisible.")
        Me.btnConfigureTaskPanes.UseVisualStyleBackColor = True
        '
        'btnTopicAudioNote
        '
        Me.btnTopicAudioNote.FlatAppearance.BorderSize = 2
        Me.btnTopicAudioNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopicAudioNote.Image = My.Resources.Resources.TopicAudioNote32
        Me.btnTopicAudioNote.Location = New System.Drawing.Point(412, 569)
        Me.btnTopicAudioNote.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTopicAudioNote.Name = "btnTopicAudioNote"
        Me.btnTopicAudioNote.Size = New System.Drawing.Size(128, 131)
        Me.btnTopicAudioNote.TabIndex = 110
        Me.btnTopicAudioNote.Tag = "Show Hide"
        Me.btnTopicAudioNote.Text = "Topic Audio Note"
        Me.btnTopicAudioNote.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTopicAudioNote.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnTopicAudioNote, "Record an audio note which is attached to the current Map Topic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as an attachment tha" & _
        "t can be replayed using the default media player.")
        Me.btnTopicAudioNote.UseVisualStyleBackColor = True
        '
        'btnTopicCalculator
        '
        Me.btnTopicCalculator.FlatAppearance.BorderSize = 2
        Me.btnTopicCalculator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopicCalculator.Image = My.Resources.Resources.Topic_Calculator_32_New
        Me.btnTopicCalculator.Location = New System.Drawing.Point(548, 569)
        Me.btnTopicCalculator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTopicCalculator.Name = "btnTopicCalculator"
        Me.btnTopicCalculator.Size = New System.Drawing.Size(128, 131)
        Me.btnTopicCalculator.TabIndex = 99
        Me.btnTopicCalculator.Tag = "Math"
        Me.btnTopicCalculator.Text = "Topic Calculator"
        Me.btnTopicCalculator.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTopicCalculator.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnTopicCalculator, "Perform basic calculations or common conversions")
        Me.btnTopicCalculator.UseVisualStyleBackColor = True
        '
        'btnTopicCount
        '
        Me.btnTopicCount.FlatAppearance.BorderSize = 2
        Me.btnTopicCount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopicCount.Image = My.Resources.Resources.Count_Topics_32
        Me.btnTopicCount.Location = New System.Drawing.Point(684, 569)
        Me.btnTopicCount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTopicCount.Name = "btnTopicCount"
        Me.btnTopicCount.Size = New System.Drawing.Size(128, 131)
        Me.btnTopicCount.TabIndex = 54
        Me.btnTopicCount.Tag = "Topic Actions"
        Me.btnTopicCount.Text = "Topic Count"
        Me.btnTopicCount.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTopicCount.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnTopicCount, "Count the Child and Descendant Topics in the current Topic Tree.")
        Me.btnTopicCount.UseVisualStyleBackColor = True
        '
        'btntopicToDate
        '
        Me.btntopicToDate.FlatAppearance.BorderSize = 2
        Me.btntopicToDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btntopicToDate.Image = My.Resources.Resources.Topic_To_Date_32_New
        Me.btntopicToDate.Location = New System.Drawing.Point(820, 569)
        Me.btntopicToDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btntopicToDate.Name = "btntopicToDate"
        Me.btntopicToDate.Size = New System.Drawing.Size(128, 131)
        Me.btntopicToDate.TabIndex = 100
        Me.btntopicToDate.Tag = "Topic Actions"
        Me.btntopicToDate.Text = "Topic(s) to Date"
        Me.btntopicToDate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btntopicToDate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btntopicToDate, "Insert the Date and Time into the selected Topic.")
        Me.btntopicToDate.UseVisualStyleBackColor = True
        '
        'btnTopicDuplicator
        '
        Me.btnTopicDuplicator.FlatAppearance.BorderSize = 2
        Me.btnTopicDuplicator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopicDuplicator.Image = My.Resources.Resources.TopicDuplicator_32
        Me.btnTopicDuplicator.Location = New System.Drawing.Point(956, 569)
        Me.btnTopicDuplicator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTopicDuplicator.Name = "btnTopicDuplicator"
        Me.btnTopicDuplicator.Size = New System.Drawing.Size(128, 131)
        Me.btnTopicDuplicator.TabIndex = 106
        Me.btnTopicDuplicator.Tag = "Topic Actions"
        Me.btnTopicDuplicator.Text = "Topic Duplicator"
        Me.btnTopicDuplicator.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTopicDuplicator.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnTopicDuplicator, "Create multiple copies of the selected Topic.")
        Me.btnTopicDuplicator.UseVisualStyleBackColor = True
        '
        'btnTopicLinker
        '
        Me.btnTopicLinker.FlatAppearance.BorderSize = 2
        Me.btnTopicLinker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopicLinker.Image = My.Resources.Resources.Topic_To_Topic_32_New
    End Sub

End Class
End Namespace
