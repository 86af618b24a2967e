' Ribbon command handlers for a MindManager add-in, covering three groups: a property painter, a
' conditional-format copy and a quick sort. The copy commands read the selected topic's custom
' properties and formulas, its table XML, or its conditional-rules XML node. They store these in
' shared fields (ary_Properties, ary_Formulas, str_TableXml, conditionlNode) and raise matching
' bool_*Loaded flags, which the clear command resets. Each quick-sort command sorts the primary
' topic's subtopics through MTopicSort and records itself in My.Settings as the one active Qs
' flag, so the main sort button can replay it. UpdateState handlers derive enabled and checked
' state from the active document's selection, and the Click handlers rely on that gating because
' they dereference the primary topic without checks.
Imports System.Runtime.InteropServices
Imports Mindjet.MindManager.Interop
Imports System.Xml
Imports System.Windows.Forms

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

    ''' <summary>
    ''' Enabled only when the primary object is a topic whose data container holds custom properties
    ''' or a table. When the painter setting is off, the handler hides cmd_MapPropertyPainterDefault
    ''' and leaves pEnabled and pChecked unassigned.
    ''' </summary>
    Public Shared Sub cMapPropertyPainterAll_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapPropertyPainterAll.UpdateState
        If My.Settings.SettCopyPropertiesEnabled = True Then
            cmd_MapPropertyPainterDefault.VisibleInRibbon = True


            ' Pas natürlichen State an
            If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
                ' OrElse short-circuits, so Selection is never read when no document is active.
                pEnabled = False
            Else
                'Ist das aktuelle Primary Objekt ein Topic und darin Custom Properties bzw. eine Tabelle?
                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso (OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties _
                   OrElse OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable) Then
                    'Ja -> Natürlichen State des Buttons auf aktiv
                    pEnabled = True
                Else
                    pEnabled = False
                End If

            End If

            ' PressedState des Buttons anpassen
            If bool_DefaultPainterLoaded = False And bool_TablePainterLoaded = False Then
                pChecked = False
            Else
                If bool_DefaultPainterLoaded = True Or bool_TablePainterLoaded = True Or bool_FormulaPainterLoaded = True Or bool_PropertyPainterLoaded = True Then
                    pChecked = True
                End If
            End If

        Else
            cmd_MapPropertyPainterDefault.VisibleInRibbon = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the primary topic's data into shared state. For a custom-properties container, it
    ''' appends every property and formula to the lists; for a table, it stores the table XML. Lists
    ''' are appended without being cleared, so repeated clicks add the same objects again until the
    ''' clear command runs. Any other container type changes nothing.
    ''' </summary>
    Public Shared Sub cMapPropertyPainterAll_Click() Handles cmd_MapPropertyPainterAll.Click
        Dim oTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            ' The Count checks only skip the loops early; an empty collection would add nothing
            ' anyway.
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then

                'Custom Properites hinzufügen
                For Each oCustomProperty As Mindjet.MindManager.Interop.CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                    ' The list keeps the interop CustomProperty object itself, not a copy of its
                    ' name or value.
                    ary_Properties.Add(oCustomProperty)
                Next
            End If

            ' Formulas hinzufügen
            If oTopic.Formulas.Count > 0 Then
                For Each oFormula As Mindjet.MindManager.Interop.Formula In oTopic.Formulas
                    ary_Formulas.Add(oFormula)
                Next
            End If

            ' Set even when the topic had no properties and no formulas, so the painter can report
            ' loaded with empty lists.
            bool_DefaultPainterLoaded = True
        ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable Then
            'Wenn es eine Tabelle ist -> aktuelle Tabellen-XML als Property
            str_TableXml = oTopic.DataContainer.Table.Xml
            ' A later table copy overwrites str_TableXml; only one table is held at a time.
            bool_TablePainterLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Enabled only for a topic with a custom-properties container. pChecked is never assigned, so
    ''' it keeps whatever value the caller passed in.
    ''' </summary>
    Public Shared Sub cmd_CondFormatCopy_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_CondFormatCopy.UpdateState

        ' Pas natürlichen State an
        If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
            ' Return ends the handler early here and after enabling; the outer Else is then only
            ' reached for a non-empty selection.
            pEnabled = False
            Return
        Else
            'Ist das aktuelle Primary Objekt ein Topic und darin Custom Properties bzw. eine Tabelle?
            If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                'Ja -> Natürlichen State des Buttons auf aktiv
                pEnabled = True
                Return
            Else
                pEnabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Captures the conditional-rules element from the primary topic's own XML. The topic XML is
    ''' parsed into a fresh XmlDocument, and the first ap:Topic node is searched for an
    ''' ap:ConditionalRules child. When no such child exists, conditionlNode and the flag keep their
    ''' previous values.
    ''' </summary>
    Public Shared Sub cmd_CondFormatCopy_Click() Handles cmd_CondFormatCopy.Click
        Dim oTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            'Custom Properites hinzufügen
            Dim docTopic As New XmlDocument
            ' LoadXml throws XmlException if the topic XML is not well formed, and nothing is
            ' stored in that case.
            docTopic.LoadXml(oTopic.Xml)

            ' Names are compared with their literal "ap:" prefix, so a document using a different
            ' prefix for the same namespace would not match.
            For Each oNode As XmlNode In docTopic.ChildNodes
                If oNode.Name = "ap:Topic" Then
                    For Each oSubNode As XmlNode In oNode.ChildNodes
                        If oSubNode.Name = "ap:ConditionalRules" Then
                            ' The stored node still belongs to docTopic as its OwnerDocument;
                            ' inserting it into another XmlDocument needs ImportNode first.
                            conditionlNode = oSubNode
                            bool_ConditionalLoaded = True
                            Exit For
                        End If
                    Next
                    ' Stops after the first ap:Topic whether or not rules were found, so later
                    ' top-level nodes are never examined.
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same checks as the conditional copy, but enabled only when the topic's container is a table.
    ''' </summary>
    Public Shared Sub cMapPropertyPainterTable_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapPropertyPainterTable.UpdateState
        ' Pas natürlichen State an
        If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
            pEnabled = False
            Return
        Else
            'Ist das aktuelle Primary Objekt ein Topic und darin Custom Properties bzw. eine Tabelle?
            If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable Then
                'Ja -> Natürlichen State des Buttons auf aktiv
                pEnabled = True
                Return
            Else
                pEnabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same body as the painter-all click. Both container types are handled here, although
    ''' UpdateState enables this button only for tables.
    ''' </summary>
    Public Shared Sub cMapPropertyPainterTable_Click() Handles cmd_MapPropertyPainterTable.Click
        Dim oTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        ' Unreachable while the button is enabled only for tables, unless the selection changes
        ' between UpdateState and Click.
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
                'Custom Properites hinzufügen

                For Each oCustomProperty As Mindjet.MindManager.Interop.CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                    ary_Properties.Add(oCustomProperty)
                Next
            End If

            ' Formulas hinzufügen
            If oTopic.Formulas.Count > 0 Then
                For Each oFormula As Mindjet.MindManager.Interop.Formula In oTopic.Formulas
                    ary_Formulas.Add(oFormula)
                Next
            End If

            bool_DefaultPainterLoaded = True
        ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable Then
            'Wenn es eine Tabelle ist -> aktuelle Tabellen-XML als Property
            str_TableXml = oTopic.DataContainer.Table.Xml
            bool_TablePainterLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Enabled when any of five loaded flags is set, so the user can discard what was copied.
    ''' bool_ExcelPainterLoaded is not among them, so Excel data alone leaves the button disabled.
    ''' </summary>
    Public Shared Sub cMapClearProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapClearProperties.UpdateState

        If bool_DefaultPainterLoaded = True Then
            pEnabled = True
        ElseIf bool_FormulaPainterLoaded = True Then
            pEnabled = True
        ElseIf bool_PropertyPainterLoaded = True Then
            pEnabled = True
        ElseIf bool_TablePainterLoaded = True Then
            pEnabled = True
        ElseIf bool_ConditionalLoaded = True Then
            pEnabled = True
        Else
            pEnabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets every loaded flag and empties all four lists. str_TableXml and conditionlNode keep
    ''' their content, but with their flags False the UpdateState handlers treat them as not loaded.
    ''' </summary>
    Public Shared Sub cMapClearProperties_Click() Handles cmd_MapClearProperties.Click
        bool_DefaultPainterLoaded = False
        bool_FormulaPainterLoaded = False
        bool_PropertyPainterLoaded = False
        bool_TablePainterLoaded = False
        bool_ExcelPainterLoaded = False

        bool_ConditionalLoaded = False

        ary_Properties.Clear()
        ary_Formulas.Clear()
        ary_ExcelProperties.Clear()
        ary_ExcelPropertiesMindManager.Clear()
    End Sub
    ''' <summary>
    ''' Replays the last sort chosen. Settings are tested in a fixed order and the first True flag
    ''' wins; if none is True, the click does nothing. The individual sort handlers keep exactly one
    ''' flag True, so normally one sort runs.
    ''' </summary>
    Public Shared Sub _cMapQuickSortMain_Click() Handles cmd_MapQuickSortMain.Click
        If My.Settings.QsTopicText = True Then
            _cMapQuickSortTopicText_click()
        ElseIf My.Settings.QsPriority = True Then
            _cMapQuickSortPriority_Click()
        ElseIf My.Settings.QsProgress = True Then
            _cMapQuickSortProgress_click()
        ElseIf My.Settings.QsStartDate = True Then
            _cMapQuickSortStartDate_Click()
        ElseIf My.Settings.QsDueDate = True Then
            _cMapQuickSortDueDate_Click()
        ElseIf My.Settings.QsDuration = True Then
            _cMapQuickSortDuration_Click()
        ElseIf My.Settings.QsEffort = True Then
            _cMapQuickSortEffort_click()
        End If
    End Sub
    ''' <summary>
    ''' Pattern shared by all sort handlers: sort the primary topic, make this sort the only True Qs
    ''' flag, persist settings, then relabel the main button.
    ''' </summary>
    Public Shared Sub _cMapQuickSortEffort_click() Handles cmd_MapQuickSortEffort.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        ' Parsed as (selTopic Is Nothing) = False, which is the same as selTopic IsNot Nothing.
        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortEffort(selTopic)
            My.Settings.QsTopicText = False
            My.Settings.QsPriority = False
            My.Settings.QsProgress = False
            My.Settings.QsStartDate = False
            My.Settings.QsDueDate = False
            My.Settings.QsDuration = False
            My.Settings.QsEffort = True
            ' Save writes the user settings to disk, so the main button repeats this sort after a
            ' restart.
            My.Settings.Save()

            ' The main button's caption and the last tooltip line name the recorded sort, showing
            ' what a click on the main button will do.
            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Effort"
            cmd_MapQuickSortMain.Caption = "Quick Sort Effort"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, sorting by topic text and recording QsTopicText.
    ''' </summary>
    Public Shared Sub _cMapQuickSortTopicText_click() Handles cmd_MapQuickSortTopicText.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortTopicText(selTopic)
            My.Settings.QsTopicText = True
            My.Settings.QsPriority = False
            My.Settings.QsProgress = False
            My.Settings.QsStartDate = False
            My.Settings.QsDueDate = False
            My.Settings.QsDuration = False
            My.Settings.QsEffort = False
            My.Settings.Save()

            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Topic Text"
            cmd_MapQuickSortMain.Caption = "Quick Sort Topic Text"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, sorting by progress and recording QsProgress.
    ''' </summary>
    Public Shared Sub _cMapQuickSortProgress_click() Handles cmd_MapQuickSortProgress.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortProgress(selTopic)
            My.Settings.QsTopicText = False
            My.Settings.QsPriority = False
            My.Settings.QsProgress = True
            My.Settings.QsStartDate = False
            My.Settings.QsDueDate = False
            My.Settings.QsDuration = False
            My.Settings.QsEffort = False
            My.Settings.Save()

            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Progress"
            cmd_MapQuickSortMain.Caption = "Quick Sort Progress"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, sorting by duration and recording QsDuration.
    ''' </summary>
    Public Shared Sub _cMapQuickSortDuration_Click() Handles cmd_MapQuickSortDuration.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortDuration(selTopic)
            My.Settings.QsTopicText = False
            My.Settings.QsPriority = False
            My.Settings.QsProgress = False
            My.Settings.QsStartDate = False
            My.Settings.QsDueDate = False
            My.Settings.QsDuration = True
            My.Settings.QsEffort = False
            My.Settings.Save()

            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Duration"
            cmd_MapQuickSortMain.Caption = "Quick Sort Duration"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, sorting by priority and recording QsPriority.
    ''' </summary>
    Public Shared Sub _cMapQuickSortPriority_Click() Handles cmd_MapQuickSortPriority.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortPriority(selTopic)
            My.Settings.QsTopicText = False
            My.Settings.QsPriority = True
            My.Settings.QsProgress = False
            My.Settings.QsStartDate = False
            My.Settings.QsDueDate = False
            My.Settings.QsDuration = False
            My.Settings.QsEffort = False
            My.Settings.Save()

            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Priority"
            cmd_MapQuickSortMain.Caption = "Quick Sort Priority"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, sorting by start date and recording QsStartDate.
    ''' </summary>
    Public Shared Sub _cMapQuickSortStartDate_Click() Handles cmd_MapQuickSortStartDate.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortStartDate(selTopic)
            My.Settings.QsTopicText = False
            My.Settings.QsPriority = False
            My.Settings.QsProgress = False
            My.Settings.QsStartDate = True
            My.Settings.QsDueDate = False
            My.Settings.QsDuration = False
            My.Settings.QsEffort = False
            My.Settings.Save()

            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Start Date"
            cmd_MapQuickSortMain.Caption = "Quick Sort Start Date"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, sorting by due date and recording QsDueDate.
    ''' </summary>
    Public Shared Sub _cMapQuickSortDueDate_Click() Handles cmd_MapQuickSortDueDate.Click
        Dim selTopic As Mindjet.MindManager.Interop.Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        If selTopic Is Nothing = False Then
            MAPforMindManager.Modules.MTopicSort.sortDueDate(selTopic)
            My.Settings.QsTopicText = False
            My.Settings.QsPriority = False
            My.Settings.QsProgress = False
            My.Settings.QsStartDate = False
            My.Settings.QsDueDate = True
            My.Settings.QsDuration = False
            My.Settings.QsEffort = False
            My.Settings.Save()

            cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" + vbCr + vbCr + "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" + vbLf + "Quick Sort Due Date"
            cmd_MapQuickSortMain.Caption = "Quick Sort Due Date"
        End If
    End Sub
    ''' <summary>
    ''' The main sort button is hidden when quick sort is switched off in settings. Otherwise it is
    ''' enabled only with an open document and a primary topic that has more than one subtopic in
    ''' the SubTopics(False) collection. For example, a topic with one child stays disabled because
    ''' there is nothing to reorder. pChecked is always False here.
    ''' </summary>
    Public Shared Sub _cMapQuickSortMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortMain.UpdateState
        If My.Settings.QuickSortEnabled = True Then
            cmd_MapQuickSortMain.VisibleInRibbon = True
            ' Checking AllDocuments first keeps ActiveDocument from being read when no map is
            ' open.
            If OMapMm.AllDocuments.Count > 0 Then
                ' AndAlso keeps SubTopics from being read when there is no primary topic.
                If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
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
            cmd_MapQuickSortMain.VisibleInRibbon = False
        End If

    End Sub
    ''' <summary>
    ''' Enabled with the same rule as the main button. With no documents open, pEnabled is not
    ''' assigned and keeps the incoming value. The checked state mirrors the Qs setting, so only the
    ''' last used sort appears checked.
    ''' </summary>
    Public Shared Sub _cMapQuickSortPriority_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortPriority.UpdateState
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        ' Checked regardless of the selection, because it reflects the stored choice rather than
        ' the current map.
        If My.Settings.QsPriority = True Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub
    ''' <summary>
    ''' Same enable rule as the other sort buttons; checked when start date is the recorded sort.
    ''' </summary>
    Public Shared Sub _cMapQuickSortStartDate_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortStartDate.UpdateState

        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        If My.Settings.QsStartDate = True Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub
    ''' <summary>
    ''' Same enable rule; checked when due date is the recorded sort.
    ''' </summary>
    Public Shared Sub _cMapQuickSortDueDate_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortDueDate.UpdateState
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        If My.Settings.QsDueDate = True Then
            pChecked = True
        Else
            pChecked = False
        End If


    End Sub
    ''' <summary>
    ''' Same enable rule; checked when duration is the recorded sort.
    ''' </summary>
    Public Shared Sub _cMapQuickSortDuration_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortDuration.UpdateState
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        If My.Settings.QsDuration = True Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub
    ''' <summary>
    ''' Same enable rule; checked when progress is the recorded sort.
    ''' </summary>
    Public Shared Sub _cMapQuickSortProgress_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortProgress.UpdateState
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        If My.Settings.QsProgress = True Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub
    ''' <summary>
    ''' Same enable rule; checked when effort is the recorded sort.
    ''' </summary>
    Public Shared Sub _cMapQuickSortEffort_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortEffort.UpdateState
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        If My.Settings.QsEffort = True Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub
    ''' <summary>
    ''' Same enable rule; checked when topic text is the recorded sort.
    ''' </summary>
    Public Shared Sub _cMapQuickSortTopicText_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickSortTopicText.UpdateState
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryTopic IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                pEnabled = True
            Else
                pEnabled = False
            End If
        End If

        If My.Settings.QsTopicText = True Then
            pChecked = True
        Else
            pChecked = False
        End If
    End Sub

End Class
