' Ribbon command handlers for the Connect class. Each UpdateState handler shows or hides its
' command according to a switch in My.Settings, and sets the enabled and checked flags it receives
' by reference. Each Click handler carries out the action: it opens or brings forward the Windows
' Character Map, opens the map collections form, or merges all sub-topics of the selected topic
' into that topic. The merge is either joined on one line or stacked on separate lines. Both merge
' handlers collect every sub-topic's text and data into lists, write them onto the selected topic,
' then lift grandchildren up and delete the merged sub-topics, all through the shared OMapMm
' application object.
#Region "Namespaces"
Imports System.Web.HttpUtility
Imports Microsoft.Office.Core
Imports Mindjet.MindManager.Interop
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Tools.SplitButton
Imports System.Threading
#End Region

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region "Global Variables and Definitions"

#End Region

#Region "Toolbars and Command Bar UI Elements"


#Region "Map Auto Task"
    ''' <summary>
    ''' Runs when MindManager asks for the command's state. The feature switch controls ribbon
    ''' visibility. When the command is visible, the AutoTask setting drives both the check mark and
    ''' the task pane button colour, so the two stay in step, with Khaki meaning on. When the
    ''' feature is off, pEnabled and pChecked are left as the caller passed them.
    ''' </summary>
    Public Shared Sub cMapAutoTask_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapAutoTask.UpdateState
        If My.Settings.AutoViewTaskInfoEnabled = True Then
            cmd_MapAutoTask.VisibleInRibbon = True
            If My.Settings.AutoTask = True Then
                pChecked = True
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewTaskpane.BackColor = Color.Khaki
            ElseIf My.Settings.AutoTask = False Then
                pChecked = False
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewTaskpane.BackColor = Color.FromName("ControlLightLight")
            End If
            pEnabled = True
        Else
            cmd_MapAutoTask.VisibleInRibbon = False
        End If
    End Sub
#End Region


#Region "Character Map"
    ''' <summary>
    ''' Visible only while the symbols feature is on. Both selection branches give the same flags,
    ''' so the command is enabled whenever at least one document is open, whatever is selected, and
    ''' disabled when none is.
    ''' </summary>
    Public Shared Sub cCharacterMap_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_CharacterMap.UpdateState
        If My.Settings.SettSymbolsEnabled = True Then
            cmd_CharacterMap.VisibleInRibbon = True
            If OMapMm.Documents.Count > 0 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pChecked = False
                    pEnabled = True
                Else
                    pChecked = False
                    pEnabled = True
                End If
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_CharacterMap.VisibleInRibbon = False
        End If
    End Sub
    ''' <summary>
    ''' Starts the Windows Character Map if no process named charmap is running; otherwise brings
    ''' each running instance forward and sends it a keystroke. A failure while listing processes is
    ''' shown and leaves bIsRunning False, so a new instance is then started.
    ''' </summary>
    Public Shared Sub cCharacterMap_Click() Handles cmd_CharacterMap.Click
        'Open Character Map
        Dim bIsRunning As Boolean = False

        Try
            Dim procList As Process() = Process.GetProcesses()
            ' ProcessName carries no .exe extension, so the comparison is against "charmap",
            ' matched exactly and case-sensitively.
            If procList.Any(Function(p) "charmap" = p.ProcessName) Then
                bIsRunning = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If bIsRunning = False Then
            Try
                Process.Start("charmap.exe")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ' Re-reads the process list; if every instance has exited since the first scan, the
            ' loop is skipped and nothing happens.
            If Process.GetProcessesByName("charmap").Length >= 1 Then
                Dim proc() As Process = Process.GetProcessesByName("charmap")
                For i As Integer = 0 To proc.Length - 1
                    ' AppActivate by process ID gives that window focus so SendWait delivers the
                    ' key to it; "~" is the SendKeys code for Enter, and SendWait blocks until the
                    ' key has been processed.
                    AppActivate(proc(i).Id)
                    SendKeys.SendWait("~")
                Next
            End If
        End If
    End Sub
#End Region

#Region "Map Collection Manager"
    ''' <summary>
    ''' Shows the command only while the collection feature is on and then always enables it; with
    ''' the feature off, the flags are left unchanged.
    ''' </summary>
    Public Shared Sub cMapCollectionAccess_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCollectionAccess.UpdateState
        If My.Settings.CollectionAccessEnabled = True Then
            cmd_MapCollectionAccess.VisibleInRibbon = True
            pEnabled = True
        Else
            cmd_MapCollectionAccess.VisibleInRibbon = False
        End If
    End Sub

    ''' <summary>
    ''' Each click creates a new modeless form, so repeated clicks open separate windows;
    ''' NewFormScreenPosition supplies its location before it is shown.
    ''' </summary>
    Public Shared Sub cMapCollectionAccess_Click() Handles cmd_MapCollectionAccess.Click
        Try
            Dim frmMapCollections As New Forms.FrmMapCollections
            frmMapCollections.Location = NewFormScreenPosition(frmMapCollections)
            frmMapCollections.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Combine Topics"
    ''' <summary>
    ''' Merges all direct sub-topics of the selected topic into it, with texts joined by single
    ''' spaces. The first loop only reads, collecting text and data from each sub-topic. The steps
    ''' after it write that data onto the selected topic: text, resources and notes are replaced,
    ''' while the other data is added to what the topic already has. Finally, each sub-topic's
    ''' children move up under the selected topic and the sub-topic is deleted. Any exception stops
    ''' the run where it is and is shown in a message box, so changes made before it stay in the
    ''' map.
    ''' </summary>
    Public Shared Sub _cMapCombineTopicsMain_Click() Handles cmd_MapCombineTopicsMain.Click
        Try
            'Temporary strings and names
            Dim strTempText As String = ""
            Dim strTempText_Combined As String = ""
            'Temporary arraylists holding information about the Selected Topic, sub-Topics and their data
            Dim arr_SubTopics As New ArrayList
            Dim arr_Hyperlinks As New ArrayList
            Dim arr_Attachments As New ArrayList
            Dim arr_Resources As New ArrayList
            Dim arr_ReviewComments As New ArrayList
            Dim arr_NotesText As New ArrayList
            Dim arr_AllIcons As New ArrayList
            Dim arr_TextLabels As New ArrayList
            Dim arr_Callouts As New ArrayList
            'Set the initial Active Topic
            Dim oMainTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

            ' The selected topic is expected to have sub-topics; the UpdateState handler enables
            ' this command only for a non-central topic with at least one.
            For Each oSubTopic As Mindjet.MindManager.Interop.Topic In oMainTopic.SubTopics()
                'TEXT - get the text and add to the combined text variable
                strTempText = oSubTopic.Text.Trim
                ' Example: sub-topic texts " Alpha " and "Beta" give "Alpha Beta". No separator is
                ' added while nothing has been collected, so a leading sub-topic with empty text
                ' adds no space, but an empty one in the middle leaves a double space.
                If strTempText_Combined.Length = 0 Then
                    strTempText_Combined = strTempText_Combined & strTempText
                Else
                    strTempText_Combined = strTempText_Combined & " " & strTempText
                End If

                ' Sub-topics are kept so they can be restructured and deleted after all their data
                ' has been copied; the other lists hold live objects read from them.
                arr_SubTopics.Add(oSubTopic)

                'HYPERLINKS - look for all hyperlinks and add them to the arraylist
                If oSubTopic.Hyperlinks.Count > 0 Then
                    For Each oHyperlink As Mindjet.MindManager.Interop.Hyperlink In oSubTopic.Hyperlinks
                        arr_Hyperlinks.Add(oHyperlink)
                    Next
                End If

                'ATTACHMENTS - look for all attachments and add them to the arraylist
                If oSubTopic.Attachments.Count > 0 Then
                    For Each oAttachment As Mindjet.MindManager.Interop.Attachment In oSubTopic.Attachments
                        arr_Attachments.Add(oAttachment)
                    Next
                End If

                'RESOURCES
                If oSubTopic.Task.Resources.Length > 0 Then
                    ' Stores the sub-topic's whole resource string as one entry; it is not split
                    ' on commas here.
                    arr_Resources.Add(oSubTopic.Task.Resources.ToString)
                End If

                'REVIEWCOMMENTS - look for all review comments and add to the arraylist
                If oSubTopic.ReviewComments.Count > 0 Then
                    For Each oReviewComment As Mindjet.MindManager.Interop.ReviewComment In oSubTopic.ReviewComments
                        arr_ReviewComments.Add(oReviewComment)
                    Next
                End If

                'NOTES - Look for notes and add their text to an arraylist
                If oSubTopic.Notes.IsEmpty = False Then
                    arr_NotesText.Add(oSubTopic.Notes.Text)
                End If

                'ICONS - Look for all icons and add to arraylist
                If oSubTopic.AllIcons.Count > 0 Then
                    For Each oIcon As Mindjet.MindManager.Interop.Icon In oSubTopic.AllIcons
                        arr_AllIcons.Add(oIcon)
                    Next
                End If

                'TEXTLABELS - Look for all textlabels and add to an arraylist
                If oSubTopic.TextLabels.Count > 0 Then
                    For Each oTextLabel As Mindjet.MindManager.Interop.TextLabel In oSubTopic.TextLabels
                        arr_TextLabels.Add(oTextLabel)
                    Next
                End If

                'CALLOUTS - Look for all callout topics and add to the arraylist
                If oSubTopic.CalloutTopics.Count > 0 Then
                    For Each oCalloutTopic As Mindjet.MindManager.Interop.Topic In oSubTopic.CalloutTopics
                        arr_Callouts.Add(oCalloutTopic)
                    Next
                End If

            Next

            ' Replaces the selected topic's own text rather than appending to it.
            oMainTopic.Text = strTempText_Combined.ToString.Trim

            'HYPERLINKS - if there are any hyperlinks
            If arr_Hyperlinks.Count > 0 Then
                For Each oHyperlink As Mindjet.MindManager.Interop.Hyperlink In arr_Hyperlinks
                    ' Only the address is carried over, as a new hyperlink on the selected topic.
                    oMainTopic.Hyperlinks.AddHyperlink(oHyperlink.Address)
                Next
            End If

            'ATTACHMENTS - if there are any attachments, add each of them to the TOC
            If arr_Attachments.Count > 0 Then
                For Each oAttachment As Mindjet.MindManager.Interop.Attachment In arr_Attachments
                    ' Attachments are copied through a file: each is saved under its file name in
                    ' the general temp folder, attached from there, then deleted. Two attachments
                    ' with the same file name reuse one path, each saved and removed in turn.
                    ' SpinWait(500) is a brief busy spin of 500 iterations, not a timed delay.
                    oAttachment.SaveAs(str_GeneralTempFolder & "\" & oAttachment.FileName)
                    Thread.SpinWait(500)
                    oMainTopic.Attachments.Add(str_GeneralTempFolder & "\" & oAttachment.FileName)
                    Thread.SpinWait(500)
                    System.IO.File.Delete(str_GeneralTempFolder & "\" & oAttachment.FileName)
                Next
            End If

            'RESOURCES
            Dim strTempResources_Combined As String = ""
            ' Example: sub-topic resources "Ann, Bob", "Bob" and "Ann, Bob" give "Ann, Bob, ". The
            ' first is added. "Bob" is skipped because ", Ann, Bob, " contains ", Bob, ". The
            ' repeat matches in full. The leading ", " lets the first entry of the combined string
            ' match as well.
            If arr_Resources.Count > 0 Then
                For Each strResource As String In arr_Resources
                    ' Duplicates are found by whole entry, so "Bob Lee" and "Bob" are both kept in
                    ' either order.
                    If Not (", " & strTempResources_Combined).Contains(", " & strResource & ", ") Then
                        strTempResources_Combined += String.Format("{0}, ", strResource.ToString)
                    End If
                Next
            End If
            ' Written even when nothing was collected, so the selected topic's resources then
            ' become empty; otherwise the value ends with ", ".
            oMainTopic.Task.Resources = strTempResources_Combined

            'REVIEWCOMMENTS - if there are any reviewcomments, add each of them to the TOC
            If arr_ReviewComments.Count > 0 Then
                For Each oReviewComment As Mindjet.MindManager.Interop.ReviewComment In arr_ReviewComments
                    ' Each comment is re-created on the selected topic with its original text,
                    ' author and date.
                    oMainTopic.ReviewComments.Add(oReviewComment.Text, oReviewComment.AuthorName, oReviewComment.Date)
                Next
            End If

            'NOTES - If there are any Notes
            Dim strTempNotes_Combined As String = ""
            ' Empty notes are skipped. Example: notes "A" and "B" become "A", newline, "-->",
            ' newline, "B", newline, "-->". Trim removes only the last newline, so the final
            ' marker stays.
            If arr_NotesText.Count > 0 Then
                For Each strNote As String In arr_NotesText
                    If strNote.Length > 0 Then
                        strTempNotes_Combined = strTempNotes_Combined.Insert(strTempNotes_Combined.Length, strNote)
                        strTempNotes_Combined = strTempNotes_Combined & vbNewLine & "-->" & vbNewLine
                    End If
                Next
            End If

            strTempNotes_Combined = strTempNotes_Combined.Trim
            oMainTopic.Notes.Text = strTempNotes_Combined
            oMainTopic.Notes.Commit()

            'ICONS - if there are any Icons
            If arr_AllIcons.Count > 0 Then
                For Each oIcon As Mindjet.MindManager.Interop.Icon In arr_AllIcons
                    ' Only custom and stock icons are copied; icons of any other type are lost
                    ' when their sub-topic is deleted.
                    If oIcon.Type = MmIconType.mmIconTypeCustom Then
                        oMainTopic.AllIcons.AddCustomIconFromMap(oIcon.CustomIconSignature, True)
                    ElseIf oIcon.Type = MmIconType.mmIconTypeStock Then
                        oMainTopic.AllIcons.AddStockIcon(oIcon.StockIcon, True)
                    End If
                Next
            End If

            'TEXTLABELS - if there are any textlabels
            If arr_TextLabels.Count > 0 Then
                For Each oTextLabel As Mindjet.MindManager.Interop.TextLabel In arr_TextLabels
                    ' Labels are re-added by name only.
                    oMainTopic.TextLabels.AddTextLabel(oTextLabel.Name, True)
                Next
            End If

            'CALLOUTS - If there are any Callouts
            Dim strTempCallouts_Combined As String = ""
            Dim strTempCallout As String = ""
            ' All callouts of all sub-topics become one new callout whose text joins theirs with "
            ' - ", e.g. "Risk" and "Cost" give "Risk - Cost". The original callouts go when their
            ' sub-topics are deleted.
            If arr_Callouts.Count > 0 Then
                For Each oCalloutTopic As Mindjet.MindManager.Interop.Topic In arr_Callouts
                    strTempCallout = oCalloutTopic.Text.Trim
                    If strTempCallouts_Combined.Length = 0 Then
                        strTempCallouts_Combined = strTempCallouts_Combined & strTempCallout
                    Else
                        strTempCallouts_Combined = strTempCallouts_Combined & " " & "-" & " " & strTempCallout
                    End If
                Next

                Dim oNewCalloutTopic As Mindjet.MindManager.Interop.Topic = oMainTopic.CalloutTopics.Add("")
                oNewCalloutTopic.Text = strTempCallouts_Combined
            End If

            ' Each grandchild is re-created under the selected topic, which is the merged
            ' sub-topic's parent, and is filled from its XML so it keeps its content and its own
            ' branch; the sub-topic is then deleted. This runs last because the lists above read
            ' from the sub-topics.
            For Each oTopic As Mindjet.MindManager.Interop.Topic In arr_SubTopics
                If oTopic.SubTopics.Count > 0 Then
                    For Each oSubTopic As Mindjet.MindManager.Interop.Topic In oTopic.SubTopics
                        Dim tXML As String = oSubTopic.Xml
                        ' AddSubTopic creates the topic with the plain text, and assigning Xml
                        ' then overwrites it with the full copy.
                        oTopic.ParentTopic.AddSubTopic(oSubTopic.Text).Xml = tXML
                    Next
                End If
                oTopic.Delete()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enabled only when a document is open and the primary selection is a topic that is not the
    ''' central topic and has at least one sub-topic. pChecked is always cleared while the feature
    ''' is visible. With an empty selection, pEnabled is left as passed in.
    ''' </summary>
    Public Shared Sub _cMapCombineTopicsMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCombineTopicsMain.UpdateState
        If My.Settings.CombineSubTopicsEnabled = True Then
            cmd_MapCombineTopicsMain.VisibleInRibbon = True
            pChecked = False
            If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then
                Dim oDocument As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                If oDocument.Selection.IsEmpty = False Then
                    ' PrimaryObject is read only after IsEmpty is False, so a selected object
                    ' exists at this point.
                    If oDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        If oDocument.Selection.PrimaryTopic.IsCentralTopic = False Then
                            If oDocument.Selection.PrimaryTopic.SubTopics.Count > 0 Then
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
                End If
            End If
        Else
            cmd_MapCombineTopicsMain.VisibleInRibbon = False
        End If

    End Sub

    ''' <summary>
    ''' The same merge as the plain Combine Topics command, with three differences. Sub-topic texts
    ''' are joined by line feeds, so the merged text is stacked on separate lines. Notes are
    ''' separated by a blank line, and empty notes are not skipped. Icons are held as Object and
    ''' read late-bound.
    ''' </summary>
    Public Shared Sub _cMapCombineTopicsStacked_Click() Handles cmd_MapCombineTopicsStacked.Click
        Try
            'Temporary strings and names
            Dim strTempText As String = ""
            Dim strTempText_Combined As String = ""
            'Temporary arraylists holding information about the Selected Topic, sub-Topics and their data
            Dim arr_SubTopics As New ArrayList
            Dim arr_Hyperlinks As New ArrayList
            Dim arr_Attachments As New ArrayList
            Dim arr_Resources As New ArrayList
            Dim arr_ReviewComments As New ArrayList
            Dim arr_NotesText As New ArrayList
            Dim arr_AllIcons As New ArrayList
            Dim arr_TextLabels As New ArrayList
            Dim arr_Callouts As New ArrayList
            'Set the initial Active Topic
            Dim oMainTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

            For Each oSubTopic As Mindjet.MindManager.Interop.Topic In oMainTopic.SubTopics()
                'TEXT - get the text and add to the combined text variable
                strTempText = oSubTopic.Text.Trim
                If strTempText_Combined.Length = 0 Then
                    strTempText_Combined = strTempText_Combined & strTempText
                Else
                    ' Example: "Alpha" and "Beta" give "Alpha" & vbLf & "Beta", shown as two lines
                    ' in the topic.
                    strTempText_Combined = strTempText_Combined & vbLf & strTempText
                End If

                arr_SubTopics.Add(oSubTopic)

                'HYPERLINKS - look for all hyperlinks and add them to the arraylist
                If oSubTopic.Hyperlinks.Count > 0 Then
                    For Each oHyperlink As Mindjet.MindManager.Interop.Hyperlink In oSubTopic.Hyperlinks
                        arr_Hyperlinks.Add(oHyperlink)
                    Next
                End If

                'ATTACHMENTS - look for all attachments and add them to the arraylist
                If oSubTopic.Attachments.Count > 0 Then
                    For Each oAttachment As Mindjet.MindManager.Interop.Attachment In oSubTopic.Attachments
                        arr_Attachments.Add(oAttachment)
                    Next
                End If

                'RESOURCES
                If oSubTopic.Task.Resources.Length > 0 Then
                    arr_Resources.Add(oSubTopic.Task.Resources.ToString)
                End If

                'REVIEWCOMMENTS - look for all review comments and add to the arraylist
                If oSubTopic.ReviewComments.Count > 0 Then
                    For Each oReviewComment As Mindjet.MindManager.Interop.ReviewComment In oSubTopic.ReviewComments
                        arr_ReviewComments.Add(oReviewComment)
                    Next
                End If

                'NOTES - Look for notes and add their text to an arraylist
                If oSubTopic.Notes.IsEmpty = False Then
                    arr_NotesText.Add(oSubTopic.Notes.Text)
                End If

                'ICONS - Look for all icons and add to arraylist
                If oSubTopic.AllIcons.Count > 0 Then
                    ' Icons are kept as Object, so Type, CustomIconSignature and StockIcon below
                    ' are resolved at run time rather than through the Icon interface.
                    For Each oIcon As Object In oSubTopic.AllIcons
                        arr_AllIcons.Add(oIcon)
                    Next
                End If

                'TEXTLABELS - Look for all textlabels and add to an arraylist
                If oSubTopic.TextLabels.Count > 0 Then
                    For Each oTextLabel As Mindjet.MindManager.Interop.TextLabel In oSubTopic.TextLabels
                        arr_TextLabels.Add(oTextLabel)
                    Next
                End If

                'CALLOUTS - Look for all callout topics and add to the arraylist
                If oSubTopic.CalloutTopics.Count > 0 Then
                    For Each oCalloutTopic As Mindjet.MindManager.Interop.Topic In oSubTopic.CalloutTopics
                        arr_Callouts.Add(oCalloutTopic)
                    Next
                End If

            Next

            oMainTopic.Text = strTempText_Combined.Trim

            'HYPERLINKS - if there are any hyperlinks
            If arr_Hyperlinks.Count > 0 Then
                For Each oHyperlink As Mindjet.MindManager.Interop.Hyperlink In arr_Hyperlinks
                    oMainTopic.Hyperlinks.AddHyperlink(oHyperlink.Address)
                Next
            End If

            'ATTACHMENTS - if there are any attachments, add each of them to the TOC
            If arr_Attachments.Count > 0 Then
                For Each oAttachment As Mindjet.MindManager.Interop.Attachment In arr_Attachments
                    ' The same temp-folder round trip as the plain merge: save under the
                    ' attachment's file name, attach, then delete.
                    oAttachment.SaveAs(str_GeneralTempFolder & "\" & oAttachment.FileName)
                    Thread.SpinWait(500)
                    oMainTopic.Attachments.Add(str_GeneralTempFolder & "\" & oAttachment.FileName)
                    Thread.SpinWait(500)
                    System.IO.File.Delete(str_GeneralTempFolder & "\" & oAttachment.FileName)
                Next
            End If

            'RESOURCES
            Dim strTempResources_Combined As String = ""
            If arr_Resources.Count > 0 Then
                For Each strResource As String In arr_Resources
                    ' Same whole-entry check as the plain merge: a resource already in the
                    ' combined string is skipped.
                    If Not (", " & strTempResources_Combined).Contains(", " & strResource & ", ") Then
                        strTempResources_Combined += String.Format("{0}, ", strResource.ToString)
                    End If
                Next
            End If
            ' Replaces the resources even when none were collected, leaving them empty in that
            ' case.
            oMainTopic.Task.Resources = strTempResources_Combined

            'REVIEWCOMMENTS - if there are any reviewcomments, add each of them to the TOC
            If arr_ReviewComments.Count > 0 Then
                For Each oReviewComment As Mindjet.MindManager.Interop.ReviewComment In arr_ReviewComments
                    oMainTopic.ReviewComments.Add(oReviewComment.Text, oReviewComment.AuthorName, oReviewComment.Date)
                Next
            End If

            'NOTES - If there are any Notes
            Dim strTempNotes_Combined As String = ""
            If arr_NotesText.Count > 0 Then
                ' Example: notes "A" and "B" give "A", blank line, "B" once Trim removes the
                ' trailing newlines. An empty note adds one more blank line, and Trim drops it
                ' only at the ends.
                For Each strNote As String In arr_NotesText
                    strTempNotes_Combined = strTempNotes_Combined.Insert(strTempNotes_Combined.Length, strNote)
                    strTempNotes_Combined = strTempNotes_Combined & vbNewLine & vbNewLine
                Next
            End If

            strTempNotes_Combined = strTempNotes_Combined.Trim
            oMainTopic.Notes.Text = strTempNotes_Combined
            oMainTopic.Notes.Commit()

            'ICONS - if there are any Icons
            If arr_AllIcons.Count > 0 Then
                For Each oIcon As Object In arr_AllIcons
                    ' Only custom and stock icon types are copied; other types are dropped.
                    If oIcon.Type = MmIconType.mmIconTypeCustom Then
                        oMainTopic.AllIcons.AddCustomIconFromMap(oIcon.CustomIconSignature, True)
                    ElseIf oIcon.Type = MmIconType.mmIconTypeStock Then
                        oMainTopic.AllIcons.AddStockIcon(oIcon.StockIcon, True)
                    End If
                Next
            End If

            'TEXTLABELS - if there are any textlabels
            If arr_TextLabels.Count > 0 Then
                For Each oTextLabel As Mindjet.MindManager.Interop.TextLabel In arr_TextLabels
                    oMainTopic.TextLabels.AddTextLabel(oTextLabel.Name, True)
                Next
            End If

            'CALLOUTS - If there are any Callouts
            Dim strTempCallouts_Combined As String = ""
            Dim strTempCallout As String = ""
            ' Callouts are merged into one new callout with " - " between texts, as in the plain
            ' command.
            If arr_Callouts.Count > 0 Then
                For Each oCalloutTopic As Mindjet.MindManager.Interop.Topic In arr_Callouts
                    strTempCallout = oCalloutTopic.Text.Trim
                    If strTempCallouts_Combined.Length = 0 Then
                        strTempCallouts_Combined = strTempCallouts_Combined & strTempCallout
                    Else
                        strTempCallouts_Combined = strTempCallouts_Combined & " " & "-" & " " & strTempCallout
                    End If
                Next

                Dim oNewCalloutTopic As Mindjet.MindManager.Interop.Topic = oMainTopic.CalloutTopics.Add("")
                oNewCalloutTopic.Text = strTempCallouts_Combined
            End If

            ' Grandchildren are lifted under the selected topic through XML copies, then each
            ' merged sub-topic is deleted, only after all its data has been read above.
            For Each oTopic As Mindjet.MindManager.Interop.Topic In arr_SubTopics
                If oTopic.SubTopics.Count > 0 Then
                    For Each oSubTopic As Mindjet.MindManager.Interop.Topic In oTopic.SubTopics
                        Dim tXML As String = oSubTopic.Xml
                        oTopic.ParentTopic.AddSubTopic(oSubTopic.Text).Xml = tXML
                    Next
                End If
                oTopic.Delete()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region


#End Region

End Class
