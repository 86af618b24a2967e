' Adds command handlers for a MindManager add-in that work on the links of the selected topic,
' plus the command and topic-finder fields that the rest of the class wires to events. A Click
' handler shows a dialog, and only when the user confirms does it pass the dialog's three checkbox
' states to a worker routine. Split_Hyperlinks_Attachments moves each hyperlink or attachment of
' the primary topic onto its own new subtopic, optionally removing the originals. The UpdateState
' handlers decide whether each ribbon command is enabled, checking that a map is open and, for the
' splitter, what the selection holds. All work goes through the shared OMapMm application object
' and its ActiveDocument.
Imports System.Resources
Imports System.Runtime.InteropServices

Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Imports Syncfusion
Imports System.Security
Imports System.IO
Imports System.IO.StringReader
Imports Newtonsoft.Json
Imports System.Data.SQLite


Partial Public Class Connect

#Region "A) ********************G E N E R A L ********************"


#Region "A1_LINKS"

#Region "A_Link Manager"

    Public Shared Sub cmd_LinkManager_Click() Handles cmd_LinkManager.Click

    End Sub
    ''' <summary>
    ''' The command is enabled whenever a map is open; pChecked is never assigned, so it keeps
    ''' whatever value the caller passed in.
    ''' </summary>
    Public Shared Sub cmd_LinkManager_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_LinkManager.UpdateState

        If Not M_MapHelpers.F_MapOpen Then
            pEnabled = False
            Exit Sub
        End If

        pEnabled = True

    End Sub

#End Region

#Region "A_Link Splitter"

    ''' <summary>
    ''' The dialog is placed by NewFormScreenPosition before it opens, and any result other than OK
    ''' leaves the map untouched.
    ''' </summary>
    Public Shared Sub cmd_LinkSplitter_Click() Handles cmd_LinkSplitter.Click
        Dim F As New F_LinkSplitter
        F.Location = NewFormScreenPosition(F)
        If F.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Split_Hyperlinks_Attachments(F.cbxHyperlinks.Checked, F.cbxAttachments.Checked, F.cbxRemoveOriginals.Checked)

        End If
    End Sub

    ''' <summary>
    ''' Works only on the primary topic of the current selection, running the hyperlink pass and
    ''' then the attachment pass. Each flag is read independently, so either pass can run alone.
    ''' </summary>
    Public Shared Sub Split_Hyperlinks_Attachments(ByRef bool_Hyperlinks As Boolean, ByRef bool_Attachments As Boolean, ByRef bool_Remove As Boolean)

        If bool_Hyperlinks Then
            Dim top As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
            Dim copyFailed As Boolean = False
            ' Each hyperlink gets its own subtopic titled with the link's title. A failure on one
            ' link is reported and the loop carries on with the next link.
            For Each link As Hyperlink In top.Hyperlinks
                Try
                    Dim topSub As Topic = top.AddSubTopic(link.Title)
                    Dim lin As Hyperlink
                    ' A link with an empty address is recreated against the active map's own file.
                    ' The bookmark and topic GUID fields copied below can then carry the in-map
                    ' target.
                    If link.Address <> "" Then
                        lin = topSub.Hyperlinks.AddHyperlink(link.Address)
                    Else
                        lin = topSub.Hyperlinks.AddHyperlink(OMapMm.ActiveDocument.FullName)
                    End If

                    ' Only non-empty string properties are copied, so empty ones keep the new
                    ' hyperlink's defaults. Absolute, MapLinkType and SourceFileHandling are
                    ' copied unconditionally because they are not strings.
                    If link.Title.Length > 0 Then lin.Title = link.Title
                    lin.Absolute = link.Absolute
                    If link.Arguments.Length > 0 Then lin.Arguments = link.Arguments
                    If link.Bookmark.Length > 0 Then lin.Bookmark = link.Bookmark
                    lin.MapLinkType = link.MapLinkType
                    lin.SourceFileHandling = link.SourceFileHandling
                    If link.Target.Length > 0 Then lin.Target = link.Target
                    If link.TextToDisplay.Length > 0 Then lin.TextToDisplay = link.TextToDisplay
                    If link.TopicBookmarkGuid.Length > 0 Then lin.TopicBookmarkGuid = link.TopicBookmarkGuid
                    If link.TopicBookmarkName.Length > 0 Then lin.TopicBookmarkName = link.TopicBookmarkName
                    If link.TopicLabel.Length > 0 Then lin.TopicLabel = link.TopicLabel
                    If link.TopicLabelGuid.Length > 0 Then lin.TopicLabelGuid = link.TopicLabelGuid
                    If link.TopicLabelName.Length > 0 Then lin.TopicLabelName = link.TopicLabelName

                Catch ex As Exception
                    copyFailed = True
                    MsgBox(ex.ToString)
                End Try


            Next

            ' Originals are removed only after the copy loop has finished, so no copy reads from a
            ' link that is already gone, and they are kept if any copy failed.
            If bool_Remove AndAlso Not copyFailed Then
                ' The upper bound is evaluated once, and index 1 is removed each time because the
                ' collection shifts down. With 3 links the loop runs 3 times, each time deleting
                ' whatever link is currently first.
                For i As Integer = 1 To top.Hyperlinks.Count
                    top.Hyperlinks.Remove(1)
                Next
            End If

        End If

        If bool_Attachments Then
            Dim top As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
            ' Each attachment is written to the general temp folder under its own file name, and
            ' the new subtopic's attachment is added from that file. Two attachments with the same
            ' name reuse one path, but each copy is added before the next save overwrites it.
            For Each att As Attachment In top.Attachments
                Dim topSub As Topic = top.AddSubTopic(att.FileName)
                Dim strPath As String = str_GeneralTempFolder & "\" & att.FileName
                att.SaveAs(strPath)
                topSub.Attachments.Add(strPath)
            Next

            If bool_Remove Then
                ' Uses the same remove-first-index pattern as the hyperlink removal. Here removal
                ' depends only on bool_Remove.
                For i As Integer = 1 To top.Attachments.Count
                    top.Attachments.Remove(1)
                Next
            End If

            'delete all attachments from Temp_Folder!!!!!!!!!!!!
            Dim strFilesToDelete() As String = Directory.GetFiles(str_GeneralTempFolder)
            For Each strFile As String In strFilesToDelete
                File.Delete(strFile)
            Next

        End If

    End Sub

    ''' <summary>
    ''' The splitter is enabled only when three conditions hold: a map is open, the primary selected
    ''' object is a topic, and that topic has at least one hyperlink or attachment.
    ''' </summary>
    Public Shared Sub cmd_LinkSplitter_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_LinkSplitter.UpdateState

        If Not M_MapHelpers.F_MapOpen Then
            pEnabled = False
            Exit Sub
        End If


        ' OrElse checks for Nothing first, so the Type property is never read from an empty
        ' selection.
        If OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing OrElse Not OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
            pEnabled = False
            Exit Sub
        End If

        ' Or evaluates both counts even when the first is already positive.
        If OMapMm.ActiveDocument.Selection.PrimaryTopic.Hyperlinks.Count > 0 Or OMapMm.ActiveDocument.Selection.PrimaryTopic.Attachments.Count > 0 Then

            pEnabled = True

        Else

            pEnabled = False

        End If

    End Sub

#End Region

#Region "A_Link RollUp"


    ''' <summary>
    ''' Follows the same dialog pattern as the splitter, passing the same three checkbox states to
    ''' RollUp_Hyperlinks_Attachments.
    ''' </summary>
    Public Shared Sub cmd_LinkRollUp_Click() Handles cmd_LinkRollUp.Click
        Dim F As New F_LinkRollUp
        F.Location = NewFormScreenPosition(F)
        If F.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            RollUp_Hyperlinks_Attachments(F.cbxHyperlinks.Checked, F.cbxAttachments.Checked, F.cbxRemoveOriginals.Checked)

        End If
    End Sub

#End Region


#End Region


#Region "A5_MAP"

#Region "MAP OPENCLOSE MAPMANAGER"

#Region "S_CMtOpenCloseMapManager"

#End Region


#End Region

#Region "MAP QUICKSORT"

#Region "S_MapQuickSort"
#End Region

#End Region

#Region "MAP AUTOTASK"

#Region "S_MapAutoTask"
#End Region

#Region "S_MapLeftMap"
#End Region


#End Region

#Region "MAP AUTORELATETOPICS"

#Region "S_MapAutoRelatedTopics"
#End Region

#End Region

#Region "MAP VERTICAL TOPIC TEXT"

#Region "S_MapVerticalTopicText"
#End Region

#End Region

#Region "MAP DATE FORMAT"

#Region "S_MapTopicToDate"
#End Region

#End Region

#Region "MAP TOPICSTOMAPMARKERS"

#Region "S_MapTopicsToMapMarkers"
#End Region

#End Region


#Region "MAP CREATECALLOUT"

#Region "S_MapSwitchTopicToCallOut"
#End Region

#End Region

#Region "MAP SETONCELASTSEND"

#Region "S_MapSumOfTopics"
#End Region


#End Region

#Region "MAP SUBTOPICSTONOTES"

#Region "S_MapSubTopicsToNotes"
#End Region

#End Region

#Region "MAP TOPICCALCULATOR"

#Region "S_MapTopicCalculator"
#End Region


#End Region

#Region "MAP SPLITHYPERLINKSANDATTACHMENTS"

#Region "S_MapHyperlinksToAttachments"
#End Region

#End Region

#Region "MAP SENDTOMAPSMEMBERS"

#Region "S_MapSendToLinkedMaps"
#End Region


#End Region

#Region "MAP MAPSHADER"

#Region "S_MapMapShader"
#End Region


#End Region

#Region "MAP TOPICFINDER"

#Region "S_TopicFinder"
#End Region

#End Region

#Region "MAP QUICKTASK"

#Region "S_MapQuickTask"
#End Region

#End Region

#Region "MAP SWEEPER"

#Region "S_MapSweeper"
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses elsewhere in the class can bind to this
    ''' command's events. This is an instance field, unlike the Shared commands declared further
    ''' down.
    ''' </summary>
    Private WithEvents cmd_MapAbout As Command


#End Region

#End Region

#End Region

#Region "A_GENERAL FUNCTIONS"

    ''' <summary>
    ''' Instance command fields whose events are bound through Handles clauses.
    ''' </summary>
    Private WithEvents cmd_MapUserGuide As Command
    Private WithEvents cmd_MapSettings As Command
    Private WithEvents cmd_MapWebsiteLink As Command
    Private WithEvents cmd_MapCheckForUpdates As Command

#End Region

#End Region

#Region "B_TOPIC"

#Region "B0_MODIFY TOPIC"

#Region "MAP HOMETOPIC"

#Region "S_MapHomeTopic"
    ''' <summary>
    ''' Shared command fields, so a single pair exists for the whole class, whichever Connect
    ''' instance is in use.
    ''' </summary>
    Private Shared WithEvents cmd_MapHomeTopicSet As Command
    Private Shared WithEvents cmd_MapHomeTopicClear As Command
#End Region

#End Region

#Region "MAP TOPICHEIGHT"

#Region "S_MapHomeTopic"

#End Region

#End Region

#Region "MAP DELETEFIXEDIMAGEWIDTH"

#Region "S_MapDeleteFixedTopicWidthImage"
#End Region

#End Region

#Region "MAP SHOWHIDETOPICPROPERTIES"

#Region "S_MapHideShowTopicProperties"
#End Region


#End Region

#End Region

#Region "B7_Map And Topic Favorites"

#Region "S_MapFavs"

#End Region


#End Region

#Region "B9_COMBINE TOPICS"

#Region "CMD_MapCombineTopics"


    ''' <summary>
    ''' Shared command fields whose events are bound through Handles clauses.
    ''' </summary>
    Private Shared WithEvents cmd_MapCombineTopicsStacked As Command
    Private Shared WithEvents cmd_MapCombineSubTopicsRollUp As Command

#End Region

#End Region

#End Region

#Region "D_PORTFOLIO"

#Region "D1_Biggerplate"
#Region "S_Biggerplate"
#End Region

#End Region
#End Region

#Region "E_MAPS.FOR.THAT"

#Region "S_MAPS_FOR_THAT"
#End Region

#End Region

#Region "F_MY LINKS"

#Region "CMD_MY_LINKS"

#End Region

#End Region

#Region "G_TOPICFINDER"


#Region "S_TopicFinder"
    ''' <summary>
    ''' Public WithEvents field, so both other code and Handles clauses in this class can reach this
    ''' TopicFinder and its events.
    ''' </summary>
    Public WithEvents tf_ImageExportTopicFinder As TopicFinder

#End Region

#End Region

End Class
