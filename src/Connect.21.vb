' Handles ribbon commands for the MindManager add-in, with a Click handler and an UpdateState
' handler for each feature. Each Click handler reads the active document from OMapMm, checks the
' selection and reports problems in message boxes, then edits the map. Each UpdateState handler
' shows or hides its command from a My.Settings flag and enables it from the current selection.
' Several features pass data through shared fields rather than parameters: str_Output and ImLevel
' for notes, and int_TopicCnt with the bool_ flags for linked maps. For linked maps, the click
' handler must count marked topics and set the flags before it calls
' SendSelectedTopicsToLinkedMap.
Imports Syncfusion
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports MAPforMindManager.Utilities
Imports MAPforMindManager.MAPforMindManagerRibbon
Imports MAPforMindManager.Modules


Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region "Topics to Map Markers"
    ''' <summary>
    ''' Click event handler for Topic To Map Marker Menu option
    ''' </summary>
    Public Shared Sub cMapTopicsToMapMarkers_Click() Handles cmd_MapTopicsToMapMarkers.Click
        ' The outer Try catches failures before the selection checks, such as when no document is
        ' active; the inner Try covers the marker edits.
        Try
            Dim Output As String
            Dim ws As MsgBoxResult
            Dim OMapMmDoc As Mindjet.MindManager.Interop.Document
            Dim OMapMmOTopic As Mindjet.MindManager.Interop.Topic
            Dim TLabel As Mindjet.MindManager.Interop.MapMarkerGroup
            Dim ws1 As MsgBoxResult
            Dim TName As String
            Dim I As Integer
            Dim WrkGroup As String
            Dim WrnMsg As Boolean

            OMapMmDoc = OMapMm.ActiveDocument

            ' Without a selection there is no PrimaryTopic to read, so the handler stops before
            ' touching the document.
            If OMapMmDoc.Selection.IsEmpty Then
                ws = MsgBox("You have not selected a Topic.", _
                                     MsgBoxStyle.Exclamation, _
                                     "Sub-Topics to Markers - No Topic Selected")
                Exit Sub
            End If

            OMapMmDoc = OMapMm.ActiveDocument
            OMapMmOTopic = OMapMmDoc.Selection.PrimaryTopic
            ' The selected topic's text becomes the marker group name. Output is later reused for
            ' each sub-topic label, so WrkGroup keeps a separate copy of the group name for the
            ' final message.
            Output = OMapMmOTopic.Text
            WrkGroup = OMapMmOTopic.Text

            Try
                'Check to see if the Group name already exists
                For Each TLabel In OMapMmDoc.MapMarkerGroups
                    If TLabel.Name = Output Then
                        ws1 = MsgBox("This Map Marker Group already exists.", _
                                     MsgBoxStyle.Exclamation, _
                                     "Sub-Topics to Markers - Map Marker Group Exists")
                        Exit Sub
                    End If
                Next

                ' The group is created only after the duplicate check has passed, so stopping
                ' early leaves the map unchanged.
                TLabel = OMapMmDoc.MapMarkerGroups.AddTextLabelMarkerGroup(Output)

                ' The SubTopics collection is taken from the selected topic once, before the loop
                ' starts reusing OMapMmOTopic as its variable. Only the direct sub-topics are
                ' enumerated, and the selected topic itself becomes the group, not a marker.
                For Each OMapMmOTopic In OMapMmOTopic.SubTopics
                    WrnMsg = False
                    ' Marker items are indexed from 1 to Count. The group is new, so it only holds
                    ' labels added earlier in this loop. For example, sub-topics "Red", "Blue",
                    ' "Red" add two markers, and the second "Red" triggers the skip message.
                    For I = 1 To TLabel.Count
                        If TLabel(I).Label = OMapMmOTopic.Text Then
                            ws1 = MsgBox("The Resource " & OMapMmOTopic.Text & " already exists in this Group. It will be skipped.", _
                                         MsgBoxStyle.Exclamation, _
                                         "Sub-Topics to Markers - Resource Exists")
                            WrnMsg = True
                        End If
                    Next

                    ' WrnMsg is reset for every sub-topic, so a duplicate only suppresses its own
                    ' label.
                    If WrnMsg = False Then
                        Output = OMapMmOTopic.Text
                        TLabel.AddTextLabelMarker(Output)
                    End If
                Next
                TName = WrkGroup
                ws1 = MsgBox("The selected Topic and Sub-Topics have been added as Map Markers under the Group Name " & TName, _
                             MsgBoxStyle.Exclamation, _
                             "Sub-Topics to Markers - Map Markers Created")
            Catch ex As Exception
                ws = MsgBox(ex.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tell user whether to enable or disable Topic To Map Marker option
    ''' </summary>
    Public Shared Sub cMapTopicsToMapMarkers_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopicsToMapMarkers.UpdateState
        ' When the setting is off, the command is hidden and pEnabled is left as the caller passed
        ' it.
        If My.Settings.Topic2MarkerEnabled Then
            cmd_MapTopicsToMapMarkers.VisibleInRibbon = True
            pChecked = False

            ' pEnabled is only written when a document is active and something is selected. With
            ' an empty selection, the previous enabled state stays in effect.
            If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then

                Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                If Not doc.Selection.IsEmpty Then
                    Dim obj As Mindjet.MindManager.Interop.IDocumentObject = doc.Selection.PrimaryObject
                    ' The command is enabled only when the primary selected object is a topic;
                    ' boundaries, relationships and other objects disable it.
                    If obj.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If

        Else
            cmd_MapTopicsToMapMarkers.VisibleInRibbon = False
        End If


    End Sub

#End Region
#Region "Reduce Notes Printing"
    ''' <summary>
    ''' Click event handler for Sub Topics to Notes Menu option
    ''' </summary>
    Public Shared Sub cMapSubTopicsToNotes_Click() Handles cmd_MapSubTopicsToNotes.Click
        ' The outer Try catches failures in the selection checks; the inner one covers the notes
        ' rewrite.
        Try
            Dim Output As String
            Dim ws As MsgBoxResult
            Dim OMapMmDoc As Mindjet.MindManager.Interop.Document
            Dim OMapMmOTopic As Mindjet.MindManager.Interop.Topic

            OMapMmDoc = OMapMm.ActiveDocument

            ' Exactly one selected object is required, because the result is written into the
            ' notes of a single primary topic.
            If OMapMmDoc.Selection.Count = 0 Then
                ws = MsgBox("You must select a Topic.", _
                                    MsgBoxStyle.Exclamation, _
                                    "Sub-Topics to Notes - No Topic Selected")
                Exit Sub
            End If

            If OMapMmDoc.Selection.Count > 1 Then
                ws = MsgBox("You must only select one Topic.", _
                                    MsgBoxStyle.Exclamation, _
                                    "Sub-Topics to Notes - Topics Selected.")
                Exit Sub
            End If


            Try
                ' ImLevel is indexed from 1 to 7, and the loop zeroes every slot before
                ' ProcessSubs runs. int_Level is then set back to 1, so each run starts from a
                ' clean state even after an earlier run.
                int_Level = 1

                'Setup Loop to reach maximum level and reset variable to "0"

                Do
                    ImLevel(int_Level) = 0
                    int_Level = int_Level + 1
                Loop Until int_Level > 7

                int_Level = 1

                OMapMmOTopic = OMapMmDoc.Selection.PrimaryTopic
                ' The existing notes text seeds str_Output, so whatever ProcessSubs adds is
                ' appended to the current notes rather than replacing them.
                Output = OMapMmOTopic.Notes.Text
                str_Output = Output


                If Len(str_Output) >= 0 Then
                    ' ProcessSubs receives the selected topic and leaves its result in the shared
                    ' str_Output. That value is then written back as the notes text.
                    ProcessSubs(OMapMmOTopic)
                    OMapMmOTopic.Notes.Text = str_Output

                End If
                ' Commit is called after the notes text is assigned, so the change is applied to
                ' the topic even when nothing was added.
                OMapMmOTopic.Notes.Commit()

            Catch ex As Exception
                ws = MsgBox(ex.Message)
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tell user whether to enable or disable Sub Topics to Notes menu option
    ''' </summary>
    Public Shared Sub cMapSubTopicsToNotes_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSubTopicsToNotes.UpdateState


        If My.Settings.Topic2NotesEnabled Then
            cmd_MapSubTopicsToNotes.VisibleInRibbon = True
            pChecked = False

            If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then

                Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                If Not doc.Selection.IsEmpty Then
                    Dim obj As Mindjet.MindManager.Interop.IDocumentObject = doc.Selection.PrimaryObject
                    If obj.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If
        Else
            cmd_MapSubTopicsToNotes.VisibleInRibbon = False

        End If

    End Sub

#End Region

#Region "Add Topic Totals"

    ''' <summary>
    ''' Click event handler for Topic Sum Menu option
    ''' </summary>
    Public Shared Sub optiAddinsTopicSum_Click() Handles cmd_MapSumOfTopics.Click
        Try
            Dim OMapMmDoc As Mindjet.MindManager.Interop.Document


            Dim DecVal As Decimal
            Dim CtrRs1 As Decimal
            ' The pattern accepts an integer or a decimal with a dot, bounded by word breaks.
            ' IsMatch succeeds if such a number appears anywhere in the text.
            Dim myRegex As New Regex("\b\d+(\.\d+)?\b")

            OMapMmDoc = OMapMm.ActiveDocument

            ' Zero and one selected objects get separate messages, but both stop the sum; at least
            ' two selections are required.
            If OMapMmDoc.Selection.Count = 0 Then
                MsgBox("You must select at least two numerical Topics.", _
                       MsgBoxStyle.Exclamation, _
                       "Sum of Topics - No Topics Selected.")
                Exit Sub
            End If

            If OMapMmDoc.Selection.Count = 1 Then
                MsgBox("You must select at least two numerical Topics.", _
                       MsgBoxStyle.Exclamation, _
                       "Sum of Topics - Not Enough Topics Selected")
                Exit Sub
            End If

            Try
                Dim ws1 As MsgBoxResult

                ' Selected objects that are not topics are skipped.
                For Each OMapMmOTopic As Mindjet.MindManager.Interop.Topic In OMapMmDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                    Dim s As String = OMapMmOTopic.Text
                    If myRegex.IsMatch(s) Then
                        ' Each matching topic text is converted to Decimal and added to the
                        ' running total. For example, topics "3" and "4.5" give CtrRs1 = 7.5,
                        ' which "N2" formats as "7.50".
                        DecVal = CType(s, Decimal)
                        CtrRs1 = CtrRs1 + DecVal
                    Else
                        ws1 = MsgBox("One of the selected Topics contains non-numerical characters.", _
                                     MsgBoxStyle.Exclamation,
                                     "Sum of Topics - Topic Contains Invalid Character")
                        ' One non-numeric topic aborts the whole sum, so no dialog is shown and
                        ' nothing is added to the map.
                        Exit Sub
                    End If

                Next OMapMmOTopic

                Dim trFrmTopicsTot As New frmTT
                trFrmTopicsTot.Location = NewFormScreenPosition(trFrmTopicsTot)
                trFrmTopicsTot.Location = FormScreenPosition
                ' The total is formatted with two decimals and group separators for the current
                ' culture before it is shown in the frmTT dialog.
                trFrmTopicsTot.Label2.Text = CtrRs1.ToString("N2")


                If trFrmTopicsTot.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' On OK, the total is written to a new floating topic only when RadioButton2
                    ' is checked. Otherwise, the dialog just displays the value.
                    If trFrmTopicsTot.RadioButton2.Checked = True Then
                        OMapMmDoc.FloatingTopics.Add("").Text = "The total for all selected Topics is:" & CtrRs1.ToString("N2")
                    End If
                    trFrmTopicsTot.Close()
                    trFrmTopicsTot.Dispose()

                Else
                    trFrmTopicsTot.Close()
                    trFrmTopicsTot.Dispose()
                End If


            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Tell user whether to enable or disable Topic Sum menu option
    ''' </summary>
    Public Shared Sub cMapSumOfTopics_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSumOfTopics.UpdateState
        If My.Settings.TopicSumEnabled Then
            cmd_MapSumOfTopics.VisibleInRibbon = True
            pChecked = False

            ' The shared OMapMm is reached through the class name here; it is the same field used
            ' unqualified in the other handlers.
            If Connect.OMapMm.Documents.Count > 0 And Connect.OMapMm.ActiveDocument IsNot Nothing Then

                Dim doc As Mindjet.MindManager.Interop.Document = Connect.OMapMm.ActiveDocument
                If Not doc.Selection.IsEmpty Then
                    Dim obj As Mindjet.MindManager.Interop.IDocumentObject = doc.Selection.PrimaryObject
                    If obj.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If
        Else
            cmd_MapSumOfTopics.VisibleInRibbon = False

        End If

    End Sub
#End Region

#Region "Switch Topic to a Call-Out"
    ''' <summary>
    ''' Click event handler for Sub-Topic to Call-out Menu option
    ''' </summary>
    Public Shared Sub cMapSwitchTopicToCallOut_Click() Handles cmd_MapSwitchTopicToCallOut.Click
        Try

            Dim OMapMmDoc As Mindjet.MindManager.Interop.Document
            Dim ws As MsgBoxResult

            Dim newHPos As Single
            Dim newVPos As Single
            Dim SwitchTopic As Mindjet.MindManager.Interop.Topic


            Try


                ' The document count is checked before ActiveDocument is read, so the command does
                ' nothing when no map is open.
                If OMapMm.Documents.Count = 0 Then Exit Sub

                OMapMmDoc = OMapMm.ActiveDocument

                If OMapMmDoc.Selection.Count = 0 Then
                    ws = MsgBox("You have not selected a Topic or Call Out.", _
                                 MsgBoxStyle.Exclamation, _
                                 "Switch Topic to Call-Out - No Topic or Call Out Selected")
                    Exit Sub
                End If

                If OMapMmDoc.Selection.Count > 1 Then
                    ws = MsgBox("You may only select one Topic at a time.", _
                             MsgBoxStyle.Exclamation, _
                             "Switch Topic to Call-Out - Too Many Topics Selected")
                    Exit Sub
                End If

                ' These checks run in order and each one exits on failure. Only an ordinary
                ' sub-topic (not floating, central or main) reaches the switch, because those
                ' kinds cannot be moved under a parent's call-outs.
                If OMapMmDoc.Selection.PrimaryTopic.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ws = MsgBox("You have not selected a valid Topic.", _
                                MsgBoxStyle.Exclamation, _
                                "Switch Topic to Call-Out - Invalid Topic Selected")
                    Exit Sub
                End If

                If OMapMmDoc.Selection.PrimaryTopic.IsFloatingTopic Then
                    ws = MsgBox("You cannot select a Floating Topic.", _
                                MsgBoxStyle.Exclamation, _
                                "Switch Topic to Call-Out - Floating Topic Selected")
                    Exit Sub
                End If

                If OMapMmDoc.Selection.PrimaryTopic.IsCentralTopic Then
                    ws = MsgBox("You cannot select the Central Topic.", _
                                MsgBoxStyle.Exclamation, _
                                "Switch Topic to Call-Out - Central Topic Selected")
                    Exit Sub
                End If

                If OMapMmDoc.Selection.PrimaryTopic.IsMainTopic Then
                    ws = MsgBox("You cannot select a Main Topic.", _
                                MsgBoxStyle.Exclamation, _
                                "Switch Topic to Call-Out - Main Topic Selected")
                    Exit Sub
                End If

                SwitchTopic = OMapMmDoc.Selection.PrimaryTopic

                ' Insert with index 0 moves the existing topic into the other collection of the
                ' same parent. A call-out becomes the parent's first sub-topic, and a sub-topic
                ' becomes its first call-out, so running the command twice switches the topic
                ' back.
                If SwitchTopic.IsCalloutTopic Then
                    SwitchTopic.ParentTopic.SubTopics.Insert(SwitchTopic, 0)
                Else


                    SwitchTopic.ParentTopic.CalloutTopics.Insert(SwitchTopic, 0)

                    ' GetOffset fills newHPos and newVPos with the topic's current offset.
                    ' SetOffset(10, -10) then places the new call-out next to its parent.
                    SwitchTopic.GetOffset(newHPos, newVPos)
                    SwitchTopic.SetOffset(10, -10)
                End If
                ' Reselecting the topic keeps it as the only selection after it moves between
                ' collections.
                SwitchTopic.SelectOnly()


            Catch ex As Exception
                ws = MsgBox(ex.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tell user whether to enable or disable Sub-Topic to Call-Out menu option
    ''' </summary>
    Public Shared Sub cMapSwitchTopicToCallOut_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSwitchTopicToCallOut.UpdateState
        If My.Settings.Topic2CallOutEnabled Then
            cmd_MapSwitchTopicToCallOut.VisibleInRibbon = True
            pChecked = False

            If Connect.OMapMm.Documents.Count > 0 And Connect.OMapMm.ActiveDocument IsNot Nothing Then

                Dim doc As Mindjet.MindManager.Interop.Document = Connect.OMapMm.ActiveDocument
                If Not doc.Selection.IsEmpty Then
                    Dim obj As Mindjet.MindManager.Interop.IDocumentObject = doc.Selection.PrimaryObject
                    If obj.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If
        Else
            cmd_MapSwitchTopicToCallOut.VisibleInRibbon = False

        End If

    End Sub

#End Region

#Region "Send Selected Topics to Linked Map"

    ''' <summary>
    ''' Click event handler for Send Selected Topics to Linked Map menu option
    ''' </summary>
    Public Shared Sub cMapSendToLinkedMaps_Click() Handles cmd_MapSendToLinkedMaps.Click
        Try
            Dim OMapMmDoc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            Dim omapmmTopicMarked As Mindjet.MindManager.Interop.Topic
            Dim ws As MsgBoxResult


            ' The counter and stop flag are shared fields, so they are reset on every click.
            ' Otherwise counts and stop signals from a previous run would carry over.
            int_TopicCnt = 0
            bool_Stop = False

            Try
                ' A path of length 0 or 1 is treated as an unsaved map. The user is asked to save,
                ' because every new linked map is written into the source map's folder.
                If OMapMmDoc.Path.ToString.Length <= 1 Then
                    ws = MsgBox("The source map needs to be saved before proceeding." & vbCrLf & vbCrLf &
                        "Please save the map to the location where you wish all the linked maps to be stored.",
                        MsgBoxStyle.Information,
                        "SendTo Linked Maps - Map Not Saved")
                    OMapMmDoc.Save()

                End If
            Catch ex As Exception
                ' If Save throws, for example when the user cancels, processing stops with a
                ' notice.
                ws = MsgBox("The Map has not saved!", MsgBoxStyle.Information, "SendTo Linked Maps - Map Not Saved")
                Exit Sub
            End Try
            ' The path is checked again after the save attempt, because saving can end without a
            ' path and without throwing.
            If OMapMmDoc.Path.ToString.Length <= 1 Then
                Exit Sub
            End If


            ' Marked topics are those that carry the custom icon identified by
            ' str_LinkedMapIconSignature. Each one is counted, and p_Traverse is run on it.
            For Each omapmmTopicMarked In OMapMmDoc.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics)
                If omapmmTopicMarked.Icons.HasCustomIcon(str_LinkedMapIconSignature) Then
                    int_TopicCnt = int_TopicCnt + 1
                    'check children
                    p_Traverse(omapmmTopicMarked)
                    'is child marked?
                    If bool_Stop = True Then
                        'yes, stop processing
                        ws = MsgBox("One of the selected topics contains a sub topic that is also marked for processing." & vbCrLf &
                                    vbCrLf &
                                    "Please make sure there are no marked topics BENEATH the topics you wish to send to linked maps.",
                                    MsgBoxStyle.Information,
                                    "SendTo Linked Maps - Nested Marker Detected")
                        Exit Sub
                    End If

                End If
            Next


            ' With no marked topics there is nothing to export, so the options dialog is never
            ' shown.
            If int_TopicCnt = 0 Then
                ws = MsgBox("This map has no Topics marked for processing!", MsgBoxStyle.Information, "SendTo Linked Maps - No Markers Detected")
                Exit Sub
            End If

            Dim trFrm As New frmOptions
            ' The count shown here is the same value SendSelectedTopicsToLinkedMap later uses as
            ' the progress bar maximum.
            trFrm.Label1.Text = "The marked topics (" & int_TopicCnt & ") will be used to create a new map."
            trFrm.Location = NewFormScreenPosition(trFrm)

            ' The three option flags are shared fields that SendSelectedTopicsToLinkedMap reads.
            ' They must be set before that call, and they are only set when the user confirms with
            ' OK.
            If trFrm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' If neither radio button is checked, bool_CentralTopic keeps its previous value,
                ' which is True after any completed run.
                If trFrm.rbCentralTopic.Checked = True Then
                    bool_CentralTopic = True
                ElseIf trFrm.rbMainTopic.Checked = True Then
                    bool_CentralTopic = False
                End If

                If trFrm.cbCreateLink.CheckState = CheckState.Checked Then
                    bool_ReciprocalLink = True
                Else
                    bool_ReciprocalLink = False
                End If

                If trFrm.cbDeleteTopics.CheckState = CheckState.Checked Then
                    bool_RemoveSourceTopics = True
                Else
                    bool_RemoveSourceTopics = False
                End If
                SendSelectedTopicsToLinkedMap()
                trFrm.Close()
                trFrm.Dispose()
            Else
                trFrm.Close()
                trFrm.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Send topics to Linked Map
    ''' </summary>
    Public Shared Sub SendSelectedTopicsToLinkedMap()

        ' This routine relies on int_TopicCnt and the bool_ option flags that
        ' cMapSendToLinkedMaps_Click set beforehand. It processes every topic that still carries
        ' the marker icon in the active map.
        Dim OMapMmDoc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
        Dim frmp As New frmProgress
        frmp.Label1.Text = "Processing Topic:"
        ' The maximum equals the number of marked topics, and the value rises by one per marked
        ' topic processed.
        frmp.ProgressBar1.Maximum = int_TopicCnt
        frmp.Show()

        For Each omapmmTopicMarked As Mindjet.MindManager.Interop.Topic In OMapMmDoc.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics)
            If omapmmTopicMarked.Icons.HasCustomIcon(str_LinkedMapIconSignature) Then
                ' The topic is expanded while it is processed and collapsed again at the end of
                ' the iteration.
                omapmmTopicMarked.Collapsed = False
                frmp.Label1.Text = "Processing Topic:" & omapmmTopicMarked.Text
                frmp.ProgressBar1.Value = frmp.ProgressBar1.Value + 1
                frmp.Refresh()


                ' The marker icon is removed before the export, so a later run does not process
                ' this topic again.
                omapmmTopicMarked.Icons.CustomIcon(str_LinkedMapIconSignature).Delete()

                Dim s As String = omapmmTopicMarked.Guid.ToString

                Try
                    Dim tpName As String = omapmmTopicMarked.Text
                    'get the folder path of the source file
                    Dim sHomeDirectory As String = OMapMm.ActiveDocument.Path
                    'create a new file name for the linked map
                    Dim ofn As String = omapmmTopicMarked.Text

                    Dim omapmmNewDoc As Mindjet.MindManager.Interop.Document
                    ' Create Map with Name of Topic
                    omapmmNewDoc = OMapMm.Documents.Add(True)
                    'set central topic text in the new map
                    omapmmNewDoc.CentralTopic.Text = tpName

                    ' Characters that Windows forbids in file names are removed from the topic
                    ' text. For example, "Q1: Plan" becomes the file name "Q1 Plan.mmap". The
                    ' central topic keeps the original text because it was assigned before this
                    ' step.
                    Dim invalidChars As Char() = System.IO.Path.GetInvalidFileNameChars()
                    tpName = invalidChars.Aggregate(tpName, Function(current, c) current.Replace(c, ""))

                    'add the folder path and the new file name to a variable
                    Dim tspath As String = sHomeDirectory & "\" & tpName & ".mmap"
                    ' nameIdx is incremented before each use, so the first alternative name is "Q1
                    ' Plan (2).mmap", then "(3)", until a name is found that does not exist in the
                    ' folder.
                    Dim nameIdx As Integer = 1
                    Do While File.Exists(tspath)
                        nameIdx += 1
                        tspath = sHomeDirectory & "\" & tpName & " (" & nameIdx & ").mmap"
                    Loop
                    'save the new file with the new filename
                    omapmmNewDoc.SaveAs(tspath)
                    Dim omapmmNewTpc As Mindjet.MindManager.Interop.Topic
                    ' With the central-topic option, the marked topic's XML lands on the new map's
                    ' central topic. Otherwise, it goes onto a new main topic under it.
                    If bool_CentralTopic = True Then
                        omapmmNewTpc = omapmmNewDoc.CentralTopic
                    Else
                        omapmmNewTpc = omapmmNewDoc.CentralTopic.AddSubTopic(tpName)
                    End If
                    omapmmNewTpc.Xml = omapmmTopicMarked.Xml

                    If bool_ReciprocalLink = True Then
                        'add a reciprocal hyperlink to the source map on the central topic of the new map
                        Dim rhlSrc = omapmmNewTpc.Hyperlinks.AddHyperlink(OMapMmDoc.Path & "\" & OMapMmDoc.Name)
                        rhlSrc.TextToDisplay = OMapMmDoc.Name
                        rhlSrc.Absolute = False
                        ' MoveToTop is given Count, which is the hyperlink just added at the end,
                        ' so that link is placed first.
                        omapmmNewTpc.Hyperlinks.MoveToTop(omapmmNewTpc.Hyperlinks.Count)
                    End If

                    'Modify the new map to make sure it adaps to the text of the parent topic that was displced
                    omapmmNewTpc = Nothing
                    omapmmNewDoc.CentralTopic.SubTopicsLayout.CentralTopicGrowthDirection = Mindjet.MindManager.Interop.MmCentralTopicGrowthDirection.mmCentralTopicGrowthDirectionMap
                    'Put Link to new Map on the source map's marked topic
                    Dim smthl = omapmmTopicMarked.Hyperlinks.AddHyperlink(sHomeDirectory & "\" & omapmmNewDoc.Name)
                    smthl.TextToDisplay = omapmmNewDoc.Name
                    smthl.Absolute = False
                    omapmmTopicMarked.Hyperlinks.MoveToTop(omapmmTopicMarked.Hyperlinks.Count)
                    Try
                        ' Saving again writes the content, links and layout added after the SaveAs
                        ' call.
                        omapmmNewDoc.Save()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Try
                        omapmmNewDoc = Nothing
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    ' Only the marked topic's sub-topics are removed; the topic itself stays as
                    ' the linking point. Item(1) is deleted repeatedly because the remaining items
                    ' shift down after each delete.
                    If bool_RemoveSourceTopics Then
                        ' Delete the moved sub-topics from the source topic
                        Do Until omapmmTopicMarked.SubTopics.Count <= 0
                            omapmmTopicMarked.SubTopics.Item(1).Delete()
                        Loop
                    End If
                    omapmmTopicMarked.Collapsed = True
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' On any failure, the option flags are reset to True, the progress form is
                    ' closed, and the remaining marked topics are left untouched.
                    bool_ReciprocalLink = True
                    bool_CentralTopic = True
                    bool_RemoveSourceTopics = True
                    frmp.Close()
                    frmp.Dispose()
                    Exit Sub
                End Try
            End If
        Next omapmmTopicMarked
        ' After a full run, the three shared flags return to True. The next run starts from these
        ' defaults if the user does not change them.
        bool_ReciprocalLink = True
        bool_CentralTopic = True
        bool_RemoveSourceTopics = True

        frmp.ProgressBar1.Visible = False
        frmp.Label1.Text = "All topics processed"
        frmp.UseWaitCursor = False
        ' SpinWait takes an iteration count, not a time span, so this is only a very short busy
        ' loop before the form closes.
        System.Threading.Thread.SpinWait(1000)
        frmp.Close()
        frmp.Dispose()
        MsgBox("end")
    End Sub

    ''' <summary>
    ''' Tell user whether to enable or disable Send Selected Topics to Linked Map menu option
    ''' </summary>
    Public Shared Sub cMapSendToLinkedMaps_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSendToLinkedMaps.UpdateState

        ' This command is enabled whenever any document is open, whatever is selected. The marked
        ' topics are found by scanning the map, not from the selection.
        If My.Settings.Send2LinkedMapsEnabled Then
            cmd_MapSendToLinkedMaps.VisibleInRibbon = True
            If OMapMm.Documents.Count > 0 Then
                pChecked = False
                pEnabled = True
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_MapSendToLinkedMaps.VisibleInRibbon = False
        End If
    End Sub
#End Region

#Region "Show Hide Task Pane Chooser"
    ''' <summary>
    ''' Click event handler for Show/Hide TaskPanes menu option
    ''' </summary>
    Public Shared Sub cMapShowHideTaskPanes_Click() Handles cmd_MapShowHideTaskPanes.Click

        Dim trFrmTpChooser As New frmTaskPaneChooser

        trFrmTpChooser.Location = NewFormScreenPosition(trFrmTpChooser)

        ' The chooser dialog is closed and disposed whichever button ends it; the handler itself
        ' takes no action on OK.
        If trFrmTpChooser.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            trFrmTpChooser.Close()
            trFrmTpChooser.Dispose()

        Else
            trFrmTpChooser.Close()
            trFrmTpChooser.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' tell user whether to enable or disable TaskPanes menu option
    ''' </summary>
    Public Shared Sub cMapShowHideTaskPanes_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapShowHideTaskPanes.UpdateState

        ' The host's major version is returned as a string and converted with CInt. For versions
        ' above 19, the command is hidden regardless of the setting.
        Dim hostVersionStr As String = f_GetRunningHostVersionMajor()
        If CInt(hostVersionStr) > 19 Then
            cmd_MapShowHideTaskPanes.VisibleInRibbon = False
        Else

            If My.Settings.TaskPaneChooserEnabled Then
                cmd_MapShowHideTaskPanes.VisibleInRibbon = True
                pEnabled = True

            Else
                cmd_MapShowHideTaskPanes.VisibleInRibbon = False

            End If
        End If
    End Sub
#End Region
#Region "Custom Properties Show/Hide"
    ''' <summary>
    ''' Click event handler for Show/Hide Custom Properties menu option
    ''' </summary>
    Public Shared Sub cMapShowHideTopicProperties_Click() Handles cmd_MapShowHideTopicProperties.Click

        ' settToggleCustomProperties drives both this toggle and the ribbon state. When it is
        ' False, the properties are closed, the setting becomes True and the task-pane button
        ' turns Khaki. When it is True, the properties are opened and the button is reset.
        If My.Settings.settToggleCustomProperties = False Then
            CloseCustomProperties()
            My.Settings.settToggleCustomProperties = True

            FrmTaskPaneMap2.btnShowProperties.BackColor = Color.Khaki
        ElseIf My.Settings.settToggleCustomProperties = True Then
            OpenCustomProperties()
            My.Settings.settToggleCustomProperties = False

            FrmTaskPaneMap2.btnShowProperties.BackColor = Color.FromName("ControlLightLight")
        End If
        ' Saving the settings keeps the toggle state across sessions, and the UpdateState handler
        ' reads it back.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Tell user whether to enable or disable Show/Hide Custom Properties menu option
    ''' </summary>
    Public Shared Sub cMapShowHideTopicProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapShowHideTopicProperties.UpdateState

        If My.Settings.settToggleCustomPropertiesEnabled Then
            cmd_MapShowHideTopicProperties.VisibleInRibbon = True

            ' AllDocuments is used here instead of Documents. The button colour on FrmTaskPaneMap2
            ' is updated on every state poll, so it follows the saved toggle even when the setting
            ' is changed elsewhere.
            If OMapMm.AllDocuments.Count > 0 Then
                pEnabled = True

                If My.Settings.settToggleCustomProperties = True Then
                    pChecked = True
                    FrmTaskPaneMap2.btnShowProperties.BackColor = Color.Khaki

                Else
                    pChecked = False
                    FrmTaskPaneMap2.btnShowProperties.BackColor = Color.FromName("ControlLightLight")
                End If
            Else
                pEnabled = False
            End If
        Else

            cmd_MapShowHideTopicProperties.VisibleInRibbon = False

        End If
    End Sub
#End Region


End Class
