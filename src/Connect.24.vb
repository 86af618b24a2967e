' Part of the add-in's connection class: it tears down the add-in when the host disconnects it and
' provides lookup-or-create helpers for ribbon tabs and groups, plus a way to obtain an Outlook
' application object. OnDisconnection releases the COM command and control objects, unhooks event
' handlers and task panes, clears shared lists and resets two settings, but only while the shared
' connection flag is set. It clears that flag so a later call skips the release work. CreateRibbon
' and CreateGroupTab are shared, so they can be used without an instance. Both search existing
' ribbon items by Uri before adding one, so repeated calls reuse what is already there.
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Imports MAPforMindManager.CMapManager

Imports Mindjet.MindManager.Interop
Imports Extensibility
Imports Office = Microsoft.Office.Core
Imports OM = MAPforMindManager.OMapManager
Imports Outlook = Microsoft.Office.Interop.Outlook


Partial Public Class Connect
    Implements IDTExtensibility2

    ''' <summary>
    ''' The media player resource directory is cleared on every disconnection, before the connection
    ''' flag is checked. When the flag is set, the whole teardown runs inside a single Try, so the
    ''' first exception ends it. Any releases, unhooks and resets after the failing step are
    ''' skipped, and the message is shown to the user. The flag is still cleared afterwards in both
    ''' cases. When the flag is not set, only the application reference is dropped and a collection
    ''' is forced.
    ''' </summary>
    Public Sub OnDisconnection(ByVal removeMode As ext_DisconnectMode, ByRef custom As System.Array) Implements IDTExtensibility2.OnDisconnection
        Capabilities.MediaPlayer.M_MediaPlayerTaskPane.sub_ClearResourceDirectory()
        If bool_conFlg Then
            Try
                ' Each ReleaseComObject call decrements the runtime callable wrapper's reference
                ' count on one command or control object. The host's objects can then be freed
                ' even though these fields still hold the wrappers.
                Marshal.ReleaseComObject(cmd_MapAutoTask)
                Marshal.ReleaseComObject(cmd_MapAutoRelatedTopics)
                Marshal.ReleaseComObject(cmd_MapLeftMap)
                Marshal.ReleaseComObject(cmd_MapTopicLock)
                Marshal.ReleaseComObject(cmd_MapVerticalTopicText)
                Marshal.ReleaseComObject(cmd_MapTopicToDate)
                Marshal.ReleaseComObject(cmd_MapTopicsToMapMarkers)
                Marshal.ReleaseComObject(cmd_MapSwitchTopicToCallOut)
                Marshal.ReleaseComObject(cmd_MapSumOfTopics)
                Marshal.ReleaseComObject(cmd_MapSubTopicsToNotes)
                Marshal.ReleaseComObject(cmd_MapTopicCalculator)
                Marshal.ReleaseComObject(cmd_MapHyperlinksToAttachments)
                Marshal.ReleaseComObject(cmd_MapSendToLinkedMaps)
                Marshal.ReleaseComObject(cmd_MapMapShader)
                Marshal.ReleaseComObject(cmd_MapShowHideTaskPanes)
                Marshal.ReleaseComObject(cmd_MapQuickTaskMain)
                Marshal.ReleaseComObject(cmd_MapTopicLinker)
                Marshal.ReleaseComObject(ctrl_MapQuickTaskMain)
                Marshal.ReleaseComObject(cmd_MapQuickTaskSubTopicMain)
                Marshal.ReleaseComObject(ctrl_MapMapSweep)
                Marshal.ReleaseComObject(cmd_MaspSweepMain)
                Marshal.ReleaseComObject(cmd_MapSweepAttachments)
                Marshal.ReleaseComObject(cmd_MapSweepCallOuts)
                Marshal.ReleaseComObject(cmd_MapSweepHyperlinks)
                Marshal.ReleaseComObject(cmd_MapSweepIcons)
                Marshal.ReleaseComObject(cmd_MapSweepImages)
                Marshal.ReleaseComObject(cmd_MapSweepNotes)
                Marshal.ReleaseComObject(cmd_MapSweepRelationships)
                Marshal.ReleaseComObject(cmd_MapSweepResources)
                Marshal.ReleaseComObject(cmd_MapSweepReviews)
                Marshal.ReleaseComObject(cmd_MapSweepTasks)
                Marshal.ReleaseComObject(cmd_MapSweepBoundary)
                Marshal.ReleaseComObject(cmd_MapSweepBullets)
                Marshal.ReleaseComObject(cmd_MapSweepProperties)
                Marshal.ReleaseComObject(cmd_MapSweepFormulas)
                Marshal.ReleaseComObject(ctrl_MapQuickTaskHome)
                Marshal.ReleaseComObject(cmd_MapQuickTaskHome)
                Marshal.ReleaseComObject(cmd_MapQuickTaskSubTopicHome)
                Marshal.ReleaseComObject(cmd_MapResizeImages)
                Marshal.ReleaseComObject(cmd_MapTaskPainter)
                Marshal.ReleaseComObject(cmd_MapAbout)
                Marshal.ReleaseComObject(ctrl_MapAbout)
                Marshal.ReleaseComObject(cmd_MapUserGuide)
                Marshal.ReleaseComObject(cmd_MapSettings)
                Marshal.ReleaseComObject(cmd_MapWebsiteLink)
                Marshal.ReleaseComObject(cmd_MapCheckForUpdates)
                Marshal.ReleaseComObject(cmd_ExtractMapPackResources)
                Marshal.ReleaseComObject(ctrl_MapHomeTopic)
                Marshal.ReleaseComObject(cmd_MapHomeTopicMain)
                Marshal.ReleaseComObject(cmd_MapHomeTopicSet)
                Marshal.ReleaseComObject(cmd_MapHomeTopicClear)
                Marshal.ReleaseComObject(cmd_MapShowHideTopicProperties)
                Marshal.ReleaseComObject(ctrl_TopicLength)
                Marshal.ReleaseComObject(cmd_MapTopicLengthMain)
                Marshal.ReleaseComObject(cmd_MapTopicLength50)
                Marshal.ReleaseComObject(cmd_MapTopicLength100)
                Marshal.ReleaseComObject(cmd_MapTopicLength150)
                Marshal.ReleaseComObject(cmd_MapTopicLength200)
                Marshal.ReleaseComObject(cmd_MapTopicLength250)
                Marshal.ReleaseComObject(cmd_MapTopicLength300)
                Marshal.ReleaseComObject(cmd_MapTopicLength350)
                Marshal.ReleaseComObject(cmd_MapTopicLength400)
                Marshal.ReleaseComObject(cmd_MapTopicLength75)
                Marshal.ReleaseComObject(cmd_MapTopicLength125)
                Marshal.ReleaseComObject(cmd_MapTopicLength175)
                Marshal.ReleaseComObject(cmd_MapTopicLength225)
                Marshal.ReleaseComObject(cmd_MapTopicLength275)
                Marshal.ReleaseComObject(cmd_MapTopicLength325)
                Marshal.ReleaseComObject(cmd_MapTopicLength375)
                Marshal.ReleaseComObject(cmd_MapDeleteFixedTopicWidthImage)
                Marshal.ReleaseComObject(ctrl_CombineTopics)
                Marshal.ReleaseComObject(cmd_MapCombineTopicsMain)
                Marshal.ReleaseComObject(cmd_MapCombineTopicsStacked)
                Marshal.ReleaseComObject(cmd_MapCombineSubTopicsRollUp)
                Marshal.ReleaseComObject(ctrl_MapFavs)
                Marshal.ReleaseComObject(cmd_MapFavsMain)
                ' Only the menu control depends on this flag. The command objects released after
                ' the End If are released whether the flag is set or not.
                If bool_BiggerplateActive Then
                    Marshal.ReleaseComObject(ctrl_BiggerPlateMenu)
                End If
                Marshal.ReleaseComObject(cmd_BiggerplateWeb)
                Marshal.ReleaseComObject(cmd_BiggerplateBusMaps)
                Marshal.ReleaseComObject(cmd_BiggerplateEduMaps)
                Marshal.ReleaseComObject(cmd_BiggerplateUpload)
                Marshal.ReleaseComObject(cmd_BiggerplateTwitter)
                Marshal.ReleaseComObject(cmd_BiggerplateFacebook)
                ' The same pattern applies here: the menu control is released only when its flag
                ' is set, and the six command objects below are released unconditionally.
                If bool_MapsForThatActive Then
                    Marshal.ReleaseComObject(ctrl_MapsForThatMenu)
                End If
                Marshal.ReleaseComObject(cmd_MapsForThatWeb)
                Marshal.ReleaseComObject(cmd_MapsForThatBusMaps)
                Marshal.ReleaseComObject(cmd_MapsForThatEduMaps)
                Marshal.ReleaseComObject(cmd_MapsForThatUpload)
                Marshal.ReleaseComObject(cmd_MapsForThatTwitter)
                Marshal.ReleaseComObject(cmd_MapsForThatFacebook)
                Marshal.ReleaseComObject(cmd_MyLink1)
                Marshal.ReleaseComObject(cmd_MyLink2)
                Marshal.ReleaseComObject(cmd_MyLink3)
                Marshal.ReleaseComObject(cmd_MyLink4)
                Marshal.ReleaseComObject(cmd_MyLink5)
                Marshal.ReleaseComObject(cmd_MyLinksConfig)
                Marshal.ReleaseComObject(cmd_MapQuickSortMain)
                Marshal.ReleaseComObject(cmd_MapQuickSortStartDate)
                Marshal.ReleaseComObject(cmd_MapQuickSortDuration)
                Marshal.ReleaseComObject(cmd_MapQuickSortProgress)
                Marshal.ReleaseComObject(cmd_MapQuickSortDueDate)
                Marshal.ReleaseComObject(cmd_MapQuickSortPriority)
                Marshal.ReleaseComObject(cmd_MapQuickSortEffort)
                Marshal.ReleaseComObject(cmd_MapQuickSortTopicText)
                Marshal.ReleaseComObject(ctrl_QuickSort)
                Marshal.ReleaseComObject(cmd_MapNotesFontChangerMain)
                Marshal.ReleaseComObject(cmd_MapCollectionAccess)
                Marshal.ReleaseComObject(CMtOpenCloseMapManager)
                Marshal.ReleaseComObject(_cMtAddCurrentMapToMapManager)
                Marshal.ReleaseComObject(_ctrlAddCurrentMapToMapMAnager)
                Marshal.ReleaseComObject(_cMtAutoToggle)
                Marshal.ReleaseComObject(cmd_MapImageExport)
                Marshal.ReleaseComObject(cmd_MapImageExportWord)
                Marshal.ReleaseComObject(cmd_MapImageExportPowerPoint)
                Marshal.ReleaseComObject(ctrl_ImageExport)
                Marshal.ReleaseComObject(cmd_CharacterMap)
                Marshal.ReleaseComObject(ctrl_ExtendedProperties)
                Marshal.ReleaseComObject(cmd_MapExtendedProperties)
                Marshal.ReleaseComObject(ctrl_TaskPopMenuExtendedProperties)
                Marshal.ReleaseComObject(ctrl_DurationPopMenuExtendedProperties)
                Marshal.ReleaseComObject(ctrl_EffortPopMenuExtendedProperties)
                Marshal.ReleaseComObject(ctrl_TimingPopMenuExtendedProperties)
                Marshal.ReleaseComObject(ctrl_StatusPopMenuExtendedProperties)
                Marshal.ReleaseComObject(ctrl_TopicsPopMenuExtendedProperties)
                Marshal.ReleaseComObject(cmd_MapTopiclevel)
                Marshal.ReleaseComObject(cmd_MapDaysToTaskStart)
                Marshal.ReleaseComObject(cmd_MapDaysToTaskDue)
                Marshal.ReleaseComObject(cmd_TaskOnTrack)
                Marshal.ReleaseComObject(cmd_MapTaskDaysElapsed)
                Marshal.ReleaseComObject(cmd_MapTaskEffort)
                Marshal.ReleaseComObject(cmd_MapTaskEffortHours)
                Marshal.ReleaseComObject(cmd_MapTaskEffortDays)
                Marshal.ReleaseComObject(cmd_MapTaskEffortWeeks)
                Marshal.ReleaseComObject(cmd_MapTaskEffortMonths)
                Marshal.ReleaseComObject(cmd_MapTaskDuration)
                Marshal.ReleaseComObject(cmd_MapTaskDurationHours)
                Marshal.ReleaseComObject(cmd_MapTaskDurationDays)
                Marshal.ReleaseComObject(cmd_MapTaskDurationWeeks)
                Marshal.ReleaseComObject(cmd_MapTaskDurationMonths)
                Marshal.ReleaseComObject(cmd_MapTaskPriority)
                Marshal.ReleaseComObject(cmd_MapTaskProgress)
                Marshal.ReleaseComObject(cmd_MapTaskStartDate)
                Marshal.ReleaseComObject(cmd_MapTaskDueDate)
                Marshal.ReleaseComObject(cmd_MapDaysToTaskDueInclusive)
                Marshal.ReleaseComObject(cmd_MapRevisionNumber)
                Marshal.ReleaseComObject(cmd_TopicChangeDateAndTime)
                Marshal.ReleaseComObject(cmd_MindManagerUserName)
                Marshal.ReleaseComObject(cmd_MindManagerUserEmail)
                Marshal.ReleaseComObject(cmd_MapFileSize)
                Marshal.ReleaseComObject(cmd_MapModifedTime)
                Marshal.ReleaseComObject(cmd_MapCreatedBy)
                Marshal.ReleaseComObject(cmd_MapCreatedTime)
                Marshal.ReleaseComObject(cmd_MapCreatedEmail)
                Marshal.ReleaseComObject(cmd_MapAuthorName)
                Marshal.ReleaseComObject(cmd_MapCompanyName)
                Marshal.ReleaseComObject(cmd_MapAutoRemoveExtendedProperties)
                Marshal.ReleaseComObject(cmd_MapExtendedPropertiesReadOnly)
                Marshal.ReleaseComObject(cmd_MapNumberOfSubTopics)
                Marshal.ReleaseComObject(cmd_MapNumberOfDescendants)
                Marshal.ReleaseComObject(ctrl_MapExcelProperty)
                Marshal.ReleaseComObject(cmd_MapSyncExcelTopic)
                Marshal.ReleaseComObject(cmd_MapSyncTopicExcel)
                Marshal.ReleaseComObject(cmd_MapInsertExcelProperty)
                Marshal.ReleaseComObject(cmd_MapEditExcelProperty)
                Marshal.ReleaseComObject(cmd_MapExcelProperty)
                Marshal.ReleaseComObject(cmd_MapSyncExcelProperties)
                Marshal.ReleaseComObject(cmd_MapSyncMapProperties)
                Marshal.ReleaseComObject(cmd_MultiFileLinker)
                Marshal.ReleaseComObject(cmd_TaskDateShift)
                Marshal.ReleaseComObject(cmd_TopicSplit)
                Marshal.ReleaseComObject(ctrl_PropertyPainter)
                Marshal.ReleaseComObject(cmd_MapPropertyPainterDefault)
                Marshal.ReleaseComObject(cmd_MapPropertyPainterAll)
                Marshal.ReleaseComObject(cmd_MapPropertyPainterTable)
                Marshal.ReleaseComObject(cmd_MapPropertyPainterCustom)
                Marshal.ReleaseComObject(cmd_MapPropertyPainterExcel)
                Marshal.ReleaseComObject(cmd_MapPropertyPainterFormula)
                Marshal.ReleaseComObject(cmd_CondFormatCopy)
                Marshal.ReleaseComObject(cmd_MapClearProperties)
                Marshal.ReleaseComObject(ctrl_MapSnap)
                Marshal.ReleaseComObject(cmd_MapSnap)
                Marshal.ReleaseComObject(cmd_MapSnapEdit)
                Marshal.ReleaseComObject(cmd_MapSnapEnabled)
                Marshal.ReleaseComObject(cmd_MapSnapOpenSnapFolder)
                Marshal.ReleaseComObject(ctrl_TopicTrackerLE)
                Marshal.ReleaseComObject(cmd_TopicTrackerLEMain)
                Marshal.ReleaseComObject(cmd_TopicTrackerLEUpdateMap)
                Marshal.ReleaseComObject(cmd_QuickPDF)
                Marshal.ReleaseComObject(cmd_SortProperty)
                Marshal.ReleaseComObject(cmd_FilterProperty)
                Marshal.ReleaseComObject(cmd_PdfLinkToPage)
                Marshal.ReleaseComObject(cmd_GoogleSearchPlus)
                Marshal.ReleaseComObject(cmd_LinkedMapRollUp)
                Marshal.ReleaseComObject(cmd_TopicCount)
                Marshal.ReleaseComObject(cmd_ImageExtractor)
                Marshal.ReleaseComObject(cmd_MultiDependency)
                Marshal.ReleaseComObject(ctrl_MediaPlayer)
                Marshal.ReleaseComObject(cmd_MediaPlayerTopic)
                Marshal.ReleaseComObject(cmd_MediaPlayerAutoViewEnabled)
                Marshal.ReleaseComObject(cmd_MediaPlayerInsertReaderTopic)
                Marshal.ReleaseComObject(cmd_OutMap)
                Marshal.ReleaseComObject(cmd_MultiTopicCopy)
                Marshal.ReleaseComObject(cmd_SelectTopicByLevel)
                Marshal.ReleaseComObject(cmd_TopicPrefix)
                Marshal.ReleaseComObject(cmd_PropertyManager)
                Marshal.ReleaseComObject(ctrl_PropertyManager)
                Marshal.ReleaseComObject(cmd_TopicAudioNote)
                Marshal.ReleaseComObject(ctrl_LinkManager)
                Marshal.ReleaseComObject(cmd_LinkManager)
                Marshal.ReleaseComObject(cmd_LinkRollUp)
                Marshal.ReleaseComObject(cmd_LinkSplitter)
                ' The control strip type is unregistered by name through OMapMm before its object
                ' is released. This has to happen before OMapMm is set to Nothing further down, or
                ' the call would fail and end the teardown early.
                OMapMm.ControlStripTypeRegistry.UnRegisterControlStripType("cs_ExcelTopic")
                Marshal.ReleaseComObject(cs_ExcelTopic)
                ' Both the topic tracker and media player modules tear down their own control
                ' strips here, next to the control strip type handled above.
                Capabilities.TopicTrackerLE.M_TopicTrackeLEControlStrips.DeInintialiseTopicTrackerLEControlStrips()
                Capabilities.MediaPlayer.M_MediaPlayerControlStrips.DeInintialiseMediaPlayerControlStrips()
                ' The map window object is released only when the shared flag says the map window
                ' was used.
                If bool_MapWindowUsed Then
                    Marshal.ReleaseComObject(cmw_MapWindow)
                End If
                ' The four marker lists are dropped by setting them to Nothing, not emptied with
                ' Clear. Any other code that still holds one of these lists keeps its contents.
                ary_MapCustomMarkerList = Nothing
                ary_MapPriorityMarkerList = Nothing
                ary_MapProgressMarkerList = Nothing
                ary_MapStockMarkerList = Nothing
                ' The property manager's cached topic collections are set to Nothing, so no topic
                ' objects from the closing session stay referenced through that module.
                M_PropertyManager.oAllPropertyTopics = Nothing
                M_PropertyManager.oSelectedTopics = Nothing
                ' Both branches clear the main tab. The actions tab is cleared only when the dual
                ' ribbon layout was active, because only that layout uses a second tab.
                Select Case bool_DualRibbonActive
                    Case False
                        rt_MapTab = Nothing
                    Case True
                        rt_MapTab = Nothing
                        rt_MapActionsTab = Nothing
                End Select
                ' The ribbon group references are cleared in every case, whichever ribbon layout
                ' was active.
                rg_About = Nothing
                rg_Navigation = Nothing
                rg_Exports = Nothing
                rg_AutoView = Nothing
                rg_ShowHide = Nothing
                rg_MapActions = Nothing
                rg_TopicActions = Nothing
                rg_Linking = Nothing
                rg_Math = Nothing
                mkrgr_GoogleMapMarkerGroup = Nothing
                ' The web search module's cached map and topic references are cleared, so it holds
                ' no document objects after disconnection.
                Capabilities.GoogleSearchPlus.m_GoogleWebSearch.o_Map = Nothing
                Capabilities.GoogleSearchPlus.m_GoogleWebSearch.o_Topic = Nothing
                ' The three task panes are deinitialised while OMapMm is still set. It is cleared
                ' on the next lines, and any deinitialisation that reaches the application must
                ' run before that.
                Modules.MTaskPaneMap2.DeinitMap2TaskPane()
                Capabilities.MyMapsPlus.M_MyMapsPlusTaskPane.DeinitialiseMyMapsPlusTaskPane()
                Capabilities.MediaPlayer.M_MediaPlayerTaskPane.DeinitialiseMediaPlayerTaskPane()
                OMapMm = Nothing
                str_MapAppPath = Nothing
                str_MapVersion = Nothing
                ' These four lists are emptied with Clear rather than replaced. The list objects
                ' stay allocated, and anything holding a reference to them sees them empty.
                ary_Properties.Clear()
                ary_Formulas.Clear()
                ary_ExcelProperties.Clear()
                ary_ExcelPropertiesMindManager.Clear()
                ' Each document, map part and media player event handler is unhooked through its
                ' own module. This stops handlers from firing into the add-in after it
                ' disconnects.
                Events.MEventDocumentSelectionChanged.EventDeInitDocumentSelectionChanged()
                Events.MEventDocumentAdded.EventDeInitDocumentAdded()
                Events.MEventDocumentOpened.EventDeInitDocumentOpened()
                Events.MEventDocumentModifiedAfter.EventDeInit()
                Capabilities.TopicTrackerLE.E_TopicTrackerLEMapPartAdded.EventDeInit()
                Events.MtEventDocumentSaved.MtEventDeInitDocumentSaved()
                Events.MtEventDocumentOpened.MtEventDeInitDocumentOpened()
                Capabilities.MediaPlayer.E_MediaPlayerTopicSelected.EventDeInitMediaPLayerTopicSelected()
                ' Both settings are reset to False and saved. The next session therefore starts
                ' with markers not yet loaded and the custom-property toggle off.
                My.Settings.settMarkersLoaded = False
                My.Settings.settToggleCustomProperties = False
                My.Settings.Save()
                ' A forced collection lets the wrappers released and dropped above be finalised
                ' now rather than at some later collection.
                GC.Collect()
            Catch ex As Exception
                ' Any failure in the teardown is shown as a message box rather than passed back to
                ' the host.
                MsgBox(ex.Message)
            End Try
            ' Clearing the flag after the Try means a second disconnection call takes the short
            ' path below, whether or not this teardown finished.
            bool_conFlg = False
            Return
        End If
        OMapMm = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Scans every tab and compares its Uri with ribbonUri. The loop does not exit early, so if
    ''' more than one tab matches, the last match is returned. When no tab matches, a new tab is
    ''' added with the display name and Uri. The current tab count is passed as the first argument
    ''' to Add: with five existing tabs it passes 5.
    ''' </summary>
    Public Shared Function CreateRibbon(ByVal mApp As Mindjet.MindManager.Interop.Application, ByVal ribbonDisplayName As String, ByVal ribbonUri As String) As ribbonTab
        Dim tabs As RibbonTabs = mApp.Ribbon.Tabs
        Dim foundTab As ribbonTab = Nothing
        Dim bool_Found As Boolean = False
        For Each tab As ribbonTab In tabs
            If tab.Uri = ribbonUri Then
                bool_Found = True
                foundTab = tab
            End If
        Next
        ' Returning the existing tab keeps repeated connections from adding duplicate tabs that
        ' share the same Uri.
        If bool_Found Then
            Return foundTab
        Else
            foundTab = tabs.Add(tabs.Count, ribbonDisplayName, ribbonUri)
            Return foundTab
        End If
    End Function

    ''' <summary>
    ''' Unlike CreateRibbon, this returns the first group whose Uri matches as soon as it is found.
    ''' A new group is added only when none matches. The current group count is passed as the first
    ''' argument and an empty string as the last; with three groups already on the tab, 3 is passed.
    ''' </summary>
    Public Shared Function CreateGroupTab(ByVal ribbontab As ribbonTab, ByVal displayname As String, ByVal uri As String) As RibbonGroup
        For Each group As RibbonGroup In ribbontab.Groups
            If group.Uri = uri Then
                Return group
            End If
        Next
        Return ribbontab.Groups.Add(ribbontab.Groups.Count, displayname, uri, String.Empty)
    End Function

    ''' <summary>
    ''' Chooses between attaching and creating by checking for a process named OUTLOOK. The shared
    ''' flag records which path was taken. When the process exists, it attaches to the running
    ''' instance. When attaching fails, the message is shown and Nothing is returned.
    ''' </summary>
    Public Shared Function GetOutlookApplicationObject() As Outlook.Application
        Dim olApp As Outlook.Application = Nothing
        ' GetProcessesByName takes the process name without the .exe extension. Any count above
        ' zero is treated as a running instance.
        If Process.GetProcessesByName("OUTLOOK").Count > 0 Then
            bool_OutlookIsRunning = True
            Try
                ' GetActiveObject looks up the running instance registered under the
                ' Outlook.Application ProgID. It throws if no instance is registered, for example
                ' while the process is still starting.
                olApp = CType(Marshal.GetActiveObject("Outlook.Application"), Outlook.Application)
            Catch ex As Exception
                ' The inner exception's message is preferred when there is one, because it usually
                ' carries the specific COM error rather than the wrapper's message.
                If ex.InnerException IsNot Nothing Then
                    MsgBox(ex.InnerException.Message)
                Else
                    MsgBox(ex.Message)
                End If
            End Try
        Else
            ' With no running process, a new instance is created. The flag is set to False so that
            ' this path can be told apart from the attach path.
            bool_OutlookIsRunning = False
            olApp = New Outlook.Application
            ' Logon is called on the MAPI namespace with an empty profile name and password.
            ' Missing.Value is passed for the two optional arguments so their defaults apply.
            olApp.GetNamespace("MAPI").Logon("", "", Missing.Value, Missing.Value)
        End If
        ' This is Nothing only when attaching to a running instance failed. The creation path has
        ' no Try, so a failure there reaches the caller as an exception.
        Return olApp
    End Function

End Class
