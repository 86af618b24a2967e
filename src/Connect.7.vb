' Handles ribbon commands for mind maps. Each UpdateState handler sets pEnabled (and sometimes
' pChecked or ribbon visibility) from the active document and its selection, and the matching
' Click handler does the work. The roll-up command merges all subtopics of the selected topic into
' the first subtopic. The notes-font command restyles topic notes. The Excel commands open
' dialogs. Each sync Click sets the shared flags bool_UpdateMap and bool_UpdateMapFromExcel before
' showing FrmExcelSyncProgress and sets both back to True after it closes. The extended-properties
' command toggles a saved setting.
Imports Mindjet.MindManager.Interop
Imports System.Drawing
Imports System.Windows.Forms
Imports MAPforMindManager.Capabilities
Imports MAPforMindManager.Capabilities.ExtendedProperties

Imports Syncfusion.Windows.Forms.Tools
Imports MAPforMindManager.Functions
Imports System.IO

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region "UpdateState command"
    ''' <summary>
    ''' Enables the stacked-combine command only when a map is open, a document is active, the
    ''' selection is not empty, the primary object is a topic, that topic is not the central topic,
    ''' and it has at least one subtopic. pChecked is never set.
    ''' </summary>
    Public Shared Sub _cMapCombineTopicsStacked_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCombineTopicsStacked.UpdateState
        If OMapMm(False).Count > 0 And Not OMapMm.ActiveDocument Is Nothing Then
            Dim MyDocument As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            If Not MyDocument.Selection.IsEmpty Then
                ' A primary object that is not a topic disables the command and returns at once,
                ' so the topic checks below are never reached for it.
                If Not MyDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pEnabled = False
                    Exit Sub
                End If
                ' The central topic is excluded even when it has subtopics, and a topic with no
                ' subtopics has nothing to combine.
                If Not MyDocument.Selection.PrimaryTopic.IsCentralTopic Then
                    If MyDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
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
#End Region

#Region "Risk Rollup"
    ''' <summary>
    ''' Merges every subtopic of the selected topic into the first subtopic, then deletes the other
    ''' subtopics. Data is gathered in one pass and written afterwards. Any exception is shown in a
    ''' message box, and changes already made to the map stay in place.
    ''' </summary>
    Public Shared Sub cMapCombineSubTopicsRollUp_Click() Handles cmd_MapCombineSubTopicsRollUp.Click
        Try
            Dim sTextPosition, sTextSub As String
            sTextPosition = ""
            sTextSub = ""
            ' aA holds the subtopics to delete; aH, aR, aN, aAI and aTL hold their hyperlinks,
            ' attachments, review comments, icons and text labels; [aS] holds resource strings, aX
            ' holds note texts and aCT holds callout topics.
            Dim aA, aH, aR, [aS], aN, aX, aAI, aTL, aCT As New ArrayList
            Dim oTopic, oTopicDeleted, oTopicPosition As Mindjet.MindManager.Interop.Topic


            ' oTopic starts as the selection and is reassigned to the first subtopic on the first
            ' pass, so the selected topic itself only serves as the parent and is left unchanged.
            oTopic = OMapMm.ActiveDocument.Selection.PrimaryTopic
            ' Stays 0 only during the first iteration, because it is set to 1 at the end of every
            ' pass.
            Dim firstPass = 0
            ' The first subtopic becomes the merge target; every later one goes into aA for
            ' removal. Texts, resources, notes and callouts are taken from every subtopic, the
            ' first one included; links, attachments, comments, icons and labels only from the
            ' later ones, because the target keeps its own.
            For Each oTopicDeleted In oTopic.SubTopics
                If firstPass = 0 Then
                    oTopic = oTopicDeleted
                End If

                ' Trimmed texts are joined with line feeds, so subtopics " A " and "B" give "A" &
                ' vbLf & "B" as the merged title.
                sTextSub = oTopicDeleted.Text.Trim
                If sTextPosition.Length = 0 Then
                    sTextPosition = sTextPosition & sTextSub
                Else
                    sTextPosition = sTextPosition & vbLf & sTextSub

                End If
                If firstPass = 1 Then
                    aA.Add(oTopicDeleted)
                End If

                If firstPass = 1 AndAlso oTopicDeleted.Hyperlinks.Count > 0 Then
                    For Each oHyperlink As Mindjet.MindManager.Interop.Hyperlink In oTopicDeleted.Hyperlinks
                        aH.Add(oHyperlink)
                    Next
                End If

                If firstPass = 1 AndAlso oTopicDeleted.Attachments.Count > 0 Then
                    For Each oAttachments As Mindjet.MindManager.Interop.Attachment In oTopicDeleted.Attachments
                        aR.Add(oAttachments)
                    Next
                End If

                ' Resources are read from every subtopic, so the target's own resources are listed
                ' first in the joined string.
                If oTopicDeleted.Task.Resources.Length > 0 Then
                    [aS].Add(oTopicDeleted.Task.Resources.ToString)
                End If

                If firstPass = 1 AndAlso oTopicDeleted.ReviewComments.Count > 0 Then
                    For Each oReviewComment As Mindjet.MindManager.Interop.ReviewComment In oTopicDeleted.ReviewComments
                        aN.Add(oReviewComment)
                    Next
                End If

                If Not oTopicDeleted.Notes.IsEmpty Then
                    aX.Add(oTopicDeleted.Notes.Text)
                End If

                If firstPass = 1 AndAlso oTopicDeleted.AllIcons.Count > 0 Then
                    For Each oAllIcons In oTopicDeleted.AllIcons
                        aAI.Add(oAllIcons)
                    Next
                End If

                If firstPass = 1 AndAlso oTopicDeleted.TextLabels.Count > 0 Then
                    For Each oTextLabel As Mindjet.MindManager.Interop.TextLabel In oTopicDeleted.TextLabels
                        aTL.Add(oTextLabel)
                    Next
                End If

                ' Callouts are read from every subtopic, the first included. The target keeps its
                ' existing callouts and also gets a new callout that repeats their text.
                If oTopicDeleted.CalloutTopics.Count > 0 Then
                    For Each oCalloutChild As Mindjet.MindManager.Interop.Topic In oTopicDeleted.CalloutTopics
                        aCT.Add(oCalloutChild)
                    Next
                End If

                firstPass = 1
            Next


            ' Replaces the target's title. Its own text is the first line because it was collected
            ' first.
            oTopic.Text = sTextPosition.Trim

            If aH.Count > 0 Then
                For Each oHyperlink As Mindjet.MindManager.Interop.Hyperlink In aH
                    ' Only the address is carried over to the new hyperlink.
                    oTopic.Hyperlinks.AddHyperlink(oHyperlink.Address)
                Next
            End If

            If aR.Count > 0 Then
                For Each oAttachments As Mindjet.MindManager.Interop.Attachment In aR
                    ' Each attachment is copied through a file in str_GeneralTempFolder under its
                    ' own file name. The file is saved, attached to the target, and then deleted
                    ' before the next one, so two attachments with the same name never collide on
                    ' disk.
                    oAttachments.SaveAs(Connect.str_GeneralTempFolder & "\" & oAttachments.FileName)
                    ' SpinWait busy-waits for 500 loop iterations; it does not sleep for a set
                    ' time.
                    Threading.Thread.SpinWait(500)
                    oTopic.Attachments.Add(Connect.str_GeneralTempFolder & "\" & oAttachments.FileName)
                    Threading.Thread.SpinWait(500)
                    IO.File.Delete(Connect.str_GeneralTempFolder & "\" & oAttachments.FileName)
                Next
            End If
            Dim sResourceNames = ""

            If [aS].Count > 0 Then
                For Each Resources_str As String In [aS]
                    ' Resources are deduplicated by whole entry, so a string already listed in
                    ' sResourceNames is skipped. Every entry ends with ", ", so "A" then "B" gives
                    ' "A, B, ".
                    If Not (", " & sResourceNames).Contains(", " & Resources_str & ", ") Then
                        sResourceNames = sResourceNames & Resources_str.ToString & ", "
                    End If
                Next
            End If
            ' Assigned even when [aS] is empty, which clears the target's resources. When the
            ' target had resources, they survive because they were collected on the first pass.
            oTopic.Task.Resources = sResourceNames
            If aN.Count > 0 Then
                For Each oReviewComment As Mindjet.MindManager.Interop.ReviewComment In aN
                    ' Each review comment is recreated from its text, author name and date; no
                    ' other field is copied.
                    oTopic.ReviewComments.Add(oReviewComment.Text, oReviewComment.AuthorName, oReviewComment.Date)
                Next
            End If
            Dim myNote As String = ""

            If aX.Count > 0 Then
                For Each sNote_str As String In aX
                    ' Inserting at the current length appends, and each note is followed by a
                    ' blank line, so notes "x" and "y" become "x" & vbCrLf & vbCrLf & "y" after
                    ' the final Trim.
                    myNote = myNote.Insert(myNote.Length, sNote_str)
                    myNote = myNote & vbCrLf & vbCrLf
                Next
            End If

            myNote = myNote.Trim
            ' Overwrites the target's notes. Its own notes come first, and if no subtopic had
            ' notes the result is an empty string. Commit is needed for the new text to be written
            ' to the topic.
            oTopic.Notes.Text = myNote
            oTopic.Notes.Commit()


            If aAI.Count > 0 Then
                For Each oAllIcons In aAI
                    ' Only custom and stock icons are re-added; icons of any other type are
                    ' skipped.
                    If oAllIcons.Type = MmIconType.mmIconTypeCustom Then
                        oTopic.AllIcons.AddCustomIconFromMap(oAllIcons.CustomIconSignature, True)
                    ElseIf oAllIcons.Type = MmIconType.mmIconTypeStock Then
                        oTopic.AllIcons.AddStockIcon(oAllIcons.StockIcon, True)
                    End If
                Next
            End If

            If aTL.Count > 0 Then
                For Each oTextLabel As Mindjet.MindManager.Interop.TextLabel In aTL
                    ' Labels are re-added by name only.
                    oTopic.TextLabels.AddTextLabel(oTextLabel.Name, True)
                Next
            End If

            Dim sCalloutText As String = ""
            Dim sCallOutFullText As String = ""


            ' Callout texts are trimmed and joined with " - ", so "P" and "Q" give one new callout
            ' reading "P - Q". No callout is added when none were found.
            If aCT.Count > 0 Then
                For Each CTopic As Mindjet.MindManager.Interop.Topic In aCT
                    sCalloutText = CTopic.Text.Trim
                    If sCallOutFullText.Length = 0 Then
                        sCallOutFullText = sCallOutFullText & sCalloutText
                    Else
                        sCallOutFullText = sCallOutFullText & " - " & sCalloutText
                    End If
                Next


                oTopic.CalloutTopics.Add("").Text = sCallOutFullText
            End If

            ' Runs last because the collected hyperlinks, attachments and comments belong to these
            ' topics, and Delete removes each one together with its subtree.
            For Each oTopicPosition In aA
                If oTopicPosition.SubTopics.Count > 0 Then
                    For Each oTopicPositionSUB As Mindjet.MindManager.Interop.Topic In oTopicPosition.SubTopics
                        Dim oTopicXML As String
                        ' Each child is rebuilt under the target by first adding a topic with the
                        ' same text and then assigning the child's Xml to it.
                        oTopicXML = oTopicPositionSUB.Xml

                        oTopic.AddSubTopic(oTopicPositionSUB.Text).Xml = oTopicXML

                    Next
                End If
                oTopicPosition.Delete()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Shared Sub cMapCombineSubTopicsRollUp_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCombineSubTopicsRollUp.UpdateState
        If OMapMm(False).Count > 0 And Not OMapMm.ActiveDocument Is Nothing Then
            Dim MyDocument As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            If Not MyDocument.Selection.IsEmpty Then
                If Not MyDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pEnabled = False
                    Exit Sub
                End If
                If Not MyDocument.Selection.PrimaryTopic.IsCentralTopic Then
                    If MyDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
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


#End Region

#Region "Set description font for all selected topics"

    ''' <summary>
    ''' Applies a chosen font name and size to topic notes. It does nothing when the selection is
    ''' empty. If the selection includes the central topic, every topic in the document is changed;
    ''' otherwise only the selected topics are changed. Topics with empty notes are skipped.
    ''' </summary>
    Public Shared Sub _cMapNotesFontChangerMain_Click() Handles cmd_MapNotesFontChangerMain.Click

        Dim sNewFontName As String = ""
        Dim sNewFontSize As String = ""
        Dim oNotes As Mindjet.MindManager.Interop.Notes
        Dim oDocument As Mindjet.MindManager.Interop.Document
        oDocument = OMapMm.ActiveDocument
        Dim oTopic As Mindjet.MindManager.Interop.Topic

        'execute only when some topic/s is selected
        If oDocument.Selection.Count > 0 Then

            Dim dlgFontSelection As New Forms.FrmFontSelection()
            dlgFontSelection.Location = NewFormScreenPosition(dlgFontSelection)
            ' Fills the dialog's font list with the names of all installed font families.
            For Each sFontfamily As FontFamily In FontFamily.Families
                dlgFontSelection.cbxFont.Items.Add(sFontfamily.Name)
            Next
            If dlgFontSelection.ShowDialog() = Windows.Forms.DialogResult.OK Then
                sNewFontName = CStr(dlgFontSelection.cbxFont.SelectedItem)
                ' An empty font choice falls back to Arial, and an empty size choice to 12.
                If sNewFontName = "" Then
                    sNewFontName = "Arial"
                End If
                sNewFontSize = CStr(dlgFontSelection.cbxSize.SelectedItem)
                If sNewFontSize = "" Then
                    sNewFontSize = "12"
                End If


                'font family
                If oDocument.Selection.HasCentralTopic Then
                    For Each oTopic In oDocument.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics)
                        If Not oTopic.Notes.IsEmpty Then
                            oNotes = oTopic.Notes
                            ' Each topic's notes are selected with SetSelection(1, -1) before the
                            ' font is set, and then committed. The same order is used in both
                            ' branches.
                            oNotes.SetSelection(1, -1)
                            oNotes.Font.Name = sNewFontName
                            ' sNewFontSize was given a default above, so this check always passes
                            ' here.
                            If sNewFontSize.Length > 0 Then
                                oNotes.Font.Size = CSng(sNewFontSize)
                            End If
                            oNotes.Commit()
                        End If
                    Next
                Else
                    For Each oTopic In oDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                        If Not oTopic.Notes.IsEmpty Then
                            oNotes = oTopic.Notes
                            oNotes.SetSelection(1, -1)
                            oNotes.Font.Name = sNewFontName
                            If sNewFontSize.Length > 0 Then
                                oNotes.Font.Size = CSng(sNewFontSize)
                            End If
                            oNotes.Commit()
                        End If
                    Next
                End If

            Else
                ' Disposed only when the dialog is cancelled.
                dlgFontSelection.Dispose()
            End If
        Else
            oDocument = Nothing
            Exit Sub
        End If
        oNotes = Nothing
        oDocument = Nothing
    End Sub

    ''' <summary>
    ''' Shows or hides the command from the EditNotesFontEnabled setting. When shown, it is enabled
    ''' whenever any document is open, whatever the selection type, because both branches set the
    ''' same values. When hidden, pEnabled is left unchanged.
    ''' </summary>
    Public Shared Sub _cMapNotesFontChangerMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapNotesFontChangerMain.UpdateState
        If My.Settings.EditNotesFontEnabled Then
            cmd_MapNotesFontChangerMain.VisibleInRibbon = True
            If OMapMm.AllDocuments.Count > 0 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing OrElse Not OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pChecked = False
                    pEnabled = True
                    Exit Sub
                Else
                    pChecked = False
                    pEnabled = True
                End If
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_MapNotesFontChangerMain.VisibleInRibbon = False
        End If
    End Sub
#End Region

#Region "Excel Property Generator"
    ''' <summary>
    ''' bState starts True, and only the query below can clear it.
    ''' </summary>
    Public Shared Sub cMapExcelProperty_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapExcelProperty.UpdateState
        Dim bState As Boolean
        bState = True
        If OMapMm.ActiveDocument Is Nothing Then
            pEnabled = False
        ElseIf OMapMm.ActiveDocument.Selection.Count > 0 Then
            ' The command is enabled only when every selected item is a topic. With no map open it
            ' is disabled; with an empty selection, pEnabled is left unchanged.
            If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection Where oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic).Any Then
                bState = False
            End If

            If bState = True Then
                pEnabled = True
            ElseIf Not bState = True Then
                pEnabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the Excel property dialog at the position returned by NewFormScreenPosition. It is
    ''' closed and disposed only when the result is not OK.
    ''' </summary>
    Public Shared Sub cMapExcelProperty_Click() Handles cmd_MapExcelProperty.Click

        Dim dlgFrmExcelProperty As New Forms.FrmExcelProperty
        dlgFrmExcelProperty.Location = NewFormScreenPosition(dlgFrmExcelProperty)

        If dlgFrmExcelProperty.ShowDialog <> Windows.Forms.DialogResult.OK Then
            dlgFrmExcelProperty.Close()
            dlgFrmExcelProperty.Dispose()
        End If
    End Sub


#End Region


#Region "Insert Excel Property Generator"
    ''' <summary>
    ''' Uses the same rule as the Excel property command: disabled with no active document, enabled
    ''' only when every selected item is a topic, and unchanged when the selection is empty.
    ''' </summary>
    Public Shared Sub cMapInsertExcelProperty_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapInsertExcelProperty.UpdateState
        Dim bState As Boolean
        bState = True
        If OMapMm.ActiveDocument Is Nothing Then
            pEnabled = False
        ElseIf OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection Where oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic).Any Then
                bState = False
            End If

            If bState = True Then
                pEnabled = True
            ElseIf Not bState = True Then
                pEnabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same as the Excel property Click. The position is computed twice with the same call, so the
    ''' second result is the one used.
    ''' </summary>
    Public Shared Sub cmd_MapInsertExcelProperty_Click() Handles cmd_MapInsertExcelProperty.Click

        Dim dlgFrmExcelProperty As New Forms.FrmExcelProperty
        dlgFrmExcelProperty.Location = NewFormScreenPosition(dlgFrmExcelProperty)
        dlgFrmExcelProperty.Location = NewFormScreenPosition(dlgFrmExcelProperty)

        If dlgFrmExcelProperty.ShowDialog <> Windows.Forms.DialogResult.OK Then
            dlgFrmExcelProperty.Close()
            dlgFrmExcelProperty.Dispose()

        End If

    End Sub


#End Region

#Region "Sync Topic With Excel Property"
    ''' <summary>
    ''' Enabled only when a map is open and the primary topic has a "cs_ExcelTopic" control strip.
    ''' AndAlso stops the checks early, so PrimaryTopic is not read when no map is open.
    ''' </summary>
    Public Shared Sub cMapSyncExcelTopic_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSyncExcelTopic.UpdateState
        Dim bState As Boolean
        bState = False
        If OMapMm(False).Count > 0 AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.ContainsControlStripType("cs_ExcelTopic") = True Then
            bState = True
        End If

        If bState = True Then
            If bState = CBool(True) Then
                pEnabled = True
            End If
        ElseIf Not bState = True Then
            pEnabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the sync dialog with bool_UpdateMap False and bool_UpdateMapFromExcel True. Whatever
    ''' the result, both flags are True afterwards.
    ''' </summary>
    Public Shared Sub cMapSyncExcelTopic_Click() Handles cmd_MapSyncExcelTopic.Click

        Dim dlgFrmExcelSync As New Forms.FrmExcelSyncProgress
        Connect.bool_UpdateMap = False
        Connect.bool_UpdateMapFromExcel = True
        If dlgFrmExcelSync.ShowDialog = Windows.Forms.DialogResult.OK Then
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()

        Else
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()

        End If
        Connect.bool_UpdateMap = True
        Connect.bool_UpdateMapFromExcel = True
    End Sub
#End Region

#Region "Sync Excel with Topic Property"
    ''' <summary>
    ''' Uses the same enabling rule as the Excel-to-topic sync command.
    ''' </summary>
    Public Shared Sub cMapSyncTopicExcel_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSyncTopicExcel.UpdateState
        Dim bState As Boolean = False
        If OMapMm(False).Count > 0 AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.ContainsControlStripType("cs_ExcelTopic") = True Then
            bState = True
        End If

        If bState = True Then
            If bState = CBool(True) Then
                pEnabled = True
            End If
        ElseIf Not bState = True Then
            pEnabled = False
        End If

    End Sub
    ''' <summary>
    ''' Opens the sync dialog with both flags False. This is the only command that clears
    ''' bool_UpdateMapFromExcel, and it is restored to True afterwards.
    ''' </summary>
    Public Shared Sub cMapSyncTopicExcel_Click() Handles cmd_MapSyncTopicExcel.Click

        Dim dlgFrmExcelSync As New Forms.FrmExcelSyncProgress
        Connect.bool_UpdateMap = False
        Connect.bool_UpdateMapFromExcel = False
        If dlgFrmExcelSync.ShowDialog = Windows.Forms.DialogResult.OK Then
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()

        Else
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()


        End If
        Connect.bool_UpdateMap = True
        Connect.bool_UpdateMapFromExcel = True
    End Sub

#End Region

#Region "Sync Map Properties for all topics"
    ''' <summary>
    ''' Always enabled, with or without an open map.
    ''' </summary>
    Public Shared Sub cMapSyncExcelProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSyncExcelProperties.UpdateState
        Dim bState As Boolean = True
        pEnabled = bState
    End Sub
    ''' <summary>
    ''' Opens the sync dialog with both flags True, which are also the values it leaves behind.
    ''' </summary>
    Public Shared Sub cMapSyncExcelProperties_Click() Handles cmd_MapSyncExcelProperties.Click
        Dim dlgFrmExcelSync As New Forms.FrmExcelSyncProgress
        Connect.bool_UpdateMap = True
        Connect.bool_UpdateMapFromExcel = True
        If dlgFrmExcelSync.ShowDialog = Windows.Forms.DialogResult.OK Then
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()
        Else
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()
        End If
        Connect.bool_UpdateMap = True
        Connect.bool_UpdateMapFromExcel = True
    End Sub
#End Region


#Region "Sync Map with Excel Property"
    ''' <summary>
    ''' Scans every topic in the active document and stops at the first one whose data container
    ''' type is custom properties and which has a "cs_ExcelTopic" control strip. Each topic
    ''' inspected is stored in the shared M_OutMap.oTopic, so that field holds the last topic
    ''' checked. The cost grows with the number of topics in the map.
    ''' </summary>
    Public Shared Sub cMapSyncMapProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSyncMapProperties.UpdateState
        Dim bState As Boolean = True
        Dim bTopicFlag As Boolean = False
        If OMapMm(False).Count > 0 Then
            For Each oTopics In OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics)
                Capabilities.OutMap.M_OutMap.oTopic = oTopics
                ' "Not x <> y" means x = y, and "Not ... = False" means the strip is present.
                If Not Capabilities.OutMap.M_OutMap.oTopic.DataContainer.DataContainerType <> MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    If Not Capabilities.OutMap.M_OutMap.oTopic.ContainsControlStripType("cs_ExcelTopic") = False Then
                        bTopicFlag = True
                        Exit For
                    End If
                End If
            Next
        End If

        If bTopicFlag = True Then
            If bTopicFlag = bState Then
                pEnabled = True
            End If
        ElseIf Not bTopicFlag = True Then
            pEnabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the sync dialog with bool_UpdateMap True and bool_UpdateMapFromExcel False, then sets
    ''' both back to True.
    ''' </summary>
    Public Shared Sub cMapSyncMapProperties_Click() Handles cmd_MapSyncMapProperties.Click
        Dim dlgFrmExcelSync As New Forms.FrmExcelSyncProgress
        Connect.bool_UpdateMap = True
        Connect.bool_UpdateMapFromExcel = False
        If dlgFrmExcelSync.ShowDialog = Windows.Forms.DialogResult.OK Then
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()
        Else
            dlgFrmExcelSync.Close()
            dlgFrmExcelSync.Dispose()
        End If
        Connect.bool_UpdateMap = True
        Connect.bool_UpdateMapFromExcel = True
    End Sub


#End Region

#Region "Edit Excel Property"
    ''' <summary>
    ''' With no map open, pEnabled is left unchanged. Otherwise the command is enabled only for a
    ''' primary topic that has a "cs_ExcelTopic" strip.
    ''' </summary>
    Public Shared Sub cMapEditExcelProperty_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapEditExcelProperty.UpdateState
        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.ContainsControlStripType("cs_ExcelTopic") = True Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If
    End Sub
    Public Shared Sub cMapEditExcelProperty_Click() Handles cmd_MapEditExcelProperty.Click
        Dim uiFrmUpdateExcelProperty As New Forms.FrmUpdateExcelProperty
        If OMapMm.Options.LeftHandedUserInterface = False Then
            ' In the right-handed layout the form's right edge lines up with the task pane's right
            ' edge. For example, a form 400 wide and a pane 300 wide give x = -100, so the form
            ' starts 100 pixels left of the pane. In the left-handed layout the form sits at the
            ' pane's top-left corner.
            FormScreenPosition = Modules.MTaskPaneMap2.FrmTaskPaneMap2.PointToScreen(New Point(-uiFrmUpdateExcelProperty.Width + Modules.MTaskPaneMap2.TpMap2.Width, 0))
        Else
            FormScreenPosition = Modules.MTaskPaneMap2.FrmTaskPaneMap2.PointToScreen(New Point(0, 0))
        End If
        ' FormScreenPosition is shared, so the computed point stays set after this dialog closes.
        uiFrmUpdateExcelProperty.Location = FormScreenPosition
        If uiFrmUpdateExcelProperty.ShowDialog() <> DialogResult.OK Then
            uiFrmUpdateExcelProperty.Close()
            uiFrmUpdateExcelProperty.Dispose()
        End If

    End Sub
#End Region

#Region "ExtendedProperties"
    ''' <summary>
    ''' Shows or hides the command from SettExtendedPropertiesCommandEnabled. pChecked mirrors
    ''' SettExtendedPropertiesEnabled, and the task pane's button turns Gold when it is on and
    ''' ControlLightLight when it is off.
    ''' </summary>
    Public Shared Sub cMapExtendedProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapExtendedProperties.UpdateState
        If My.Settings.SettExtendedPropertiesCommandEnabled Then
            cmd_MapExtendedProperties.VisibleInRibbon = True
            If My.Settings.SettExtendedPropertiesEnabled Then
                pChecked = True
                pEnabled = True
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExtendedProperties.BackColor = Color.Gold
            Else
                pChecked = False
                pEnabled = True
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExtendedProperties.BackColor = Color.FromName("ControlLightLight")
            End If
        Else
            cmd_MapExtendedProperties.VisibleInRibbon = False
        End If
    End Sub
    ''' <summary>
    ''' Flips the setting, then calls m_Main.UpdateExtendedProperties so the change takes effect.
    ''' The button colour follows on the next UpdateState.
    ''' </summary>
    Public Shared Sub cMapExtendedProperties_Click() Handles cmd_MapExtendedProperties.Click
        If My.Settings.SettExtendedPropertiesEnabled Then
            My.Settings.SettExtendedPropertiesEnabled = False
        ElseIf Not My.Settings.SettExtendedPropertiesEnabled Then
            My.Settings.SettExtendedPropertiesEnabled = True
        End If
        m_Main.UpdateExtendedProperties()
    End Sub
#End Region

#Region "Calculate the number of days from Taskstart from the Date in Map to Current Date"

    ''' <summary>
    ''' The logic is inverted: bState is cleared when any selected topic has a task start date,
    ''' which enables the command. No start date disables it, and with no map or an empty selection
    ''' pEnabled is left unchanged.
    ''' </summary>
    Public Shared Sub cMapDaysToTaskStart_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapDaysToTaskStart.UpdateState
        Dim bState As Boolean = True
        If OMapMm(False).Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasStartDate).Any Then
                bState = False
            End If

            If bState = True Then
                pEnabled = False
            ElseIf Not bState = True Then
                pEnabled = True
            End If
        End If
    End Sub

#End Region
End Class
