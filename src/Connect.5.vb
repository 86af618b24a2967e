' Ribbon command handlers for a MindManager add-in. Each command has a Click routine that runs its
' feature and an UpdateState routine that sets the command's enabled and checked flags through
' ByRef parameters. Most Click routines first check the shared OMapMm application object for an
' open map and a selected topic. If that check fails they show an information box and stop;
' otherwise they pass control to a feature module or a modal dialog. Several UpdateState routines
' also read user settings to show or hide their command and to keep task pane buttons and menu
' items in step with the ribbon. Toggle commands flip a Boolean setting and save it at once, so
' UpdateState reads the new value.
Imports TKTMM = Mindjet.MindManager.Interop
Imports System.Windows.Forms

Imports Mindjet.MindManager.Interop
Imports Extensibility
Imports MAPforMindManager.Capabilities
Imports MAPforMindManager.Capabilities.GoogleSearchPlus
Imports MAPforMindManager.Capabilities.PdfLinkToPage
Imports MAPforMindManager.Capabilities.FilterByProperty
Imports MAPforMindManager.Capabilities.SortByProperty
Imports MAPforMindManager.Capabilities.QuickPDF
Imports MAPforMindManager.Capabilities.TopicTrackerLE
Imports MAPforMindManager.Modules

Partial Public Class Connect

#Region "Enum, Defined Var, and Main Form Declarations for MAPforMindManager: "

#Region "---  MindManager Global Variables:  ---"
#End Region

#Region "Map Markers Global Variables:"
#End Region

#Region "Map Markers Global Variables:"
#End Region

#End Region

#Region "GoogleSearchPlus"
    ''' <summary>
    ''' Prepares and launches a web search from the selected topic. After the selection checks it
    ''' resets the daily query count when the stored date differs from today. It makes sure the
    ''' active map has a text-label marker group named "GSP" and keeps it in the shared
    ''' mkrgr_GoogleMapMarkerGroup field. It then shows the search dialog, or the settings dialog
    ''' first when the search engine ID or API key is too short.
    ''' </summary>
    Public Shared Sub cGoogleSearchPlus_Click() Handles cmd_GoogleSearchPlus.Click

Dim bolExist As Boolean = False
Dim OMapDoc As Mindjet.MindManager.Interop.Document
        ' Three cases each end with their own message: no open map, an empty selection, or a
        ' selected object whose type is not a topic.
        If OMapMm.Documents.Count > 0 Then
            OMapDoc = OMapMm.ActiveDocument
            If OMapDoc.Selection.IsEmpty = False Then
                If OMapDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                    Exit Sub
                End If
            Else
                MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                Exit Sub
            End If
        Else
            MsgBox("you need to have a Map open and Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
            Exit Sub
        End If

        ' ---  Reset Today's Date if day changed and Reset Google Search Query Quota count ---
        If My.Settings.settTodaysDate = "" Then
            My.Settings.settTodaysDate = System.DateTime.Today.ToShortDateString
            My.Settings.settQuota = 0
            My.Settings.Save()
        Else
            If My.Settings.settTodaysDate <> System.DateTime.Today.ToShortDateString Then
                My.Settings.settTodaysDate = System.DateTime.Today.ToShortDateString
                My.Settings.settQuota = 0
                My.Settings.Save()
            End If
        End If

        ' Searches the active map's marker groups for one named "GSP" and stops at the first
        ' match; only when none is found is a new group added, so repeated clicks never create
        ' duplicate groups.
        For Each mkr_MapMarker As Mindjet.MindManager.Interop.MapMarkerGroup In OMapMm.ActiveDocument.MapMarkerGroups
            If mkr_MapMarker.Name = "GSP" Then
                mkrgr_GoogleMapMarkerGroup = mkr_MapMarker
                bolExist = True
                Exit For
            End If
        Next
        If bolExist = False Then
            mkrgr_GoogleMapMarkerGroup = OMapMm.ActiveDocument.MapMarkerGroups.AddTextLabelMarkerGroup("GSP")
        End If

        mkrgr_GoogleMapMarkerGroup.MutuallyExclusive = True ' false allows user to apply more than one map marker to a topic in the group

        ' Both values must be longer than one character, and since And is used both lengths are
        ' always read. Example: API key "abc" with an empty engine ID gives 3 > 1 but 0 > 1 false,
        ' so the settings dialog opens instead of the search.
        If My.Settings.settCustomSearchEngineId.Length > 1 And My.Settings.settGoogleApiKey.Length > 1 Then
            Dim newFrmGoogleWebSearch As New frm_GoogleWebSearch
            newFrmGoogleWebSearch.Location = NewFormScreenPosition(newFrmGoogleWebSearch)
            ' Only an OK result starts the search through m_GoogleWebSearch.s_StartSearch; any
            ' other result closes and disposes the dialog without searching.
            If newFrmGoogleWebSearch.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_GoogleWebSearch.s_StartSearch()
            Else
                newFrmGoogleWebSearch.Close()
                newFrmGoogleWebSearch.Dispose()
            End If
        Else
            Dim newFrmGoogleWebSearchSettings As New frm_GoogleWebSearchSettings
            newFrmGoogleWebSearchSettings.Location = NewFormScreenPosition(newFrmGoogleWebSearchSettings)
            If newFrmGoogleWebSearchSettings.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Once the settings are accepted the search dialog opens at its default position,
                ' and cancelling it reports the cancellation in a message instead of closing
                ' silently.
                Dim newFrmGoogleWebSearch As New frm_GoogleWebSearch
                If newFrmGoogleWebSearch.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_GoogleWebSearch.s_StartSearch()
                Else
                    MsgBox("Google Web Search cancelled.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Google Web Search Info.")
                    Exit Sub
                End If
            Else
                newFrmGoogleWebSearchSettings.Close()
                newFrmGoogleWebSearchSettings.Dispose()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enables the command only when a map is open and the selection's primary object is a topic;
    ''' pChecked is never set. The Nothing test comes first with AndAlso so an empty selection never
    ''' reaches the Type property.
    ''' </summary>
    Public Shared Sub cGoogleSearchPlus_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_GoogleSearchPlus.UpdateState
        If OMapMm.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub
#End Region

#Region "PdfLinkToPage: "

    ''' <summary>
    ''' Runs the same three selection checks as the search command, then calls
    ''' m_PdfLinkToPage.sub_LinkToPdfPage, which is given no arguments.
    ''' </summary>
    Public Shared Sub cPdfLinkToPage_Click() Handles cmd_PdfLinkToPage.Click

Dim OMapDoc As Mindjet.MindManager.Interop.Document

        If OMapMm.Documents.Count > 0 Then
            OMapDoc = OMapMm.ActiveDocument
            If OMapDoc.Selection.IsEmpty = False Then
                If OMapDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                    Exit Sub
                End If
            Else
                MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                Exit Sub
            End If
        Else
            MsgBox("you need to have a Map open and Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
            Exit Sub
        End If

        m_PdfLinkToPage.sub_LinkToPdfPage()

    End Sub

    ''' <summary>
    ''' Same enabling rule as the search command: an open map whose primary selected object is a
    ''' topic.
    ''' </summary>
    Public Shared Sub cPdfLinkToPage_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_PdfLinkToPage.UpdateState
        If OMapMm.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub

#End Region

#Region "cFilterProperty_Click: "

    ''' <summary>
    ''' Filters the map by a custom property value. After the selection checks it counts topics with
    ''' custom properties and opens the dialog only if there is at least one. The chosen property
    ''' name and typed value are stored in M_FilterByProperty's shared fields before
    ''' FilterByProperty runs, so those fields must be set first.
    ''' </summary>
    Public Shared Sub cFilterProperty_Click() Handles cmd_FilterProperty.Click

        Dim OMapDoc As Mindjet.MindManager.Interop.Document

        If OMapMm.Documents.Count > 0 Then
            OMapDoc = OMapMm.ActiveDocument
            If OMapDoc.Selection.IsEmpty = False Then
                If OMapDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                    Exit Sub
                End If
            Else
                MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                Exit Sub
            End If
        Else
            MsgBox("you need to have a Map open and Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
            Exit Sub
        End If

        If OMapMm.Documents.Count > 0 Then
            ' Counts over every topic in the active map, not only the selection; one topic whose
            ' data container is the custom-properties kind is enough to allow filtering.
            Dim NumberCP As Integer = 0

            ' ---  Get the count of topics containing Custom Properties to see if Filter Properties can be used  ---
            For Each mmTopic As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics, False)
                If mmTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    NumberCP = NumberCP + 1
                End If
            Next

            If NumberCP > 0 Then
                Dim frmF_FilterByProperty As New F_FilterByProperty
                frmF_FilterByProperty.Location = NewFormScreenPosition(frmF_FilterByProperty)
                If frmF_FilterByProperty.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    M_FilterByProperty.s_PropertyToFilter = frmF_FilterByProperty.cbxPropertyList.Text
                    M_FilterByProperty.s_PropertyToFilterValue = frmF_FilterByProperty.txtValue.Text
                    M_FilterByProperty.FilterByProperty()
                Else
                    frmF_FilterByProperty.Close()
                    frmF_FilterByProperty.Dispose()
                End If
            Else
                MsgBox("This Map does not contain any Custom Properties and cannot be filtered.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Information")
                Exit Sub
            End If
        Else
            MsgBox("This Map does not contain any Custom Properties and cannot be filtered.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Information")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the filter command by the FP_Enabled setting. When shown, it enables the
    ''' command only if some topic in the active map has custom properties, repeating the full-map
    ''' count on each call, and always clears pChecked. When hidden, neither flag is assigned.
    ''' </summary>
    Public Shared Sub cFilterProperty_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_FilterProperty.UpdateState

        If My.Settings.FP_Enabled = True Then
            cmd_FilterProperty.VisibleInRibbon = True

            ' ---  Get the count of topics containing Custom Properties to see if Filter Properties can be used  ---
            If OMapMm.Documents.Count > 0 Then
                Dim NumberCP As Integer = 0
                For Each mmTopic As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics, False)
                    If mmTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        NumberCP = NumberCP + 1
                    End If
                Next

                If NumberCP > 0 Then
                    pChecked = False
                    pEnabled = True
                Else
                    pChecked = False
                    pEnabled = False
                End If
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_FilterProperty.VisibleInRibbon = False
        End If

    End Sub

#End Region

#Region "cSortProperty_Click: "

    ''' <summary>
    ''' Sorts the selected topic's direct subtopics by a chosen custom property. The property name
    ''' picked in the dialog is the only argument passed to M_SortByProperty.SortByPropertyMain.
    ''' </summary>
    Public Shared Sub cSortProperty_Click() Handles cmd_SortProperty.Click

        Dim OMapDoc As Mindjet.MindManager.Interop.Document

        If OMapMm.Documents.Count > 0 Then
            OMapDoc = OMapMm.ActiveDocument
            If OMapDoc.Selection.IsEmpty = False Then
                If OMapDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                    Exit Sub
                End If
            Else
                MsgBox("You must have a Map Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
                Exit Sub
            End If
        Else
            MsgBox("you need to have a Map open and Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Info.")
            Exit Sub
        End If

        If OMapMm.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' A topic with zero or one child is rejected before any loop runs, since at least
                ' two children are needed for a sort.
                If OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                    Dim NumberSTCP As Integer = 0
                    For Each mmTopic As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False)
                        If mmTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                            NumberSTCP = NumberSTCP + 1
                        End If
                    Next
                    ' At least two children must carry custom properties. Example: three subtopics
                    ' with only one holding properties gives NumberSTCP = 1, so the message is
                    ' shown and no dialog opens.
                    If NumberSTCP > 1 Then
                        Dim frmF_SortByProperty As New F_SortByProperty
                        frmF_SortByProperty.Location = NewFormScreenPosition(frmF_SortByProperty)
                        If frmF_SortByProperty.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            M_SortByProperty.SortByPropertyMain(frmF_SortByProperty.cbxPropertyList.Text)
                        Else
                            frmF_SortByProperty.Close()
                            frmF_SortByProperty.Dispose()
                        End If
                    Else
                        MsgBox("You must select a Topic that contains at least two Sub-Topics with Custom Properties.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Information")
                        Exit Sub
                    End If
                Else
                    MsgBox("You must select a Topic that contains at least two Sub-Topics with Custom Properties.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Information")
                    Exit Sub
                End If
            Else
                MsgBox("You must select a Topic that contains at least two Sub-Topics with Custom Properties.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Information")
                Exit Sub
            End If
        Else
            MsgBox("You must select a Topic that contains at least two Sub-Topics with Custom Properties.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP for MindManager Information")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Applies the click handler's rule, more than one subtopic and at least two with custom
    ''' properties, to enable the command, which is visible only while SP_Enabled is set. Each path
    ''' that runs clears pChecked, and a hidden command leaves both flags untouched.
    ''' </summary>
    Public Shared Sub cSortProperty_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_SortProperty.UpdateState

        If My.Settings.SP_Enabled = True Then
            cmd_SortProperty.VisibleInRibbon = True
            If OMapMm.Documents.Count > 0 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        Dim NumberSTCP As Integer = 0
                        For Each mmTopic As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False)
                            If mmTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                                NumberSTCP = NumberSTCP + 1
                            End If
                        Next
                        If NumberSTCP > 1 Then
                            pChecked = False
                            pEnabled = True
                        Else
                            pChecked = False
                            pEnabled = False
                        End If
                    Else
                        pChecked = False
                        pEnabled = False
                    End If
                Else
                    pChecked = False
                    pEnabled = False
                End If
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_SortProperty.VisibleInRibbon = False
        End If

    End Sub
#End Region

#Region "cQuickPDF_Click: "

    ''' <summary>
    ''' Saves through M_QuickPDF.SaveAsQuickPDF with no checks here; the UpdateState routine below
    ''' disables the command when no document is open.
    ''' </summary>
    Public Shared Sub cQuickPDF_Click() Handles cmd_QuickPDF.Click

        M_QuickPDF.SaveAsQuickPDF()

    End Sub
    ''' <summary>
    ''' Visibility follows SettQuickPdfEnabled; when visible, the command is enabled exactly when at
    ''' least one document is open. pChecked is never set.
    ''' </summary>
    Public Shared Sub cQuickPDF_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_QuickPDF.UpdateState

        If My.Settings.SettQuickPdfEnabled = True Then
            cmd_QuickPDF.VisibleInRibbon = True
            If OMapMm.Documents.Count > 0 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        Else
            cmd_QuickPDF.VisibleInRibbon = False
        End If

    End Sub
#End Region

#Region " cTopicTrackerLE_Main_Click: "

    ''' <summary>
    ''' Starts tracking the selected topic. OrElse stops at an empty Documents collection, so
    ''' ActiveDocument is read only when a map is open. A topic that already holds the tracker's
    ''' attribute namespace is refused with a message.
    ''' </summary>
    Public Shared Sub CTopicTrackerLEMain_Click() Handles cmd_TopicTrackerLEMain.Click

        If OMapMm.Documents.Count = 0 OrElse OMapMm.ActiveDocument.Selection.PrimaryTopic Is Nothing Then
            MsgBox("There is no Topic selected!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Topic TrackerLE: Information")
            Exit Sub
        End If
        If OMapMm.ActiveDocument.Selection.PrimaryTopic.HasAttributesNamespace(M_TopicTrackerLE.uri_TopicTrackerLE) = False Then
            Dim F_TopicTrackerLETrackTopic As New F_TopicTrackerLETrackTopic
            F_TopicTrackerLETrackTopic.Location = NewFormScreenPosition(F_TopicTrackerLETrackTopic)
            If F_TopicTrackerLETrackTopic.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The first argument to Sub_TrackTopic is False when the include-subtopics box is
                ' checked and True when it is not; the second is the text typed in TextBox1. A
                ' cancelled dialog does nothing.
                If F_TopicTrackerLETrackTopic.cbxIncudeSubTopics.CheckState = CheckState.Checked Then
                    M_TopicTrackerLE.Sub_TrackTopic(False, F_TopicTrackerLETrackTopic.TextBox1.Text)
                Else
                    M_TopicTrackerLE.Sub_TrackTopic(True, F_TopicTrackerLETrackTopic.TextBox1.Text)
                End If
            End If
        Else
            MsgBox("The selected Topic is already a tracked Topic!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Topic TrackerLE: Information")
        End If

    End Sub

    ''' <summary>
    ''' Always enabled; the click handler does its own checks and reports problems by message.
    ''' </summary>
    Public Shared Sub CTopicTrackerLEMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicTrackerLEMain.UpdateState

        pEnabled = True

    End Sub
#End Region

#Region " CTopicTrackerLEUpdateMap_Click: "

    ''' <summary>
    ''' Opens the refresh dialog for the active map only after the map has been saved.
    ''' </summary>
    Public Shared Sub CTopicTrackerLEUpdateMap_Click() Handles cmd_TopicTrackerLEUpdateMap.Click

        If OMapMm.Documents.Count > 0 Then
            ' A document path shorter than five characters is taken to mean the map has no file
            ' yet, so the refresh is refused.
            If OMapMm.ActiveDocument.Path.Length < 5 Then
                MsgBox("The Map needs to be saved before you can update the Topics!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Topic TrackerLE: Map Not Saved!")
            Else
                Dim F_TopicTrackerLERefresh As New F_TopicTrackerLERefresh
                F_TopicTrackerLERefresh.Location = NewFormScreenPosition(F_TopicTrackerLERefresh)
                ' The dialog runs modally and its result is not inspected; any work happens inside
                ' the form.
                F_TopicTrackerLERefresh.ShowDialog()
            End If
        Else
            MsgBox("There are no open Maps to update!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Topic TrackeLE: Information")
        End If

    End Sub

    ''' <summary>
    ''' Wired to the update-map command's UpdateState and always enables it.
    ''' </summary>
    Public Shared Sub CTopicTrackerLETrackTopic_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicTrackerLEUpdateMap.UpdateState

        pEnabled = True

    End Sub
#End Region

#Region "cMapSnap_Click: "

    ''' <summary>
    ''' Delegates straight to M_MapSnap.sub_MapSnap with no check for an open map here.
    ''' </summary>
    Public Shared Sub cMapSnap_Click() Handles cmd_MapSnap.Click

        M_MapSnap.sub_MapSnap()

    End Sub

    ''' <summary>
    ''' Always enabled; the check mark mirrors MS_AutoSnapEnabled, which cMapSnapEnabled_Click
    ''' toggles.
    ''' </summary>
    Public Shared Sub cMapSnap_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSnap.UpdateState

        pEnabled = True
        If My.Settings.MS_AutoSnapEnabled = True Then
            pChecked = True
        ElseIf My.Settings.MS_AutoSnapEnabled = False Then
            pChecked = False
        End If

    End Sub

#End Region

#Region "cMapSnapEdit_Click: "

    ''' <summary>
    ''' Delegates to M_MapSnap.sub_MapSnapEdit; the UpdateState routine below decides when the
    ''' command can be used.
    ''' </summary>
    Public Shared Sub cMapSnapEdit_Click() Handles cmd_MapSnapEdit.Click

        M_MapSnap.sub_MapSnapEdit()

    End Sub

    ''' <summary>
    ''' pChecked is never set, and AndAlso keeps CentralTopic from being read when no document is
    ''' active.
    ''' </summary>
    Public Shared Sub cMapSnapEdit_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSnapEdit.UpdateState

        ' Editing a snapshot is possible only when a map is open and its central topic carries the
        ' MapSnap attribute namespace. The task pane menu item is enabled or disabled to match the
        ' ribbon.
        If OMapMm.ActiveDocument IsNot Nothing AndAlso OMapMm.ActiveDocument.CentralTopic.ContainsAttributesNamespace("http://OlympicMapSnap") = True Then
            pEnabled = True
            FrmTaskPaneMap2.EditMapSnapToolStripMenuItem.Enabled = True
        Else
            pEnabled = False
            FrmTaskPaneMap2.EditMapSnapToolStripMenuItem.Enabled = False
        End If

    End Sub

#End Region

#Region "cMapSnapOpenSnapFolder_Click: "
    ''' <summary>
    ''' Opens the snapshot folder by passing its path to the xdg-open command. Backslashes in the
    ''' stored path become the platform's separator, and the path is wrapped in double quotes so
    ''' spaces stay in one argument. Any exception is shown in a message box.
    ''' </summary>
    Public Shared Sub cMapSnapOpenSnapFolder_Click() Handles cmd_MapSnapOpenSnapFolder.Click

        Try
            Process.Start("xdg-open", """" & M_MapSnap.s_MapSnapDefaultDirectory.ToString.Replace("\", IO.Path.DirectorySeparatorChar) & """")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Always enabled, whether or not a map is open.
    ''' </summary>
    Public Shared Sub cMapSnapOpenSnapFolder_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSnapOpenSnapFolder.UpdateState

        pEnabled = True

    End Sub
#End Region

#Region "cMapSnapEnabled_Click: "

    ''' <summary>
    ''' Flips MS_AutoSnapEnabled, starts or stops the timer through M_MapSnapTimer to match, then
    ''' saves so the choice persists. ElseIf matters here: two separate If blocks would turn the
    ''' setting back on within the same call.
    ''' </summary>
    Public Shared Sub cMapSnapEnabled_Click() Handles cmd_MapSnapEnabled.Click

        If My.Settings.MS_AutoSnapEnabled = True Then
            My.Settings.MS_AutoSnapEnabled = False
            M_MapSnapTimer.DisableAutoSnap()
        ElseIf My.Settings.MS_AutoSnapEnabled = False Then
            My.Settings.MS_AutoSnapEnabled = True
            M_MapSnapTimer.EnableAutoSnap()
        End If
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Restyles the ribbon and the task pane on each call. When enabled: green flag image,
    ''' "Enabled" caption, gold task pane button. When disabled: red flag, "Disabled" caption,
    ''' default light color. The command stays enabled both ways, and image paths are built from
    ''' str_MapAppPath plus an Images folder.
    ''' </summary>
    Public Shared Sub cMapSnapEnabled_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSnapEnabled.UpdateState

        If My.Settings.MS_AutoSnapEnabled = True Then
            pEnabled = True
            cmd_MapSnapEnabled.ImagePath = str_MapAppPath & "\Images\Flag_Green.png"
            cmd_MapSnapEnabled.Caption = "Auto-Snap Enabled"
            FrmTaskPaneMap2.btnMapSnap.BackColor = System.Drawing.Color.Gold
            FrmTaskPaneMap2.AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap (Enabled)"
        ElseIf My.Settings.MS_AutoSnapEnabled = False Then
            pEnabled = True
            cmd_MapSnapEnabled.ImagePath = str_MapAppPath & "\Images\Flag_Red.png"
            cmd_MapSnapEnabled.Caption = "Auto-Snap Disabled"
            FrmTaskPaneMap2.btnMapSnap.BackColor = System.Drawing.Color.FromName("ControlLightLight")
            FrmTaskPaneMap2.AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap (Disabled)"
        End If

    End Sub
#End Region

#Region "cTopicSplit_Click: "
    ''' <summary>
    ''' Splits the selected topic's formatted title at "^" and "~" marks, keeping each piece's rich
    ''' text. The title RTF goes through the clipboard into the hidden rich text box rtf1, and each
    ''' pass cuts off text up to the next mark. The mark after a piece decides its place: "^" makes
    ''' a sibling (the first one reuses the original topic), "~" a child of the current topic.
    ''' Example: "A^B~C^D" leaves A in the original, B as its child, C and D as its siblings.
    ''' </summary>
    Public Shared Sub _cTopicSplit_Click() Handles cmd_TopicSplit.Click
        Dim cTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
        ' The parent is captured before the loop because cTopic is reassigned while splitting. "^"
        ' siblings are always added under this original parent; the central topic has none, so
        ' its later "^" sections become its own subtopics.
        Dim parentTopic As Topic = If(cTopic.ParentTopic, cTopic)
        Dim frmrtfControl1 As New frmRTFControl
        Dim bolIsSubTopic As Boolean = False
        ' The clipboard is cleared and overwritten here and again for each piece, so whatever the
        ' user had copied is replaced.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(cTopic.Title.TextRTF, TextDataFormat.Rtf)
        Try
            ' Pasting into the rich text box turns the RTF string into text whose Text and
            ' SelectedRtf can be sliced; a paste failure is reported, but the loop still runs on
            ' whatever text is there.
            frmrtfControl1.rtf1.Paste()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim selChar As Char
        While frmrtfControl1.rtf1.TextLength > 0
            ' intStartPos counts the characters before the first mark, which is the piece's
            ' length; for "AB^C" it ends at 2.
            Dim intStartPos As Integer = 0
            For Each selChar In frmrtfControl1.rtf1.Text
                If selChar = "^"c Or selChar = "~"c Then
                    Exit For
                End If
                intStartPos += 1
            Next
            ' A last piece with no delimiter after it becomes a sibling, as if it ended in "^".
            If intStartPos = frmrtfControl1.rtf1.TextLength Then selChar = "^"c
            frmrtfControl1.rtf1.Select(0, intStartPos)
            My.Computer.Clipboard.SetText(frmrtfControl1.rtf1.SelectedRtf, TextDataFormat.Rtf)
            Select Case selChar
                Case "^"c
                    ' bolIsSubTopic records whether the original topic has already received its
                    ' first "^" piece. cTopic.Text is cleared before inserting so the piece
                    ' replaces the old title instead of being added to it.
                    If bolIsSubTopic = False Then
                        cTopic.Text = ""
                        cTopic.Title.InsertTextRTF(1, frmrtfControl1.rtf1.SelectedRtf)
                        bolIsSubTopic = True
                    Else
                        cTopic = parentTopic.AddSubTopic("")
                        cTopic.Title.InsertTextRTF(1, frmrtfControl1.rtf1.SelectedRtf)
                    End If
                Case "~"c
                    ' The "~" piece becomes a child of whatever topic cTopic holds, which after a
                    ' "^" piece is that newly made sibling.
                    cTopic = cTopic.AddSubTopic("")
                    cTopic.Title.InsertTextRTF(1, frmrtfControl1.rtf1.SelectedRtf)
            End Select
            ' Removes the delimiter and a line break right after it, so a pair such as "^" plus a
            ' line break disappears together. Each pass shrinks the text, which is what ends the
            ' While loop.
            frmrtfControl1.rtf1.Select(0, intStartPos + If(Mid(frmrtfControl1.rtf1.Text, intStartPos + 2, 1) = vbLf, 2, 1))
            frmrtfControl1.rtf1.SelectedText = ""
            My.Computer.Clipboard.Clear()
            ' After a "~" piece cTopic steps back to its owner, so consecutive "~" pieces become
            ' siblings under one topic rather than a deeper chain. After a "^" piece cTopic stays
            ' on the topic just made.
            If selChar = "^"c Then
            ElseIf selChar = "~"c Then
                cTopic = cTopic.ParentTopic
            End If
        End While
        frmrtfControl1.Dispose()
    End Sub

    ''' <summary>
    ''' Enabled only when the primary selection is a topic whose plain text contains both a "^" and
    ''' a "~"; a title with only one kind of mark leaves the command disabled.
    ''' </summary>
    Public Shared Sub cTopicSplit_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicSplit.UpdateState
        If OMapMm.Documents.Count > 0 Then
            Dim currDoc As Document = OMapMm.ActiveDocument
            If currDoc.Selection.PrimaryObject IsNot Nothing AndAlso currDoc.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                Dim currTopic As Topic = currDoc.Selection.PrimaryTopic
                If (currTopic.Text.Contains("^") And currTopic.Text.Contains("~")) Then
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
    End Sub
#End Region

#Region "MapAutoRelatedTopics: "

    ''' <summary>
    ''' Toggles the AutoRelationship setting and recolors the task pane button to match, khaki when
    ''' on and the default light color when off, then saves.
    ''' </summary>
    Public Shared Sub _cMapAutoRelatedTopics_Click() Handles cmd_MapAutoRelatedTopics.Click

        If My.Settings.AutoRelationship = False Then
            My.Settings.AutoRelationship = True
            FrmTaskPaneMap2.btnAutoViewRelationships.BackColor = System.Drawing.Color.Khaki
        ElseIf My.Settings.AutoRelationship = True Then
            My.Settings.AutoRelationship = False
            FrmTaskPaneMap2.btnAutoViewRelationships.BackColor = System.Drawing.Color.FromName("ControlLightLight")
        End If
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Visibility follows AutoViewRelationshipsEnabled. When visible, the check mark and the task
    ''' pane button color both follow AutoRelationship on every call, and the command is enabled;
    ''' when hidden, neither flag is assigned.
    ''' </summary>
    Public Shared Sub cMapAutoRelatedTopics_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapAutoRelatedTopics.UpdateState

        If My.Settings.AutoViewRelationshipsEnabled = True Then
            cmd_MapAutoRelatedTopics.VisibleInRibbon = True
            If My.Settings.AutoRelationship = True Then
                pChecked = True
                FrmTaskPaneMap2.btnAutoViewRelationships.BackColor = System.Drawing.Color.Khaki
            ElseIf My.Settings.AutoRelationship = False Then
                pChecked = False
                FrmTaskPaneMap2.btnAutoViewRelationships.BackColor = System.Drawing.Color.FromName("ControlLightLight")
            End If
            pEnabled = True
        Else
            cmd_MapAutoRelatedTopics.VisibleInRibbon = False
        End If

    End Sub

#End Region

#Region "cMapAutoTask_Click: "
    ''' <summary>
    ''' Uses the related-topics toggle pattern for the AutoTask setting and the btnAutoViewTaskpane
    ''' button, saving immediately.
    ''' </summary>
    Public Shared Sub cMapAutoTask_Click() Handles cmd_MapAutoTask.Click

        If My.Settings.AutoTask = False Then
            My.Settings.AutoTask = True
            FrmTaskPaneMap2.btnAutoViewTaskpane.BackColor = System.Drawing.Color.Khaki
        ElseIf My.Settings.AutoTask = True Then
            My.Settings.AutoTask = False
            FrmTaskPaneMap2.btnAutoViewTaskpane.BackColor = System.Drawing.Color.FromName("ControlLightLight")
        End If
        My.Settings.Save()

    End Sub

#End Region

End Class
