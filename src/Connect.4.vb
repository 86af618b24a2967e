' Handles ribbon commands for the add-in. Most commands come as a pair: a Click handler runs the
' feature, and an UpdateState handler is called by the host to set the enabled and checked flags
' through ByRef parameters. Nearly all handlers read the shared OMapMm application object, its
' active document and that document's primary selection. Several Click handlers open a dialog
' placed by NewFormScreenPosition, pass its control values to a feature module on OK, and close
' and dispose it otherwise. The media player toggle and its state handlers share one user setting
' and mirror it on a task pane button colour.
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Environment
Imports System.Xml.XPath
Imports System.Windows
Imports System.Windows.Forms
Imports System.IO
Imports Extensibility
Imports System.Runtime.InteropServices
Imports Mindjet.MindManager
Imports MAPforMindManager.Helpers
Partial Public Class Connect


    ''' <summary>
    ''' Copies hyperlinks and attachments from the sub-topics of the selected primary topic onto
    ''' that topic, and removes the copied originals when bool_Remove is set. The two flags are
    ''' handled independently, so hyperlinks are always processed before attachments when both are
    ''' requested.
    ''' </summary>
    Public Shared Sub RollUp_Hyperlinks_Attachments(ByRef bool_Hyperlinks As Boolean, ByRef bool_Attachments As Boolean, ByRef bool_Remove As Boolean)
        If bool_Hyperlinks = True Then
            Dim ParentTopic As Mindjet.MindManager.Interop.Topic
            ' The primary topic is read once. New hyperlinks are added to it while its sub-topics
            ' are enumerated, which leaves the sub-topic collection being iterated unchanged.
            ParentTopic = OMapMm.ActiveDocument.Selection.PrimaryTopic
            For Each subTopic As Mindjet.MindManager.Interop.Topic In ParentTopic.SubTopics(False)
                If subTopic.Hyperlinks.Count > 0 Then
                    ' Reset for each sub-topic, so a failed copy only protects that sub-topic's
                    ' own links from removal.
                    Dim copyFailed As Boolean = False
                    ' A failing link shows the exception text and the loop continues with the next
                    ' link, so one bad link does not stop the rest from being copied.
                    For Each sourceLink As Mindjet.MindManager.Interop.Hyperlink In subTopic.Hyperlinks
                        Try
                            Dim sourceNewLink As Mindjet.MindManager.Interop.Hyperlink
                            ' A link with an empty address becomes a link to the active document's
                            ' own file, taken from FullName.
                            If sourceLink.Address <> "" Then
                                sourceNewLink = ParentTopic.Hyperlinks.AddHyperlink(sourceLink.Address)
                            Else
                                sourceNewLink = ParentTopic.Hyperlinks.AddHyperlink(OMapMm.ActiveDocument.FullName)
                            End If

                            ' Optional string properties are copied only when non-empty, so the
                            ' new link's defaults stay in place for blanks. Absolute, MapLinkType
                            ' and SourceFileHandling are copied unconditionally.
                            If (sourceLink.Title.Length > 0) Then
                                sourceNewLink.Title = sourceLink.Title
                            End If
                            sourceNewLink.Absolute = sourceLink.Absolute
                            If (sourceLink.Arguments.Length > 0) Then
                                sourceNewLink.Arguments = sourceLink.Arguments
                            End If
                            If (sourceLink.Bookmark.Length > 0) Then
                                sourceNewLink.Bookmark = sourceLink.Bookmark
                            End If
                            sourceNewLink.MapLinkType = sourceLink.MapLinkType
                            sourceNewLink.SourceFileHandling = sourceLink.SourceFileHandling
                            If (sourceLink.Target.Length > 0) Then
                                sourceNewLink.Target = sourceLink.Target
                            End If
                            If (sourceLink.TextToDisplay.Length > 0) Then
                                sourceNewLink.TextToDisplay = sourceLink.TextToDisplay
                            End If

                            If (sourceLink.TopicBookmarkGuid.Length > 0) Then
                                sourceNewLink.TopicBookmarkGuid = sourceLink.TopicBookmarkGuid
                            End If
                            If (sourceLink.TopicBookmarkName.Length > 0) Then
                                sourceNewLink.TopicBookmarkName = sourceLink.TopicBookmarkName
                            End If
                            If (sourceLink.TopicLabel.Length > 0) Then
                                sourceNewLink.TopicLabel = sourceLink.TopicLabel
                            End If
                            If (sourceLink.TopicLabelGuid.Length > 0) Then
                                sourceNewLink.TopicLabelGuid = sourceLink.TopicLabelGuid
                            End If
                            If (sourceLink.TopicLabelName.Length > 0) Then
                                sourceNewLink.TopicLabelName = sourceLink.TopicLabelName
                            End If

                        Catch ex As Exception
                            copyFailed = True
                            MsgBox(ex.ToString)
                        End Try
                    Next

                    ' Source links are removed only after every link on this sub-topic has been
                    ' copied, and they are kept if any copy raised an error above.
                    If bool_Remove = True AndAlso Not copyFailed Then
                        'Remove all source Hyperlinks (if required)
                        For i As Integer = 1 To subTopic.Hyperlinks.Count
                            ' The loop bound is read once at the start, and index 1 is removed on
                            ' every pass because the collection shifts down after each removal.
                            ' With 3 links, the loop runs three times and removes the items that
                            ' were at positions 1, 2 and 3.
                            subTopic.Hyperlinks.Remove(1)
                        Next
                    End If
                End If
            Next
        End If


        ' Attachments are copied by writing each one to a file in str_GeneralTempFolder and then
        ' attaching that file to the primary topic.
        If bool_Attachments = True Then
            'Read all of the sub-topic Attachments and write them to the Primary Topic (then delete any source Attachments as required)
            Dim ParentTopic As Mindjet.MindManager.Interop.Topic
            ParentTopic = OMapMm.ActiveDocument.Selection.PrimaryTopic
            For Each subTopic As Mindjet.MindManager.Interop.Topic In ParentTopic.SubTopics(False)
                'Read all sub-topic Attachments
                If subTopic.Attachments.Count > 0 Then
                    ' Each attachment is saved and re-attached before the next one is saved. Two
                    ' attachments with the same file name therefore reuse the temp path without
                    ' losing either copy.
                    For Each subTopicAttachment As Mindjet.MindManager.Interop.Attachment In subTopic.Attachments
                        'Write all source Attachments to a temp folder
                        Dim subTopicAttachmentPath As String = str_GeneralTempFolder + "\" + subTopicAttachment.FileName
                        subTopicAttachment.SaveAs(subTopicAttachmentPath)

                        'Add all saved Attachments from the temp location to the selected Topic as new Attachments
                        ParentTopic.Attachments.Add(subTopicAttachmentPath)
                    Next
                End If

                ' Removal uses the same fixed-count, always-index-1 pattern as the hyperlink
                ' removal above.
                If bool_Remove = True Then
                    'Remove all source Attachments as required
                    For i As Integer = 1 To subTopic.Attachments.Count
                        'Remove all Attachments
                        subTopic.Attachments.Remove(1)
                    Next
                End If

                'Now clean the Temp Folder
                For Each str_File As String In Directory.GetFiles(str_GeneralTempFolder)
                    ' Every file in the temp folder is deleted after each sub-topic, not only the
                    ' files written here.
                    File.Delete(str_File)
                Next
            Next
        End If

    End Sub


    '******************************************* Link Roll-Up Attachments / Hyperlinks
    Public Shared Sub cmd_LinkRollUp_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_LinkRollUp.UpdateState
        ' Flags recording whether any sub-topic carries at least one hyperlink or attachment. They
        ' start False, so the command stays disabled when no sub-topic carries a hyperlink or an
        ' attachment.
        Dim b_Attachments As Boolean = False
        Dim b_Hyperlinks As Boolean = False

        ' The command is enabled only when a map is open, a topic is the primary selection, and at
        ' least one of its sub-topics has a hyperlink or an attachment. Every other branch
        ' disables it.
        If M_MapHelpers.F_MapOpen = True Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' The sub-topic count is checked first, so the scan below never runs on a topic
                ' without children.
                If OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then 'Check that we have some sub-topics to process
                    For Each LinkTopic As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False)
                        If LinkTopic.Hyperlinks.Count > 0 Then
                            b_Hyperlinks = True
                        End If
                        If LinkTopic.Attachments.Count > 0 Then
                            b_Attachments = True
                        End If
                    Next

                    'Process earlier result to verify whether to enable command or not.
                    If b_Hyperlinks = True Or b_Attachments = True Then
                        ' A single sub-topic with one attachment and no hyperlinks is enough to
                        ' enable the command.
                        pEnabled = True
                    Else
                        pEnabled = False
                    End If
                Else
                    pEnabled = False
                End If
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub


    ''' <summary>
    ''' Opens the audio note form without blocking the host, so the form stays open while the user
    ''' keeps working in the map.
    ''' </summary>
    Public Shared Sub cmd_TopicAudioNote_Click() Handles cmd_TopicAudioNote.Click
        Dim f_TopicAudioNote As New F_TopicAudioNote1
        f_TopicAudioNote.Location = NewFormScreenPosition(f_TopicAudioNote)
        f_TopicAudioNote.Show()
    End Sub

    ''' <summary>
    ''' Enabled only when a map is open and a topic is the primary selection.
    ''' </summary>
    Public Shared Sub cmd_TopicAudioNote_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicAudioNote.UpdateState
        If M_MapHelpers.F_MapOpen = True Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub


    '******************************* My Map Properties Commands *******************************
    Public Shared Sub cmd_PropertyManager_Click() Handles cmd_PropertyManager.Click
        ' Opens the property manager modally only when a map is open and F_PropertyMapOpen reports
        ' true. Otherwise an error box explains why nothing opened.
        If M_MapHelpers.F_MapOpen Then
            If M_MapHelpers.F_PropertyMapOpen Then
                Dim f_PropertyManager_1 As New F_PropertyManager
                f_PropertyManager_1.Location = NewFormScreenPosition(f_PropertyManager_1)
                f_PropertyManager_1.ShowDialog()
            Else
                MsgBox("There are no Properties in the in the current Map to manage.", MsgBoxStyle.Critical, "Property Manager Error!")
            End If
        Else
            MsgBox("You do not have any Properties in the current Map to manage.", MsgBoxStyle.Critical, "Property Manager Error!")
        End If
    End Sub


    ''' <summary>
    ''' Scans every topic in the active document and enables the command as soon as one topic has a
    ''' custom-properties data container.
    ''' </summary>
    Public Shared Sub cmd_PropertyManager_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_PropertyManager.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            For Each tpc As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics, True)
                If tpc.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    pEnabled = True
                    ' The scan stops at the first match, so its cost depends on where the first
                    ' topic with properties sits in the range.
                    Exit For
                End If
            Next
        Else
            pEnabled = False
        End If
    End Sub

    '******************************************* My Map Properties Commands ends here

    Public Shared Sub cmd_TopicPrefix_Click() Handles cmd_TopicPrefix.Click
        ' The prefix text, the style index, the number of topics and the selection checkbox state
        ' are read from the dialog only after it closes with OK.
        If M_MapHelpers.F_MapOpen = True Then
            Dim f_TopicPrefix As New F_TopicPrefix
            f_TopicPrefix.Location = NewFormScreenPosition(f_TopicPrefix)
            If f_TopicPrefix.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                M_TopicPrefix.InitiateTopicPrefix(f_TopicPrefix.txtPrefix.Text, f_TopicPrefix.cboPrefixStyle.SelectedIndex, f_TopicPrefix.nupNumberOfTopics.Value, f_TopicPrefix.cbxSelection.CheckState)
            Else
                ' Cancel or any other result closes and disposes the dialog without changing the
                ' map.
                f_TopicPrefix.Close()
                f_TopicPrefix.Dispose()
            End If
        Else
            MsgBox("You do not have an open Map to Prefix Topics.", MsgBoxStyle.Critical, "Topic Prefix Error!")
        End If
    End Sub


    ''' <summary>
    ''' With a document open, the command is enabled when a topic is the primary selection.
    ''' </summary>
    Public Shared Sub cmd_TopicPrefix_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicPrefix.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                pEnabled = True
            End If
        Else
            pEnabled = False
        End If
    End Sub


    '********************************************* Multi-Dependency Start ******************************************************
    Public Shared Sub cmd_SelectTopicByLevel_Click() Handles cmd_SelectTopicByLevel.Click
        'Start the Topic Level Selector form
        If M_MapHelpers.F_MapOpen = True Then
            Dim f_TopicLevel As New F_SelectTopicByLevel
            f_TopicLevel.Location = NewFormScreenPosition(f_TopicLevel)
            ' On OK, the chosen level, the active document and the clear-selection checkbox state
            ' go to SelectTopics.
            If f_TopicLevel.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'Initiate the selection routine.
                M_SelectByTopicLevel.SelectTopics(f_TopicLevel.nLevel.Value, OMapMm.ActiveDocument, f_TopicLevel.cbxClearSelection.CheckState)
            Else
                f_TopicLevel.Close()
                f_TopicLevel.Dispose()
            End If
        Else
            MsgBox("You do not have an open Map to select Topics.", MsgBoxStyle.Critical, "Select Topic by Level Error!")
        End If
    End Sub


    ''' <summary>
    ''' Enabled whenever at least one document is open, with no selection requirement.
    ''' </summary>
    Public Shared Sub cmd_SelectTopicByLevel_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_SelectTopicByLevel.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            pEnabled = True
        Else
            pEnabled = False
        End If
    End Sub


    ''' <summary>
    ''' The dialog's copy count is passed to TopicDuplicatorMain only when the user confirms with
    ''' OK.
    ''' </summary>
    Public Shared Sub cmd_MultiTopicCopy_Click() Handles cmd_MultiTopicCopy.Click
        Dim f_TopicCopy As New Capabilities.TopicDuplicator.f_TopicDuplicator
        f_TopicCopy.Location = NewFormScreenPosition(f_TopicCopy)
        If f_TopicCopy.ShowDialog() = DialogResult.OK Then
            Capabilities.TopicDuplicator.M_TopicDuplicator.TopicDuplicatorMain(f_TopicCopy.nNumberOfCopies.Value)
        Else
            f_TopicCopy.Close()
            f_TopicCopy.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Always enabled. Any requirement on the selection is left to the duplicator itself.
    ''' </summary>
    Public Shared Sub cmd_MultiTopicCopy_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MultiTopicCopy.UpdateState
        pEnabled = True
    End Sub


    '**************************************
    '* Output Emails to MindManager begins
    '**************************************

    Public Shared Sub cmd_OutMap_Click() Handles cmd_OutMap.Click
        ' The folder dialog is shown modally. Its result decides whether the folder lookup runs or
        ' the handler returns early.
        Dim f_This As New MAPforMindManager.Capabilities.OutMap.F_OutMap
        f_This.Location = NewFormScreenPosition(f_This)
        If f_This.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The Tag of the node last clicked (kept by the form in folderStoreID) is used as the folder key
            ' for the lookup, and the result is then read from mySelectedFolder below.
            Dim selectedNodeTag As String = MAPforMindManager.Capabilities.OutMap.M_OutMap.folderStoreID
            ' GetSubFolderByName searches oFolders for the stored key. The code below reads the
            ' match from mySelectedFolder, so this call must come before that check.
            MAPforMindManager.Capabilities.OutMap.M_OutMap.GetSubFolderByName(MAPforMindManager.Capabilities.OutMap.M_OutMap.oFolders, selectedNodeTag)
        Else
            f_This.Close()
            f_This.Dispose()
            ' Returning here means the folder path check and the processing below run only after
            ' OK.
            Exit Sub
        End If

        'Find the selected Outlook Folder in the Outlook structure
        If MAPforMindManager.Capabilities.OutMap.M_OutMap.mySelectedFolder.FullFolderPath.Length > 0 Then
            ' Processing runs only when the selected folder reports a non-empty FullFolderPath. An
            ' empty path leads to the information message instead.
            MAPforMindManager.Capabilities.OutMap.M_OutMap.ProcessSelectedOutlookFolder()
        Else
            MsgBox("There seems to be a problem with that folder.", MsgBoxStyle.Information, "Outlook Mail Map Error!")
        End If

    End Sub

    ''' <summary>
    ''' A user setting decides whether the command appears in the ribbon at all. When it is visible,
    ''' the command is enabled only if a topic is selected and a process named OUTLOOK is running.
    ''' </summary>
    Public Shared Sub cmd_OutMap_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_OutMap.UpdateState
        If My.Settings.settOutMapIsEnabledInRibbon Then
            cmd_OutMap.VisibleInRibbon = True
            If OMapMm.Documents(False).Count > 0 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ' GetProcessesByName returns every process with that name, so a count above
                    ' zero means at least one instance is running.
                    Dim IsOutlookRunning As Int32 = Process.GetProcessesByName("OUTLOOK").Count
                    If IsOutlookRunning > 0 Then
                        pEnabled = True
                    Else
                        pEnabled = False
                    End If
                Else
                    pEnabled = False
                End If
            Else
                pEnabled = False
            End If
        Else
            cmd_OutMap.VisibleInRibbon = False
        End If

    End Sub


    ''' <summary>
    ''' The new-topic form is shown modally only when a topic is selected. It is closed and disposed
    ''' whatever result it returns.
    ''' </summary>
    Public Shared Sub cmd_MediaPlayerTopic_Click() Handles cmd_MediaPlayerTopic.Click
        If F_TopicIsSelected() = True Then
            Dim f_MediaPlayerNewTopic As New Capabilities.MediaPlayer.F_MediaPlayerNewTopic
            f_MediaPlayerNewTopic.Location = NewFormScreenPosition(f_MediaPlayerNewTopic)
            If f_MediaPlayerNewTopic.ShowDialog() = DialogResult.Cancel Then
                f_MediaPlayerNewTopic.Close()
                f_MediaPlayerNewTopic.Dispose()
            Else
                f_MediaPlayerNewTopic.Close()
                f_MediaPlayerNewTopic.Dispose()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Ribbon visibility follows settMediaPlayerIsEnabledInRibbon. When visible, the command is
    ''' enabled only when a topic is the primary selection.
    ''' </summary>
    Public Shared Sub cmd_MediaPlayerTopic_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MediaPlayerTopic.UpdateState
        If My.Settings.settMediaPlayerIsEnabledInRibbon Then
            cmd_MediaPlayerTopic.VisibleInRibbon = True
            If OMapMm.Documents(False).Count > 0 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pEnabled = True
                Else
                    pEnabled = False
                End If
            Else
                pEnabled = False
            End If
        Else
            cmd_MediaPlayerTopic.VisibleInRibbon = False
        End If


        ' This part runs whatever the visibility setting is. The checked state and the task pane
        ' button colour always mirror settMediaPlayerEnabled: gold when on, ControlLightLight when
        ' off.
        If My.Settings.settMediaPlayerEnabled = True Then
            pChecked = True
            MAPforMindManager.Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.BackColor = System.Drawing.Color.Gold
        Else
            pChecked = False
            MAPforMindManager.Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.BackColor = System.Drawing.Color.FromName("ControlLightLight")
        End If
    End Sub


    ''' <summary>
    ''' Builds a reference branch under the selected topic: one parent topic with a note and nine
    ''' children, each holding a download hyperlink.
    ''' </summary>
    Public Shared Sub cmd_MediaPlayerInsertReaderTopic_Click() Handles cmd_MediaPlayerInsertReaderTopic.Click
        If F_TopicIsSelected() = True Then
            Dim tpc As Mindjet.MindManager.Interop.Topic
            ' The vbLf in the title splits the new topic's text over two lines.
            tpc = OMapMm.ActiveDocument.Selection.PrimaryTopic.AddSubTopic("YouTube Map" + vbLf + "Reader Downloads")
            tpc.Notes.Text = "Download the reader add-in for MindManager which will enable you to view the embedded YouTube content within this Map." + ControlChars.NewLine + "PLEASE NOTE: - Make sure you download and install the correct reader for your installed edition of MindManager and ensure that you match the Bit versions of MindManager and the addin."
            ' The note text is committed before the child topics are created.
            tpc.Notes.Commit()

            ' Each AddSubTopic call returns the new child, so CreateHyperlink attaches the link to
            ' that child and not to the parent.
            tpc.AddSubTopic("MindManager 2018 (32 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x86_MM2018.zip")
            tpc.AddSubTopic("MindManager 2018 (64 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x64_MM2018.zip")
            tpc.AddSubTopic("MindManager 2017 (32 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x86_MM2017.zip")
            tpc.AddSubTopic("MindManager 2017 (64 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x64_MM2017.zip")
            tpc.AddSubTopic("MindManager 2016 (32 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x86_MM2016.zip")
            tpc.AddSubTopic("MindManager 2016 (64 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x64_MM2016.zip")
            tpc.AddSubTopic("MindManager 15 (32 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x86_MM15.zip")
            tpc.AddSubTopic("MindManager 15 (64 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x64_MM15.zip")
            tpc.AddSubTopic("MindManager 14 (32 Bit)").CreateHyperlink("https://www.addin-downloads.example/addin_support/MAP_YouTube_Viewer_x86_MM14.zip")
            ' The branch is collapsed so the nine children stay hidden until the user expands it.
            tpc.Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Enabled only when a document is open and a topic is the primary selection.
    ''' </summary>
    Public Shared Sub cmd_MediaPlayerInsertReaderTopic_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MediaPlayerInsertReaderTopic.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub


    ''' <summary>
    ''' Flips settMediaPlayerEnabled and updates the task pane button to match, using the same
    ''' colours as the state handler above.
    ''' </summary>
    Public Shared Sub cmd_MediaPlayerAutoViewEnabled_Click() Handles cmd_MediaPlayerAutoViewEnabled.Click
        If My.Settings.settMediaPlayerEnabled = True Then
            My.Settings.settMediaPlayerEnabled = False
            MAPforMindManager.Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.BackColor = System.Drawing.Color.FromName("ControlLightLight")
        ElseIf My.Settings.settMediaPlayerEnabled = False Then
            My.Settings.settMediaPlayerEnabled = True
            MAPforMindManager.Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.BackColor = System.Drawing.Color.Gold
        End If
        ' Saving persists the toggled value, so the choice survives a restart of the host.
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Always enabled. The caption names the action a click would perform, and the checked state
    ''' shows the current setting.
    ''' </summary>
    Public Shared Sub cmd_MediaPlayerAutoViewEnabled_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MediaPlayerAutoViewEnabled.UpdateState
        pEnabled = True
        If My.Settings.settMediaPlayerEnabled Then
            cmd_MediaPlayerAutoViewEnabled.Caption = "Disable YouTube Video Auto View"
            pChecked = True
        ElseIf Not My.Settings.settMediaPlayerEnabled Then
            cmd_MediaPlayerAutoViewEnabled.Caption = "Enable YouTube Video Auto View"
            pChecked = False
        End If
    End Sub


    ''' <summary>
    ''' Hands control to the multi-dependency routine. The state handler below enables it only for a
    ''' multiple selection.
    ''' </summary>
    Public Shared Sub cMultiDependency_Click() Handles cmd_MultiDependency.Click
        Capabilities.MultiDependency.MultiDependency.sub_MultiDependencyStart()
    End Sub


    ''' <summary>
    ''' Enabled only when a document is open and the selection holds more than one object.
    ''' </summary>
    Public Shared Sub cMultiDependency_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MultiDependency.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.IsMultiple = True Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub

    '********************************************* Multi-Dependency End ******************************************************

    Public Shared Sub cImageExtractor_Click() Handles cmd_ImageExtractor.Click
        ' Starts image extraction, which is enabled whenever any document is open.
        Capabilities.ImageExtractor.M_ImageExtractor.sub_StartExtraction()
    End Sub

    Public Shared Sub cImageExtractor_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_ImageExtractor.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            pEnabled = True
        Else
            pEnabled = False
        End If
    End Sub


    ''' <summary>
    ''' Counts the sub-topics of the primary topic, with an error message when no map is open or the
    ''' topic has no children.
    ''' </summary>
    Public Shared Sub cTopicCount_Click() Handles cmd_TopicCount.Click
        'Execute command to Topic count
        If OMapMm.Documents(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
                ' When SettTopicCountDefaultOn is false, the options dialog is shown first and the
                ' count runs only on OK. When it is true, the count runs at once with the stored
                ' options.
                If Not My.Settings.SettTopicCountDefaultOn Then
                    Dim f_TopicCount As New Capabilities.TopicCount.f_TopicCountOptions
                    f_TopicCount.Location = NewFormScreenPosition(f_TopicCount)
                    If f_TopicCount.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Capabilities.TopicCount.m_TopicCount.sub_CountTopics()
                    Else
                        f_TopicCount.Close()
                        f_TopicCount.Dispose()
                    End If
                Else
                    'Run the function
                    Capabilities.TopicCount.m_TopicCount.sub_CountTopics()
                End If
            Else
                MsgBox("There are no Sub-Topics to count on this Topic", MsgBoxStyle.Information, "Topic Count Information")
            End If
        Else
            MsgBox("You need an open Map to use this functionality.", MsgBoxStyle.Information, "Topic Count Information")
        End If
    End Sub


    ''' <summary>
    ''' PrimaryTopic is tested for Nothing before its sub-topics are read, so a selection without a
    ''' primary topic simply disables the command.
    ''' </summary>
    Public Shared Sub cTopicCount_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicCount.UpdateState
        If OMapMm.Documents(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub


    ''' <summary>
    ''' Counts hyperlinks in the whole map whose address contains ".mmap". It runs the linked-map
    ''' roll-up only when such links exist and the user confirms the warning.
    ''' </summary>
    Public Shared Sub cHtml5ExportPrep_Click() Handles cmd_LinkedMapRollUp.Click
        'Get the number of linked Maps in the Map structure
        Dim LinkedMapCount As Integer = 0
        If OMapMm.Documents(False).Count > 0 Then
            Dim CurrentDoc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            For Each tpc As Mindjet.MindManager.Interop.Topic In CurrentDoc.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics, False)
                If tpc.Hyperlinks.Count > 0 Then
                    ' String.Contains is case-sensitive, so ".mmap" matches while ".MMAP" does
                    ' not. A topic with one link to a file ending ".mmap" and one web link adds 1
                    ' to the count.
                    For Each hl As Mindjet.MindManager.Interop.Hyperlink In tpc.Hyperlinks
                        'Check for Map-Based Hyperlinks
                        If hl.Address.Contains(".mmap") Then LinkedMapCount += 1
                    Next
                End If
            Next

            If LinkedMapCount > 0 Then
                ' The warning is shown only when at least one matching link exists. Declining
                ' leaves the map unchanged.
                Dim iWarningMessage As MsgBoxResult = MsgBox("This command can only be used on simple Map structures that do not contain any reciprocal Hyper-links between Maps." + vbNewLine + _
                                                             vbNewLine + _
                                                             "Do you wish to continue?", MsgBoxStyle.YesNo, "Linked Map Roll Up Warning!")
                ' PrepHtml5Export runs only on Yes, and the confirmation message is shown after it
                ' returns.
                If iWarningMessage = MsgBoxResult.Yes Then
                    'Run the Roll-Up routine.
                    Capabilities.HTML5Export.F_Html5Export.PrepHtml5Export()
                    MsgBox("The Map has now been updated and contains any Hyper-linked Maps as Attachments.", MsgBoxStyle.Information, "Linked Map Roll Up")
                End If
            Else
                'No Maps with hyperlink
                MsgBox("The current Map has no linked Maps to embed in the export.", MsgBoxStyle.Information, "Linked Map Roll Up")
            End If
        Else
            'No Maps are open, show message
            MsgBox("You need to have an Active Map that contains at least one Hyper-linked Map to use this command.", MsgBoxStyle.Information, "Linked Map Roll Up")
        End If
    End Sub


    ''' <summary>
    ''' Repeats the same ".mmap" link count as the Click handler over all topics, so the command is
    ''' enabled exactly when that handler would find at least one linked map.
    ''' </summary>
    Public Shared Sub cHtml5ExportPrep_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_LinkedMapRollUp.UpdateState
        Dim LinkedMapCount As Integer = 0
        If OMapMm.Documents(False).Count > 0 Then
            Dim CurrentDoc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            For Each tpc As Mindjet.MindManager.Interop.Topic In CurrentDoc.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics, False)
                If tpc.Hyperlinks.Count > 0 Then
                    For Each hl As Mindjet.MindManager.Interop.Hyperlink In tpc.Hyperlinks
                        'Check for Map-Based Hyperlinks
                        If hl.Address.Contains(".mmap") Then LinkedMapCount += 1
                    Next
                End If
            Next

            ' Even one matching hyperlink anywhere in the map enables the command.
            If LinkedMapCount > 0 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub


End Class
