Imports Excel = Microsoft.Office.Interop.Excel
Imports MAPforMindManager.Helpers
Imports MAPforMindManager.Connect
Imports MAPforMindManager.Modules
Imports Mindjet.MindManager.Interop
Imports System.Xml

''' <summary>
''' Applies stored copy data to MindManager topics and keeps tagged custom properties up to date.
''' The paste methods read module-level copy state (icon lists, task fields, custom properties,
''' formulas, Excel-linked properties, table XML and a conditional-rules node), which must be filled
''' before they are called, and write it onto a target topic, inserting a custom-property container
''' when the topic has none. PasteTopicIcons clears its task state after one use, while the other
''' paste methods leave their lists in place, so those can be pasted many times.
''' UpdateExtendedProperties walks every topic of the active document and recomputes properties
''' whose names hold a tag such as #DTS or #TDhrs, using GetDateRange and the document calendar,
''' with the document-modified handler detached while it writes. Smaller helpers stamp and read
''' change time and user details in a topic attribute namespace, and link or refresh property values
''' from Excel workbooks through attribute namespaces keyed by property Uri.
''' </summary>
Module m_Main

    ''' <summary>
    ''' Bit flags for mouse_event that are combined with Or. For example, MOUSEEVENTF_MOVE Or
    ''' MOUSEEVENTF_ABSOLUTE gives &amp;H8001, a move given in absolute coordinates.
    ''' </summary>
    Private Const MOUSEEVENTF_ABSOLUTE As Integer = &H8000
    ''' <summary>
    ''' Button flags come in down and up pairs, and a full click needs a down flag followed by the
    ''' matching up flag, either combined into one dwFlags value or sent in two mouse_event calls.
    ''' For example, MouseeventfLeftdown Or MouseeventfLeftup gives &amp;H6.
    ''' </summary>
    Private Const MouseeventfLeftdown As Integer = &H2
    Private Const MouseeventfLeftup As Integer = &H4
    Private Const MOUSEEVENTF_MOVE As Integer = &H1
    ''' <summary>
    ''' The middle and right buttons follow the same pairing as the left button.
    ''' MOUSEEVENTF_MIDDLEDOWN Or MOUSEEVENTF_MIDDLEUP gives &amp;H60, and MOUSEEVENTF_RIGHTDOWN Or
    ''' MOUSEEVENTF_RIGHTUP gives &amp;H18, so each pair sets two distinct bits that do not overlap
    ''' the left-button or move bits.
    ''' </summary>
    Private Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20
    Private Const MOUSEEVENTF_MIDDLEUP As Integer = &H40
    Private Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8
    Private Const MOUSEEVENTF_RIGHTUP As Integer = &H10

    ''' <summary>
    ''' Win32 mouse_event takes a dwFlags value built from the MOUSEEVENTF constants above.
    ''' </summary>
    Public Declare Sub mouse_event Lib "user32" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)

    ''' <summary>
    ''' Opens the task pane when the selected topic carries task information.
    ''' </summary>
    Public Sub AutoTask(ByRef m_Document As Document)
        ' PrimaryTopic is read before the type test, but m_topic is only used inside the branch
        ' that has already confirmed the primary object is a topic, so its value matters only in
        ' that case.
        Dim m_topic As Topic = m_Document.Selection.PrimaryTopic
        ' Runs only when the primary selection is a topic. Other selected objects, such as
        ' relationships, are ignored.
        If m_Document.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
            ' The Try covers both the task read and the pane calls. A failure in either shows one
            ' message box and leaves the pane in whatever state it reached before the failure.
            Try
                ' A topic without any task data falls through without touching a pane, so moving
                ' the selection across plain topics has no visible effect on the task pane.
                If m_topic.Task.IsEmpty = False Then
                    ' The pane is taken by its position, index 3, in the TaskPanes collection of
                    ' OMapMm. When that pane is already visible nothing is done, so focus is not
                    ' pulled away from the map each time another task topic is selected.
                    If OMapMm.TaskPanes(3).Visible = False Then
                        OMapMm.TaskPanes(3).Activate()
                        ' Activating the pane moves focus away from the map, so the document is
                        ' activated again to return focus to it.
                        m_Document.Activate()
                    End If
                End If
            Catch ne As Exception
                ' Errors are shown to the user and not rethrown, so a failure here never stops the
                ' caller.
                MsgBox(ne.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Scrolls both ends of each relationship on the selected topic into view.
    ''' </summary>
    Public Sub AutoRelationship(ByRef m_document As Document)
        ' As in AutoTask, the primary topic is fetched first but only used after the type test
        ' below has confirmed that the primary object is a topic.
        Dim m_topic As Topic = m_document.Selection.PrimaryTopic
        If m_document.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
            ' A topic without relationships is skipped before the Try is entered, so nothing is
            ' snapped and no message can appear for it.
            If m_topic.Relationships.Count > 0 Then
                ' One Try wraps the whole loop. If snapping either end of any relationship throws,
                ' the message is shown and the relationships after the failing one are not
                ' visited.
                Try
                    ' The loop treats the Relationships collection as 1-based and runs from 1 to
                    ' Count. For example, a topic with two relationships visits indexes 1 and 2,
                    ' in that order.
                    For i = 1 To m_topic.Relationships.Count
                        Dim m_rs As Relationship = m_topic.Relationships(i)
                        ' The ends are snapped one after another, first ConnectedObject1 and then
                        ' ConnectedObject2, so the last call made is always for the second end of
                        ' the last relationship visited.
                        m_rs.ConnectedObject1.SnapIntoView()
                        m_rs.ConnectedObject2.SnapIntoView()
                    Next
                Catch ne As Exception
                    MsgBox(ne.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the icons and task fields stored by the task painter to the selected topic, then
    ''' clears the stored set. One copy therefore serves a single paste.
    ''' </summary>
    Public Sub PasteTopicIcons(ByRef m_document As Document)
        ' The primary selected topic is the paste target. This method does not test the primary
        ' object's type itself, so callers are expected to run it with a topic as the primary
        ' selection.
        Dim m_topic As Topic = m_document.Selection.PrimaryTopic
        ' The Count tests only skip empty lists; a For Each over an empty list would add nothing
        ' anyway, so removing a test would not change the result.
        If ary_MapCustomMarkerList.Count > 0 Then
            ' Custom icons are added by their map signature, stock icons by their stock type. Both
            ' keep any icons the topic already has.
            For Each m_ic As Icon In ary_MapCustomMarkerList
                m_topic.AllIcons.AddCustomIconFromMap(m_ic.CustomIconSignature, True)
            Next
        End If
        ' Stock icons are added after the custom ones, so when both lists hold icons the topic
        ' receives the custom set first and the stock set second.
        If ary_MapStockMarkerList.Count > 0 Then
            For Each m_ic As Icon In ary_MapStockMarkerList
                m_topic.AllIcons.AddStockIcon(m_ic.StockIcon, True)
            Next
        End If
        ' The priority and progress lists hold icons whose names follow a fixed numbered pattern.
        ' The Select statements below turn those names into task fields instead of adding the
        ' icons themselves.
        If ary_MapPriorityMarkerList.Count > 0 Then
            For Each m_ic As Icon In ary_MapPriorityMarkerList
                ' Priority icons are mapped by name onto the task priority, not added as icons.
                ' When several are stored, the last one wins.
                Select Case m_ic.Name
                    ' A name outside TaskPriorityIcon-1 to TaskPriorityIcon-9 matches no case, so
                    ' the task priority keeps the value it had before the paste.
                    Case "TaskPriorityIcon-1"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority1
                    Case "TaskPriorityIcon-2"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority2
                    Case "TaskPriorityIcon-3"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority3
                    Case "TaskPriorityIcon-4"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority4
                    Case "TaskPriorityIcon-5"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority5
                    Case "TaskPriorityIcon-6"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority6
                    Case "TaskPriorityIcon-7"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority7
                    Case "TaskPriorityIcon-8"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority8
                    Case "TaskPriorityIcon-9"
                        m_topic.Task.Priority = MmTaskPriority.mmTaskPriority9
                End Select

            Next
        End If
        ' Progress icons work like priority icons: each matching name overwrites Task.Complete, so
        ' when several are stored the last matching icon in the list sets the value.
        If ary_MapProgressMarkerList.Count > 0 Then
            For Each m_ic As Icon In ary_MapProgressMarkerList
                ' Progress icon names map to fixed completion values, for example
                ' "TaskCompleteIcon-3" to 35. Any other name leaves the completion unchanged.
                Select Case m_ic.Name
                    ' The steps are uneven: 0, 10, 25, 35, 50, 65, 75, 90 and 100. For example,
                    ' TaskCompleteIcon-5 sets 65 and TaskCompleteIcon-8 marks the task fully
                    ' complete at 100, while TaskCompleteIcon-0 sets the completion to zero rather
                    ' than leaving it unchanged.
                    Case "TaskCompleteIcon-0"
                        m_topic.Task.Complete = 0
                    Case "TaskCompleteIcon-1"
                        m_topic.Task.Complete = 10
                    Case "TaskCompleteIcon-2"
                        m_topic.Task.Complete = 25
                    Case "TaskCompleteIcon-3"
                        m_topic.Task.Complete = 35
                    Case "TaskCompleteIcon-4"
                        m_topic.Task.Complete = 50
                    Case "TaskCompleteIcon-5"
                        m_topic.Task.Complete = 65
                    Case "TaskCompleteIcon-6"
                        m_topic.Task.Complete = 75
                    Case "TaskCompleteIcon-7"
                        m_topic.Task.Complete = 90
                    Case "TaskCompleteIcon-8"
                        m_topic.Task.Complete = 100
                End Select

            Next
        End If
        ' An empty resource string leaves the topic's resources as they are.
        If str_MapTaskResources.Length > 0 Then m_topic.Task.Resources = str_MapTaskResources
        ' A date left at the "no date" reset value (DateTime.MinValue) leaves the topic's date as it
        ' is.
        If dat_MapTaskStartDate <> Date.MinValue Then m_topic.Task.StartDate = dat_MapTaskStartDate
        ' The due date follows the same rule as the start date, and the two are written
        ' independently. A copy that holds only a due date therefore leaves the target's start
        ' date as it was.
        If dat_MapTaskDueDate <> Date.MinValue Then m_topic.Task.DueDate = dat_MapTaskDueDate
        ' Milestone is always written, so pasting onto a milestone topic clears the flag unless
        ' the copied task was a milestone.
        If bool_MapTaskMilestone = True Then
            m_topic.Task.Milestone = True
        Else
            m_topic.Task.Milestone = False
        End If
        ' The unit is set before the value, so the duration is stored in the copied unit. A zero
        ' duration leaves the topic's duration untouched.
        If int_MapTaskDuration > 0 Then
            ' DurationUnit and SetDuration both receive enu_MapTaskDurationUnit, so the stored
            ' number is read in the unit it was copied in. For example, a stored 3 with a day unit
            ' becomes a three-day duration on the target.
            m_topic.Task.DurationUnit = enu_MapTaskDurationUnit
            m_topic.Task.SetDuration(enu_MapTaskDurationUnit, int_MapTaskDuration)
        End If
        ' Effort is written only when it differs from the duration. An effort equal to the
        ' duration is not copied.
        If int_MapTaskDuration <> int_MapEffortDuration Then
            ' Effort is written the same way, unit first and value second. The test above compares
            ' only the two numbers and not their units, so a 2-day duration with a 2-hour effort
            ' counts as equal and the effort is not written, while a 0 effort against a 5-day
            ' duration is written as 0.
            m_topic.Task.EffortUnit = enu_MapTaskEffortDuration
            m_topic.Task.SetEffort(enu_MapTaskEffortDuration, int_MapEffortDuration)
        End If

        ' Marks the painter as empty and resets the button colour, so the interface shows that
        ' nothing is loaded.
        My.Settings.settMarkersLoaded = False
        ' btnTaskPainter on MTaskPaneMap2.FrmTaskPaneMap2 is set back to the system
        ' ControlLightLight colour, which matches the False value just stored in
        ' settMarkersLoaded.
        MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.BackColor = Color.FromName("ControlLightLight")
        ' Saving the settings makes the cleared flag persist, so settMarkersLoaded also reads
        ' False when the settings are loaded again later.
        My.Settings.Save()
        ' All four icon lists are emptied here, so a second paste without a new copy adds no icons
        ' and sets neither priority nor progress.
        ary_MapCustomMarkerList.Clear()
        ary_MapPriorityMarkerList.Clear()
        ary_MapProgressMarkerList.Clear()
        ary_MapStockMarkerList.Clear()
        ' The resource text becomes empty, which the Length test near the top of this method
        ' treats as nothing to paste.
        str_MapTaskResources = ""
        ' Milestone is reset to False. Because this method always writes Milestone, a later paste
        ' without a new copy sets the flag to False on its target.
        bool_MapTaskMilestone = False
        ' DateTime.MinValue is used as the "no date" reset value.
        dat_MapTaskStartDate = CDate("01/01/0001 00:00:00")
        dat_MapTaskDueDate = CDate("01/01/0001 00:00:00")
        ' Nothing resets the enum to its zero value.
        enu_MapTaskDurationUnit = Nothing
        ' With both numbers at 0, the next paste skips the duration block because the duration is
        ' not above zero, and skips the effort block because the two numbers are equal.
        int_MapTaskDuration = 0
        enu_MapTaskEffortDuration = Nothing
        int_MapEffortDuration = 0
    End Sub

    ''' <summary>
    ''' Copies custom properties, formulas and Excel-linked properties to a topic. Anything that
    ''' already exists on the topic is skipped, so pasting twice adds nothing new.
    ''' </summary>
    Public Sub PasteTopicDefault(ByRef oTopic As Topic)
        ' m_Flag is never changed after this line. It is used only as a Case label in the formula
        ' Select statements below, where it matches the True result of the duplicate check.
        Dim m_Flag As Boolean = True
        ' There are three cases: the topic already has custom properties; it has a custom-property
        ' container that is empty; or it has no such container, in which case one is inserted
        ' first.
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            ' Only a container that already holds properties gets a name check against existing
            ' properties; the empty-container branch further down adds every copied property
            ' without one.
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
                ' ary_Properties is the shared list of copied custom properties. Each copied
                ' property is compared with every property already on the target before it can be
                ' added.
                For Each mp As CustomProperty In ary_Properties
                    ' Reset for each copied property, then set to True by any name match in the
                    ' inner loop that follows.
                    Dim m_flag0 As Boolean = False
                    ' Duplicates are found by property name, so a copied property with the same
                    ' name but a different format is not added.
                    For Each m_cp As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                        ' The names are compared with =. The loop does not exit early, but once
                        ' the flag becomes True no later comparison sets it back to False.
                        If mp.CustomPropertyName = m_cp.CustomPropertyName Then
                            m_flag0 = True
                        End If
                    Next
                    ' False means the name is new on this topic, so the property is added with its
                    ' format below; True leaves the existing property as it is.
                    Select Case m_flag0
                        Case False
                            'Add the custom property with its format and text/value
                            If ary_Formulas.Count > 0 Then
                                ' The property is added once, and only when no copied formula
                                ' writes it as its output.
                                If ary_Formulas.Cast(Of Formula).All(Function(x) x.OutputProperty.CustomPropertyName <> mp.CustomPropertyName) Then
                                    ' The property is created with its Uri, name and format
                                    ' type first. The type-specific settings below apply only
                                    ' after the type exists.
                                    Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(mp.Uri, mp.CustomPropertyName, mp.CustomPropertyFormat.FormatType)
                                    ' The Select reads the type back from the new property d,
                                    ' which AddCustomProperty created with the copied type, so
                                    ' each case sets only the format fields that belong to that
                                    ' type.
                                    Select Case d.CustomPropertyFormat.FormatType
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                            ' Integer properties receive both limits from the
                                            ' source. For example, a source limited to 1 to 10
                                            ' keeps exactly that range on the target.
                                            d.CustomPropertyFormat.MaximumIntegerLimit = mp.CustomPropertyFormat.MaximumIntegerLimit
                                            d.CustomPropertyFormat.MinimumIntegerLimit = mp.CustomPropertyFormat.MinimumIntegerLimit
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                            ' Percentage properties keep the source's number of
                                            ' decimal places and nothing else.
                                            d.CustomPropertyFormat.DecimalPlaces = mp.CustomPropertyFormat.DecimalPlaces
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                            ' Currency properties copy the symbol, the decimal
                                            ' places and both the negative and positive display
                                            ' forms, so amounts are shown the same way as on the
                                            ' source topic.
                                            d.CustomPropertyFormat.CurrencySymbol = mp.CustomPropertyFormat.CurrencySymbol
                                            d.CustomPropertyFormat.DecimalPlaces = mp.CustomPropertyFormat.DecimalPlaces
                                            d.CustomPropertyFormat.NegativeCurrencyRepresentation = mp.CustomPropertyFormat.NegativeCurrencyRepresentation
                                            d.CustomPropertyFormat.PositiveCurrencyRepresentation = mp.CustomPropertyFormat.PositiveCurrencyRepresentation
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                            ' Text properties are given a fixed maximum length
                                            ' of 256 rather than the source's limit.
                                            d.CustomPropertyFormat.MaximumTextLength = 256
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                            ' Copies list options in order. For example, with 3
                                            ' options m_int1 is 4 and the indexes read are 4-3,
                                            ' 4-2 and 4-1, that is 1, 2 and 3. This treats
                                            ' GetListOption as 1-based.
                                            Dim m_int0 As Integer = mp.CustomPropertyFormat.GetListOptionCount
                                            Dim m_int1 As Integer = m_int0 + 1
                                            Do While m_int0 > 0
                                                d.CustomPropertyFormat.AddListOption(mp.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                                m_int0 = m_int0 - 1
                                            Loop
                                        ' File-or-folder-link and real properties carry nothing
                                        ' beyond the type already given to AddCustomProperty, so
                                        ' these two cases are empty.
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                                    End Select
                                    ' Values are copied only when SettCopyPropertyValues is
                                    ' on. Otherwise the property arrives empty with its
                                    ' format.
                                    If My.Settings.SettCopyPropertyValues = True Then d.Value = mp.Value
                                End If
                            Else
                                ' With no copied formulas there is no output name to avoid, so
                                ' each new property is added straight away with the same per-type
                                ' format copying as the branch above.
                                Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(mp.Uri, mp.CustomPropertyName, mp.CustomPropertyFormat.FormatType)
                                ' The format Select here matches the one used in the
                                ' formula-filtered branch, type for type, so both routes give a
                                ' pasted property the same format settings.
                                Select Case d.CustomPropertyFormat.FormatType
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                        d.CustomPropertyFormat.MaximumIntegerLimit = mp.CustomPropertyFormat.MaximumIntegerLimit
                                        d.CustomPropertyFormat.MinimumIntegerLimit = mp.CustomPropertyFormat.MinimumIntegerLimit
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                        d.CustomPropertyFormat.DecimalPlaces = mp.CustomPropertyFormat.DecimalPlaces
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                        d.CustomPropertyFormat.CurrencySymbol = mp.CustomPropertyFormat.CurrencySymbol
                                        d.CustomPropertyFormat.DecimalPlaces = mp.CustomPropertyFormat.DecimalPlaces
                                        d.CustomPropertyFormat.NegativeCurrencyRepresentation = mp.CustomPropertyFormat.NegativeCurrencyRepresentation
                                        d.CustomPropertyFormat.PositiveCurrencyRepresentation = mp.CustomPropertyFormat.PositiveCurrencyRepresentation
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                        ' Text properties again get the fixed 256-character limit
                                        ' instead of the source's limit.
                                        d.CustomPropertyFormat.MaximumTextLength = 256
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                        ' List options are copied in source order with the same
                                        ' counting loop as above; a list with no options gives a
                                        ' count of 0 and the loop body never runs.
                                        Dim m_int0 As Integer = mp.CustomPropertyFormat.GetListOptionCount
                                        Dim m_int1 As Integer = m_int0 + 1
                                        Do While m_int0 > 0
                                            d.CustomPropertyFormat.AddListOption(mp.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                            m_int0 = m_int0 - 1
                                        Loop
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                                End Select
                                ' The value is copied under the same SettCopyPropertyValues rule
                                ' as in the formula-filtered branch, so both routes behave the
                                ' same for values.
                                If My.Settings.SettCopyPropertyValues = True Then d.Value = mp.Value
                            End If
                        ' Properties whose name already exists on the topic are left unchanged.
                        Case True
                    End Select
                Next
                'Work out if there are Formulas available that are not assigned to the Topic and assign them:
                For Each f As Formula In ary_Formulas
                    ' A formula is treated as present when the topic already has a formula writing
                    ' to an output property with the same name.
                    Dim m_fl As Boolean = False

                    ' Existing formulas on the target are scanned in order, and the first one
                    ' whose output property name matches ends the scan through Exit For.
                    For Each tf As Formula In oTopic.Formulas
                        If f.OutputProperty.CustomPropertyName = tf.OutputProperty.CustomPropertyName Then
                            m_fl = True
                            Exit For
                        End If
                    Next

                    ' Only copied formulas whose output name is not yet on the target are added; a
                    ' formula with the same output name is left as it is, whatever its text.
                    Select Case m_fl
                        Case False
                            'Apply formula to topic
                            Dim d = oTopic.Formulas.AddFormula(f.Text)
                            ' The output format type is copied before the Select, so the Select
                            ' below works on the copied type.
                            d.OutputProperty.CustomPropertyFormat.FormatType = f.OutputProperty.CustomPropertyFormat.FormatType
                            ' Format fields are read from the source formula's output property and
                            ' written onto the new formula's output property. There is no text
                            ' case here, so a text output is not given the 256 limit used for
                            ' plain properties.
                            Select Case d.OutputProperty.CustomPropertyFormat.FormatType
                                ' File-link, list and real outputs receive no extra settings.
                                ' Unlike plain list properties, a list-type formula output gets no
                                ' list options copied.
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                    ' Integer outputs keep both the maximum and minimum limits
                                    ' from the source formula.
                                    d.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit = f.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit
                                    d.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit = f.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                    d.OutputProperty.CustomPropertyFormat.DecimalPlaces = f.OutputProperty.CustomPropertyFormat.DecimalPlaces
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                    ' Currency outputs copy the symbol, decimal places and both
                                    ' display forms, as plain currency properties do.
                                    d.OutputProperty.CustomPropertyFormat.CurrencySymbol = f.OutputProperty.CustomPropertyFormat.CurrencySymbol
                                    d.OutputProperty.CustomPropertyFormat.DecimalPlaces = f.OutputProperty.CustomPropertyFormat.DecimalPlaces
                                    d.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation = f.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation
                                    d.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation = f.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation
                            End Select
                        ' m_Flag is always True, so this case acts as Case True and skips formulas
                        ' that are already present.
                        Case m_Flag
                    End Select
                Next
                'Lets also check for Excel Properties:
                For Each p As CustomProperty In ary_ExcelPropertiesMindManager
                    ' Excel properties are matched by Uri string in the first two cases, but by
                    ' name in the no-container case further down.
                    Dim m_Flag0 As Boolean = False
                    ' Each property already on the target, including those added by the loops
                    ' above, is compared with the copied Excel property.
                    For Each m_ep As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                        ' The Uris are compared as strings, so only the same Uri text counts as a
                        ' match; a property with the same name but a different Uri is still added.
                        If p.Uri.ToString = m_ep.Uri.ToString Then
                            m_Flag0 = True
                        End If
                    Next
                    ' Only Excel properties with no matching Uri are added, together with their
                    ' link attributes and the control strip.
                    If m_Flag0 = False Then
                        ' AddCustomProperty is given the copied Uri, name and type, and d is the
                        ' new property that the format settings, the read-only flag and the link
                        ' attributes below are tied to.
                        Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                        ' Excel properties have no text or list case here, so properties of those
                        ' types get no extra format settings.
                        Select Case d.CustomPropertyFormat.FormatType
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                        End Select
                        ' As for plain properties, the value travels only when
                        ' SettCopyPropertyValues is on; otherwise the linked property arrives
                        ' empty until it is synced.
                        If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                        ' Only Excel-linked properties carry over their read-only flag.
                        d.ReadOnly = p.ReadOnly
                        ' The Excel control strip is added for every Excel property added here.
                        ' CleanExcelTopics later removes it again if no property name keeps the
                        ' (xls) marker.
                        oTopic.AddControlStripType("cs_ExcelTopic")
                        ' Writes the link details into an attribute namespace on the topic. The
                        ' attribute names must match the ones read by SyncExcelTopic and
                        ' CleanExcelTopics.
                        For Each m_mp As MapClass.ExcelProperty In ary_ExcelProperties
                            ' ary_ExcelProperties holds the link details. An entry is used when
                            ' its Guid equals the new property's Uri, and all of its fields are
                            ' written under the namespace named by that entry's own Uri.
                            If m_mp.Guid = d.Uri Then
                                ' Each attribute is written by name into that namespace, one call
                                ' per field, so a namespace that already exists has these eight
                                ' values overwritten.
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyName", m_mp.Name)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyGuid", m_mp.Guid)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyRange", m_mp.Range)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertySheet", m_mp.Worksheet)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyFile", m_mp.SpreadsheetFile)
                                ' The cell value is stored as text, and SyncExcelTopic reads a
                                ' fresh value from the file rather than this one.
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyValue", CStr(m_mp.PropertyValue))
                                ' The type text is what SyncExcelTopic switches on: Number,
                                ' Currency or Percentage each set a format there, and any other
                                ' text leaves the format as it is.
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyType", m_mp.Type)
                                ' The currency attribute is used by SyncExcelTopic as the currency
                                ' symbol when the stored type is Currency.
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelCurrencyType", m_mp.Currency)
                            End If
                        Next
                    End If
                Next
            Else
                ' The container exists but holds no properties, so every copied property is added
                ' without checking for duplicates.
                For Each p As CustomProperty In ary_Properties
                    'Add the custom property with its format and text/value
                    If ary_Formulas.Count > 0 Then
                        ' A property is skipped when any copied formula writes it as output, the
                        ' same filter as in the populated-container branch, so the formula itself
                        ' creates that property when it is added.
                        If ary_Formulas.Cast(Of Formula).All(Function(x) x.OutputProperty.CustomPropertyName <> p.CustomPropertyName) Then
                            ' Added without a name check, because this branch is only reached when
                            ' the container held no properties at the start of the paste.
                            Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                            Select Case d.CustomPropertyFormat.FormatType
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                    d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                    d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                    d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                    d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                    d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                    d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                    d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                    ' Text properties get the fixed 256-character limit here as
                                    ' well.
                                    d.CustomPropertyFormat.MaximumTextLength = 256
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                    ' The option count comes from the source format, and options
                                    ' are read from index 1 up to that count and added in the same
                                    ' order.
                                    Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                                    Dim m_int1 As Integer = m_int0 + 1
                                    Do While m_int0 > 0
                                        d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                        m_int0 = m_int0 - 1
                                    Loop
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                            End Select
                            ' The value is copied only when SettCopyPropertyValues is on, as in
                            ' every other branch.
                            If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                        End If
                    Else
                        ' With no copied formulas there is nothing to filter, so every copied
                        ' property is added.
                        Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                        Select Case d.CustomPropertyFormat.FormatType
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                d.CustomPropertyFormat.MaximumTextLength = 256
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                                Dim m_int1 As Integer = m_int0 + 1
                                Do While m_int0 > 0
                                    d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                    m_int0 = m_int0 - 1
                                Loop
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                        End Select
                        ' Same value rule as the other branches: with SettCopyPropertyValues off,
                        ' the property is added with its format and no value.
                        If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                    End If
                Next
                'Work out if there are Formulas available that are not assigned to the Topic and assign them:
                For Each f As Formula In ary_Formulas
                    ' The empty-container branch still checks the target's existing formulas by
                    ' output name before adding each copied formula.
                    Dim m_fl As Boolean = False

                    For Each tf As Formula In oTopic.Formulas
                        If f.OutputProperty.CustomPropertyName = tf.OutputProperty.CustomPropertyName Then
                            m_fl = True
                            Exit For
                        End If
                    Next

                    ' False adds the formula; the m_Flag case below matches True and skips
                    ' formulas already on the topic.
                    Select Case m_fl
                        Case False
                            'Apply formula to topic
                            Dim d = oTopic.Formulas.AddFormula(f.Text)
                            ' The type is set before the limit and currency fields, as in the
                            ' populated branch, so the Select below works on the copied type.
                            d.OutputProperty.CustomPropertyFormat.FormatType = f.OutputProperty.CustomPropertyFormat.FormatType
                            Select Case d.OutputProperty.CustomPropertyFormat.FormatType
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink

                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList

                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal

                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                    d.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit = f.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit
                                    d.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit = f.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                    d.OutputProperty.CustomPropertyFormat.DecimalPlaces = f.OutputProperty.CustomPropertyFormat.DecimalPlaces
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                    d.OutputProperty.CustomPropertyFormat.CurrencySymbol = f.OutputProperty.CustomPropertyFormat.CurrencySymbol
                                    d.OutputProperty.CustomPropertyFormat.DecimalPlaces = f.OutputProperty.CustomPropertyFormat.DecimalPlaces
                                    d.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation = f.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation
                                    d.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation = f.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation
                            End Select
                        Case m_Flag
                    End Select
                Next
                'Lets also check for Excel Properties:
                For Each p As CustomProperty In ary_ExcelPropertiesMindManager
                    ' Excel properties are matched by Uri in this branch too, and the plain
                    ' properties just added from ary_Properties take part in the check.
                    Dim m_Flag0 As Boolean = False
                    For Each m_ep As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                        If p.Uri.ToString = m_ep.Uri.ToString Then
                            m_Flag0 = True
                        End If
                    Next
                    If m_Flag0 = False Then
                        ' The new Excel property is added with the copied Uri, name and type, then
                        ' formatted per type below.
                        Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                        Select Case d.CustomPropertyFormat.FormatType
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                        End Select
                        ' The value is copied only under SettCopyPropertyValues.
                        If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                        ' The read-only flag is carried over here, unlike the plain properties
                        ' added above in this branch.
                        d.ReadOnly = p.ReadOnly
                        ' One AddControlStripType call is made for each Excel property added.
                        oTopic.AddControlStripType("cs_ExcelTopic")
                        ' The link attributes are written in the same way as in the populated
                        ' branch, under the namespace named by the matching entry's Uri.
                        For Each m_mp As MapClass.ExcelProperty In ary_ExcelProperties
                            If m_mp.Guid = d.Uri Then
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyName", m_mp.Name)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyGuid", m_mp.Guid)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyRange", m_mp.Range)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertySheet", m_mp.Worksheet)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyFile", m_mp.SpreadsheetFile)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyValue", CStr(m_mp.PropertyValue))
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyType", m_mp.Type)
                                oTopic(m_mp.Uri).SetAttributeValue("ExcelCurrencyType", m_mp.Currency)
                            End If
                        Next
                    End If
                Next
            End If
        Else
            ' The topic has no custom-property container, so one is inserted before anything is
            ' added.
            oTopic.DataContainer.InsertCustomProperties()
            'for each custom property in the form add the property to the topic:
            For Each p As CustomProperty In ary_Properties
                'Add the custom property with its format and text/value
                If ary_Formulas.Count > 0 Then
                    ' Same output-name filter as in the other two branches: a property that a
                    ' copied formula writes is left for that formula to create.
                    If ary_Formulas.Cast(Of Formula).All(Function(x) x.OutputProperty.CustomPropertyName <> p.CustomPropertyName) Then
                        ' The container was inserted just above, so the property is added without
                        ' a duplicate check.
                        Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                        Select Case d.CustomPropertyFormat.FormatType
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                d.CustomPropertyFormat.MaximumTextLength = 256
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                                Dim m_int1 As Integer = m_int0 + 1
                                ' For a list with 2 options, m_int1 is 3 and the loop reads option
                                ' 3 - 2 = 1 and then 3 - 1 = 2, adding them in source order.
                                Do While m_int0 > 0
                                    d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                    m_int0 = m_int0 - 1
                                Loop
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                        End Select
                        ' Values follow SettCopyPropertyValues, as everywhere in this method.
                        If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                    End If
                Else
                    ' Without copied formulas each property is added directly to the new
                    ' container.
                    Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                    Select Case d.CustomPropertyFormat.FormatType
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                            d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                            d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                            d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                            d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                            d.CustomPropertyFormat.MaximumTextLength = 256
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                            Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                            Dim m_int1 As Integer = m_int0 + 1
                            Do While m_int0 > 0
                                d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                m_int0 = m_int0 - 1
                            Loop
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    End Select
                    ' With SettCopyPropertyValues off the property keeps only its format.
                    If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                End If
            Next
            'Work out if there are Formulas available that are not assigned to the Topic and assign them:
            For Each f As Formula In ary_Formulas
                ' Target formulas are compared by output property name before each copied formula
                ' is added, the same check as in the other branches.
                Dim m_fl As Boolean = False

                For Each tf As Formula In oTopic.Formulas
                    If f.OutputProperty.CustomPropertyName = tf.OutputProperty.CustomPropertyName Then
                        m_fl = True
                        Exit For
                    End If
                Next

                Select Case m_fl
                    Case False
                        'Apply formula to topic
                        Dim d = oTopic.Formulas.AddFormula(f.Text)
                        ' The copied type is set on the new output property first, so the limits
                        ' and currency fields below are applied to the right type.
                        d.OutputProperty.CustomPropertyFormat.FormatType = f.OutputProperty.CustomPropertyFormat.FormatType
                        Select Case d.OutputProperty.CustomPropertyFormat.FormatType
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink

                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList

                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal

                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                ' Integer outputs keep both limits from the source formula.
                                d.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit = f.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit
                                d.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit = f.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.OutputProperty.CustomPropertyFormat.DecimalPlaces = f.OutputProperty.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.OutputProperty.CustomPropertyFormat.CurrencySymbol = f.OutputProperty.CustomPropertyFormat.CurrencySymbol
                                d.OutputProperty.CustomPropertyFormat.DecimalPlaces = f.OutputProperty.CustomPropertyFormat.DecimalPlaces
                                d.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation = f.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation
                                d.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation = f.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation
                        End Select
                    Case m_Flag
                End Select
            Next
            'Lets also check for Excel Properties:
            For Each p As CustomProperty In ary_ExcelPropertiesMindManager
                Dim m_Flag0 As Boolean = False
                ' The check covers the plain properties added just above, so an Excel property
                ' whose name equals a pasted plain property is skipped.
                For Each m_ep As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                    ' In this case Excel properties are matched by name, not by Uri.
                    If p.CustomPropertyName = m_ep.CustomPropertyName Then
                        m_Flag0 = True
                    End If
                Next
                If m_Flag0 = False Then
                    ' The Excel property is added with the copied Uri, name and type.
                    Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                    Select Case d.CustomPropertyFormat.FormatType
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                            d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                            d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                            d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                            d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    End Select
                    If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                    ' The read-only flag comes from the source Excel property.
                    d.ReadOnly = p.ReadOnly
                    ' Unlike the other two branches, this branch does not add the control strip
                    ' for each property; the strip is added further down only when some property
                    ' name contains xls.
                    For Each m_mp As MapClass.ExcelProperty In ary_ExcelProperties
                        If m_mp.Guid = d.Uri Then
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyName", m_mp.Name)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyGuid", m_mp.Guid)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyRange", m_mp.Range)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertySheet", m_mp.Worksheet)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyFile", m_mp.SpreadsheetFile)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyValue", CStr(m_mp.PropertyValue))
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyType", m_mp.Type)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelCurrencyType", m_mp.Currency)
                        End If
                    Next
                End If
            Next

            ' Drops the container again if nothing was added, so the paste leaves no empty
            ' container on the topic.
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then
                oTopic.DataContainer.RemoveDataContainer()
            Else
                ' The remaining properties are checked by name, and the first one containing xls
                ' adds the strip and ends the loop, so the strip is added at most once here.
                For Each p As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                    ' Any property name containing "xls" adds the Excel control strip.
                    ' CleanExcelTopics removes the strip again unless a name contains "(xls)".
                    If p.CustomPropertyName.Contains("xls") Then
                        oTopic.AddControlStripType("cs_ExcelTopic")
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies only the non-read-only custom properties to a topic and skips names the topic already
    ''' has. Excel-linked properties, which carry their read-only flag, are handled by
    ''' PasteExcelProperties.
    ''' </summary>
    Public Sub PasteTopicProperties(ByRef oTopic As Topic)
        ' Constant True, used only as the Case label that leaves existing names alone.
        Dim m_Flag As Boolean = True
        ' Holds the name-match result for the current copied property and is reset at the start of
        ' each pass.
        Dim m_flag0 As Boolean
        ' The three container cases match PasteTopicDefault: a container that holds properties, an
        ' empty container, and no container at all.
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
                ' Every copied property is visited, but read-only ones are dropped by the test
                ' inside the loop.
                For Each p As CustomProperty In ary_Properties
                    m_flag0 = False
                    ' Read-only source properties are never pasted by this method.
                    If p.ReadOnly = False Then
                        ' Compares the copied name with every property on the target; a later
                        ' mismatch never clears an earlier match.
                        For Each m_cp As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            If p.CustomPropertyName = m_cp.CustomPropertyName Then
                                m_flag0 = True
                            End If
                        Next
                        ' False adds the property with its format; the m_Flag case matches True
                        ' and does nothing.
                        Select Case m_flag0
                            Case False
                                'Add the custom property with its format and text/value
                                Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                                ' The Select runs on the new property's type, so only the fields
                                ' that belong to that type are copied.
                                Select Case d.CustomPropertyFormat.FormatType
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                        d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                        d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                        d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                        d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                        d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                        d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                        d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeBoolean
                                        d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                        d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                        d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                        d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                        ' Text properties get the fixed 256-character limit, not
                                        ' the source's own limit.
                                        d.CustomPropertyFormat.MaximumTextLength = 256
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                        ' List options are copied in source order by counting
                                        ' m_int0 down while the index m_int1 - m_int0 counts up
                                        ' from 1.
                                        Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                                        Dim m_int1 As Integer = m_int0 + 1
                                        Do While m_int0 > 0
                                            d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                            m_int0 = m_int0 - 1
                                        Loop
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                                End Select
                                ' With SettCopyPropertyValues off the property is added with its
                                ' format only.
                                If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                            Case m_Flag
                                'do nothing
                        End Select
                    End If
                Next
            Else
                ' An empty container gets every writable property, without checking for
                ' duplicates.
                For Each p As CustomProperty In ary_Properties
                    ' Read-only properties are skipped here just as in the populated branch.
                    If p.ReadOnly = False Then
                        'Add the custom property with its format and text/value
                        Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                        ' Per-type format copying, the same fields as in the populated branch.
                        Select Case d.CustomPropertyFormat.FormatType
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                                d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                                ' Fixed 256 limit for text properties.
                                d.CustomPropertyFormat.MaximumTextLength = 256
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                ' For a list with 3 options the indexes read are 1, 2 and 3.
                                Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                                Dim m_int1 As Integer = m_int0 + 1
                                Do While m_int0 > 0
                                    d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                    m_int0 = m_int0 - 1
                                Loop
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                        End Select
                        ' Values follow SettCopyPropertyValues.
                        If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                    End If
                Next
            End If
        Else
            ' Inserts a container first, because the topic has none.
            oTopic.DataContainer.InsertCustomProperties()
            'for each custom property in the form add the property to the topic:
            For Each p As CustomProperty In ary_Properties
                ' Only writable properties are added, so when every source property is read-only
                ' the new container stays empty.
                If p.ReadOnly = False Then
                    ' Added without a name check, because the container was inserted just above.
                    Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                    ' The format is copied per type, the same fields as in the other two branches.
                    Select Case d.CustomPropertyFormat.FormatType
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                            d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                            d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                            d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                            d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                            d.CustomPropertyFormat.MaximumTextLength = 256
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                            Dim m_int0 As Integer = p.CustomPropertyFormat.GetListOptionCount
                            Dim m_int1 As Integer = m_int0 + 1
                            Do While m_int0 > 0
                                d.CustomPropertyFormat.AddListOption(p.CustomPropertyFormat.GetListOption(m_int1 - m_int0))
                                m_int0 = m_int0 - 1
                            Loop
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    End Select
                    ' Values follow SettCopyPropertyValues here as well.
                    If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                End If
            Next
            ' Removes the inserted container again if every source property was read-only.
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then oTopic.DataContainer.RemoveDataContainer()
        End If
    End Sub

    ''' <summary>
    ''' Copies the Excel-linked properties and their link attributes. Properties whose name already
    ''' exists on the topic are skipped.
    ''' </summary>
    Public Sub PasteExcelProperties(ByRef oTopic As Topic)
        ' Constant True, used only as a Case label for names that already exist.
        Dim m_Flag As Boolean = True
        Dim m_flag0 As Boolean
        ' The three container cases are the same as in PasteTopicProperties: populated, empty, or
        ' missing.
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
                ' The loop goes over ary_ExcelPropertiesMindManager, the CustomProperty list, and
                ' takes the matching link details from ary_ExcelProperties further down.
                For Each p As CustomProperty In ary_ExcelPropertiesMindManager
                    m_flag0 = False
                    ' Existing names block the paste here. PasteTopicDefault instead matches Excel
                    ' properties by Uri in its populated and empty branches.
                    For Each m_cp As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                        If p.CustomPropertyName = m_cp.CustomPropertyName Then
                            m_flag0 = True
                        End If
                    Next
                    ' False adds the property, its link attributes and the control strip; the
                    ' m_Flag case matches True and skips it.
                    Select Case m_flag0
                        Case False
                            'Add the custom property with its format and text/value
                            Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                            ' Per-type format copying for the new property.
                            Select Case d.CustomPropertyFormat.FormatType
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                    ' Minimum is set before maximum in this method; the target
                                    ' ends with the same pair as the source.
                                    d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                                    d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                    d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                    d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                                    d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                                    d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                                    d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                                ' Text and list types have no case here, so an Excel property of
                                ' those types keeps the defaults of the new property.
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                            End Select
                            ' The value is copied only under SettCopyPropertyValues; a linked
                            ' property can be filled later by SyncExcelTopic.
                            If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                            ' The read-only flag is copied, so a linked property stays locked on
                            ' the target topic.
                            d.ReadOnly = p.ReadOnly
                            ' The strip is added each time a property is added in this branch.
                            oTopic.AddControlStripType("cs_ExcelTopic")
                            ' The link entry whose Guid equals the new property's Uri supplies the
                            ' eight attributes written below.
                            For Each m_mp As MapClass.ExcelProperty In ary_ExcelProperties
                                If m_mp.Guid = d.Uri Then
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyName", m_mp.Name)
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyGuid", m_mp.Guid)
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyRange", m_mp.Range)
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertySheet", m_mp.Worksheet)
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyFile", m_mp.SpreadsheetFile)
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyValue", CStr(m_mp.PropertyValue))
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyType", m_mp.Type)
                                    oTopic(m_mp.Uri).SetAttributeValue("ExcelCurrencyType", m_mp.Currency)
                                End If
                            Next
                        Case m_Flag
                    End Select
                Next
            Else
                ' With an empty container, every Excel property is added without a duplicate
                ' check.
                For Each p As CustomProperty In ary_ExcelPropertiesMindManager
                    'Add the custom property with its format and text/value
                    Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                    ' Per-type format copying, the same as in the populated branch.
                    Select Case d.CustomPropertyFormat.FormatType
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                            d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                            d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                            d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                            d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                            d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                            d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                        Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    End Select
                    ' Values follow SettCopyPropertyValues.
                    If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                    ' The read-only flag is copied, so a locked source stays locked.
                    d.ReadOnly = p.ReadOnly
                    ' The strip is added for each property in the empty-container branch as well.
                    oTopic.AddControlStripType("cs_ExcelTopic")
                    ' Link attributes are written under the namespace named by the matching
                    ' entry's Uri.
                    For Each m_mp As MapClass.ExcelProperty In ary_ExcelProperties
                        If m_mp.Guid = d.Uri Then
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyName", m_mp.Name)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyGuid", m_mp.Guid)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyRange", m_mp.Range)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertySheet", m_mp.Worksheet)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyFile", m_mp.SpreadsheetFile)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyValue", CStr(m_mp.PropertyValue))
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyType", m_mp.Type)
                            oTopic(m_mp.Uri).SetAttributeValue("ExcelCurrencyType", m_mp.Currency)
                        End If
                    Next
                Next
            End If
        Else
            ' Inserts a container before adding the Excel properties, because the topic has none.
            oTopic.DataContainer.InsertCustomProperties()
            'for each custom property in the form add the property to the topic:
            For Each p As CustomProperty In ary_ExcelPropertiesMindManager
                'Add the custom property with its format and text/value
                Dim d = oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(p.Uri, p.CustomPropertyName, p.CustomPropertyFormat.FormatType)
                ' Per-type format copying for the new container's properties.
                Select Case d.CustomPropertyFormat.FormatType
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                        d.CustomPropertyFormat.MinimumIntegerLimit = p.CustomPropertyFormat.MinimumIntegerLimit
                        d.CustomPropertyFormat.MaximumIntegerLimit = p.CustomPropertyFormat.MaximumIntegerLimit
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                        d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                        d.CustomPropertyFormat.CurrencySymbol = p.CustomPropertyFormat.CurrencySymbol
                        d.CustomPropertyFormat.DecimalPlaces = p.CustomPropertyFormat.DecimalPlaces
                        d.CustomPropertyFormat.NegativeCurrencyRepresentation = p.CustomPropertyFormat.NegativeCurrencyRepresentation
                        d.CustomPropertyFormat.PositiveCurrencyRepresentation = p.CustomPropertyFormat.PositiveCurrencyRepresentation
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                End Select
                ' Values follow SettCopyPropertyValues.
                If My.Settings.SettCopyPropertyValues = True Then d.Value = p.Value
                ' The read-only flag is copied from the source Excel property.
                d.ReadOnly = p.ReadOnly
                ' The strip is not added inside this loop; the branch adds it once after the loop
                ' when the container holds any property.
                For Each m_mp As MapClass.ExcelProperty In ary_ExcelProperties
                    If m_mp.Guid = d.Uri Then
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyName", m_mp.Name)
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyGuid", m_mp.Guid)
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyRange", m_mp.Range)
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertySheet", m_mp.Worksheet)
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyFile", m_mp.SpreadsheetFile)
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyValue", CStr(m_mp.PropertyValue))
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelPropertyType", m_mp.Type)
                        oTopic(m_mp.Uri).SetAttributeValue("ExcelCurrencyType", m_mp.Currency)
                    End If
                Next
            Next
            ' With an empty source list the inserted container stays empty and is removed again,
            ' leaving the topic as it was.
            If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then
                oTopic.DataContainer.RemoveDataContainer()
            Else
                ' When this case added properties, the Excel control strip is always attached.
                oTopic.AddControlStripType("cs_ExcelTopic")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies formulas to a topic. When it already has custom properties, formulas whose output
    ''' property name already exists are skipped.
    ''' </summary>
    Public Sub PasteTopicFormulas(ByRef oTopic As Topic)
        ' Constant True, used only as the Case label that skips formulas already present.
        Dim m_Flag As Boolean = True
        Dim m_flag0 As Boolean
        ' Only two cases are handled here: a topic with a custom-property container, populated or
        ' empty, gets the duplicate check; a topic without one gets a new container and every
        ' formula.
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            ' Each copied formula is considered once, in the order of ary_Formulas.
            For Each m As Formula In ary_Formulas
                'Add the custom property with its format and text/value
                m_flag0 = False
                ' The target's formulas are scanned until the first one with the same output
                ' property name.
                For Each t As Formula In oTopic.Formulas
                    ' Formulas are matched by output property name, not by formula text.
                    If m.OutputProperty.CustomPropertyName = t.OutputProperty.CustomPropertyName Then
                        m_flag0 = True
                        Exit For
                    End If
                Next

                ' False adds the formula and copies its output format; True leaves the existing
                ' formula as it is.
                Select Case m_flag0
                    Case False
                        'Apply formula to topic
                        Dim d = oTopic.Formulas.AddFormula(m.Text)
                        ' The type must be set on the new formula's output property before its
                        ' limits and currency settings.
                        d.OutputProperty.CustomPropertyFormat.FormatType = m.OutputProperty.CustomPropertyFormat.FormatType
                        ' Per-type settings for the new output property, chosen by the type just
                        ' copied.
                        Select Case d.OutputProperty.CustomPropertyFormat.FormatType
                            ' File-link, list and real outputs carry no extra settings.
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink

                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList

                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal

                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                                ' Minimum is set before maximum, giving the target the same limits
                                ' as the source.
                                d.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit = m.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit
                                d.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit = m.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                d.OutputProperty.CustomPropertyFormat.DecimalPlaces = m.OutputProperty.CustomPropertyFormat.DecimalPlaces
                            Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                                d.OutputProperty.CustomPropertyFormat.CurrencySymbol = m.OutputProperty.CustomPropertyFormat.CurrencySymbol
                                d.OutputProperty.CustomPropertyFormat.DecimalPlaces = m.OutputProperty.CustomPropertyFormat.DecimalPlaces
                                d.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation = m.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation
                                d.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation = m.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation
                        End Select
                    Case m_Flag
                End Select
            Next
        Else
            ' With no container, the container is inserted and every formula is added without a
            ' duplicate check.
            oTopic.DataContainer.InsertCustomProperties()
            ' Every copied formula is added, because a topic without a container is treated as
            ' having no formulas.
            For Each m As Formula In ary_Formulas
                ' AddFormula takes only the formula text, and the output format is copied
                ' separately on the next lines.
                Dim d = oTopic.Formulas.AddFormula(m.Text)
                ' Type first, so the limits and currency fields below match the copied type.
                d.OutputProperty.CustomPropertyFormat.FormatType = m.OutputProperty.CustomPropertyFormat.FormatType
                Select Case d.OutputProperty.CustomPropertyFormat.FormatType
                    ' Integer outputs keep both limits from the source formula.
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                        d.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit = m.OutputProperty.CustomPropertyFormat.MinimumIntegerLimit
                        d.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit = m.OutputProperty.CustomPropertyFormat.MaximumIntegerLimit
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                        d.OutputProperty.CustomPropertyFormat.DecimalPlaces = m.OutputProperty.CustomPropertyFormat.DecimalPlaces
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                        d.OutputProperty.CustomPropertyFormat.CurrencySymbol = m.OutputProperty.CustomPropertyFormat.CurrencySymbol
                        d.OutputProperty.CustomPropertyFormat.DecimalPlaces = m.OutputProperty.CustomPropertyFormat.DecimalPlaces
                        d.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation = m.OutputProperty.CustomPropertyFormat.NegativeCurrencyRepresentation
                        d.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation = m.OutputProperty.CustomPropertyFormat.PositiveCurrencyRepresentation
                    ' No extra settings for file-link, list and real outputs.
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces the topic's table with the copied table XML. Any existing table content is
    ''' overwritten, not merged.
    ''' </summary>
    Public Sub PasteTableProperties(ByRef oTopic As Topic)
        ' Only a topic whose container is already a table is written directly; any other topic
        ' gets a table inserted first.
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable Then
            ' str_TableXml is shared copy state, and whatever it holds is passed to the table as
            ' it is.
            oTopic.DataContainer.Table.Xml = str_TableXml
        Else
            ' A topic without a table gets one inserted first, so that the Xml assignment has a
            ' table to target.
            oTopic.DataContainer.InsertTable()
            ' The same XML is assigned once the new table exists.
            oTopic.DataContainer.Table.Xml = str_TableXml
        End If
    End Sub

    ''' <summary>
    ''' Copies the stored conditional-rules XML node into the topic. This happens only for topics
    ''' that already have a custom-property container; other topics are left unchanged.
    ''' </summary>
    Public Sub PasteConditionalFormatting(ByRef oTopic As Topic)
        ' Constant True, used only as the Case label for the replace path.
        Dim m_Flag As Boolean = True
        ' Records whether the topic XML already has an ap:ConditionalRules child, which decides
        ' between insert and replace.
        Dim m_flag0 As Boolean
        ' Stays Nothing when the topic has no ap:BusinessDataGroup child, which decides where
        ' copied rules are inserted.
        Dim busDataGroupNode As XmlNode
        Dim condNode As XmlNode
        'Check if the selected topic has a Data Container:
        If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            ' The topic is edited as an XML copy and written back whole through oTopic.Xml,
            ' because the rules are set on the topic's XML here.
            Dim m_ap As New XmlDocument
            ' The topic's current XML is loaded as a string, so every edit below works on a copy
            ' until it is assigned back to oTopic.Xml.
            m_ap.LoadXml(oTopic.Xml)
            ' The node comes from another XmlDocument, so it must be imported into this one before
            ' it can be inserted.
            Dim m_copyApTopicString As XmlNode = m_ap.ImportNode(conditionlNode, True)

            ' Cleared before the scan, so only an ap:ConditionalRules node found in this topic
            ' selects the replace path.
            m_flag0 = False

            ' The document's children are scanned for the element named ap:Topic. The comparison
            ' uses the qualified name, prefix included.
            For Each nd As XmlNode In m_ap.ChildNodes
                If nd.Name = "ap:Topic" Then
                    ' The topic's direct children are scanned in document order, so the relative
                    ' position of the two node types matters.
                    For Each n As XmlNode In nd.ChildNodes
                        ' If several business data groups come before the rules, the last one seen
                        ' is kept as the insert position.
                        If n.Name = "ap:BusinessDataGroup" Then
                            busDataGroupNode = n
                        End If
                        ' The scan stops at the first ap:ConditionalRules node. A
                        ' BusinessDataGroup that appears after it is not recorded.
                        If n.Name = "ap:ConditionalRules" Then
                            ' The existing rules node is kept so that ReplaceChild can swap it for
                            ' the imported copy.
                            condNode = n
                            m_flag0 = True
                            Exit For
                        End If
                    Next

                    ' False inserts the rules as a new node; the m_Flag case matches True and
                    ' replaces the existing rules.
                    Select Case m_flag0
                        Case False
                            ' With no rules present, the new node goes right after the business
                            ' data group. If there is no business data group, InsertAfter gets
                            ' Nothing as its reference node and places the rules first among the
                            ' topic's children.
                            nd.InsertAfter(m_copyApTopicString, busDataGroupNode)
                            ' The whole edited document is written back through oTopic.Xml, then
                            ' the scan ends.
                            oTopic.Xml = m_ap.OuterXml
                            Exit For
                        Case m_Flag
                            ' Existing rules are replaced whole, not merged with the copied ones.
                            nd.ReplaceChild(m_copyApTopicString, condNode)
                            ' The replaced rules are written back in the same way as an insert.
                            oTopic.Xml = m_ap.OuterXml
                            Exit For
                    End Select
                    ' Only the first ap:Topic element is handled.
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recalculates every tagged custom property on every topic of the active document. The tag
    ''' inside the property name picks the value to compute. When a value cannot be computed,
    ''' SettAutoRemoveExtendedProperties decides between removing the property and blanking it.
    ''' SettExtendedPropertiesReadOnly sets the read-only flag on every property this method writes.
    ''' </summary>
    Public Sub UpdateExtendedProperties()
        ' Removes the document-modified handler while this method writes property values, so its
        ' own writes do not fire the handler and cause a new update. The handler is attached again
        ' at the end of the method.
        Events.MEventDocumentModifiedAfter.EventDeInit()
        ' The Try covers every topic. The Catch below attaches the handler again and ends the
        ' method, so a failure on one topic stops the whole pass.
        Try
            ' With no open documents nothing is processed, but the handler is still attached again
            ' at the end.
            If OMapMm.AllDocuments.Count > 0 Then
                ' Only the active document is updated, even when several maps are open.
                Dim m_doc As Document = OMapMm.ActiveDocument
                ' Every topic in the active document is visited, not just the selected ones, so
                ' one call refreshes the whole map.
                For Each m_Topic As Topic In m_doc.Range(MmRange.mmRangeAllTopics)
                    ' Topics without a custom-property container cannot hold tagged properties and
                    ' are skipped.
                    If m_Topic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        ' Each property on the topic is tested against the tag chain below; a
                        ' property whose name has no known tag is left untouched.
                        For Each p As CustomProperty In m_Topic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' Tags are matched with Contains and tested in the order of this
                            ' ElseIf chain, so a property name that holds two tags is handled only
                            ' by the first one listed here. For example, "Dates #TDD #TSD" is
                            ' filled as a start date, because the #TSD branch comes before #TDD. A
                            ' new tag must not be a substring of an existing tag, or the earlier
                            ' branch will take it.
                            If p.CustomPropertyName.Contains("#DTS") Then
                                ' Days-to-start applies only while the start date is today or
                                ' later. A start date in the past goes to the remove-or-blank
                                ' branch below.
                                If m_Topic.Task.HasStartDate And m_Topic.Task.StartDate >= Today.Date Then
                                    Dim m_ary As List(Of Date) = New List(Of Date)
                                    ' The count starts at 0 and only grows in the loop below.
                                    Dim m_calc As Integer = 0
                                    ' GetDateRange returns Nothing when today is later than the
                                    ' start date. In that case the count stays 0.
                                    If GetDateRange(Date.Today, m_Topic.Task.StartDate) IsNot Nothing Then
                                        ' Both ends are counted, so a start date of today gives 1
                                        ' when today is a working day in the document calendar.
                                        m_ary = GetDateRange(Date.Today, m_Topic.Task.StartDate)
                                        ' For example, on a Wednesday with the start date on
                                        ' Friday and a Monday-to-Friday calendar, the dates are
                                        ' Wednesday, Thursday and Friday, which gives 3.
                                        For Each day In m_ary
                                            ' Working days come from the active document's
                                            ' calendar, not from a fixed weekend rule. Compare
                                            ' GetBusinessDays, which skips only Saturday and
                                            ' Sunday.
                                            If OMapMm.ActiveDocument.Calendar.IsWorkingDate(day) = True Then
                                                ' Only dates the document calendar reports as
                                                ' working dates add to the count.
                                                m_calc = m_calc + 1
                                            End If
                                        Next
                                    Else
                                        m_calc = 0
                                    End If
                                    If m_calc >= 0 Then
                                        ' The working-day count is written as the property value,
                                        ' and the read-only setting is applied after it.
                                        p.Value = m_calc
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    Else
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                Else
                                    ' A start date in the past, or no start date at all, ends
                                    ' here, and SettAutoRemoveExtendedProperties chooses between
                                    ' removing the property and clearing it.
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        ' When the removed property was the last one, the
                                        ' container itself is removed as well.
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        ' The blank path keeps the property and applies the
                                        ' read-only setting in the same way as a computed value.
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#DTD") Then
                                ' Days-to-due needs both a start date and a due date. Without
                                ' either one, the property is removed or blanked.
                                If m_Topic.Task.HasDueDate And m_Topic.Task.HasStartDate Then
                                    ' The count starts at 0 for each #DTD property.
                                    Dim m_calc As Integer = 0
                                    ' While the task is running, counts the working days from
                                    ' today to the due date, both ends included. For example, on a
                                    ' Tuesday with a Friday due date and a Monday-to-Friday
                                    ' calendar, the value is 4.
                                    If Date.Now >= m_Topic.Task.StartDate And Date.Now <= m_Topic.Task.DueDate Then
                                        ' The range starts at Date.Today and ends at the due date,
                                        ' so today is counted when it is a working day.
                                        Dim m_olyDateRange As List(Of Date) = New List(Of Date)
                                        m_olyDateRange = GetDateRange(Date.Today, m_Topic.Task.DueDate)
                                        ' Only calendar working days from the range are counted.
                                        For Each m_day In m_olyDateRange
                                            If OMapMm.ActiveDocument.Calendar.IsWorkingDate(m_day) = True Then
                                                m_calc = m_calc + 1
                                            End If
                                        Next

                                        ' The count of remaining working days is written as the
                                        ' value.
                                        p.Value = m_calc
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now <= m_Topic.Task.StartDate Then
                                        Dim m_olyDateRange As List(Of Date) = New List(Of Date)
                                        ' The range runs from the start date to the due date, both
                                        ' included, whatever today is.
                                        m_olyDateRange = GetDateRange(m_Topic.Task.StartDate, m_Topic.Task.DueDate)
                                        For Each m_day In m_olyDateRange
                                            If OMapMm.ActiveDocument.Calendar.IsWorkingDate(m_day) = True Then
                                                m_calc = m_calc + 1
                                            End If
                                        Next
                                        p.Value = m_calc
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now > m_Topic.Task.DueDate.AddDays(1) Then
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Without a due date or without a start date the property is
                                    ' removed or blanked at once.
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDTD") Then
                                ' Same counting as #DTD, but this branch checks only HasDueDate
                                ' before using StartDate as well.
                                If m_Topic.Task.HasDueDate Then
                                    Dim m_calc As Integer = 0
                                    ' The running-task window uses Date.Now, time included, while
                                    ' the counted range starts at Date.Today.
                                    If Date.Now >= m_Topic.Task.StartDate And Date.Now <= m_Topic.Task.DueDate Then
                                        Dim m_olyDateRange As List(Of Date) = New List(Of Date)
                                        m_olyDateRange = GetDateRange(Date.Today, m_Topic.Task.DueDate)
                                        For Each m_day In m_olyDateRange
                                            If OMapMm.ActiveDocument.Calendar.IsWorkingDate(m_day) = True Then
                                                m_calc = m_calc + 1
                                            End If
                                        Next
                                        p.Value = m_calc
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now <= m_Topic.Task.StartDate Then
                                        Dim m_olyDateRange As List(Of Date) = New List(Of Date)
                                        m_olyDateRange = GetDateRange(m_Topic.Task.StartDate, m_Topic.Task.DueDate)
                                        For Each m_day In m_olyDateRange
                                            If OMapMm.ActiveDocument.Calendar.IsWorkingDate(m_day) = True Then
                                                m_calc = m_calc + 1
                                            End If
                                        Next
                                        p.Value = m_calc
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now > m_Topic.Task.DueDate.AddDays(1) Then
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Without a due date the property is removed or blanked.
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDE") Then
                                ' Elapsed working days: counts from the start date to now while
                                ' the task is running, is blank before the start, and is removed
                                ' or blanked once the task is past its due date.
                                If m_Topic.Task.HasDueDate And m_Topic.Task.HasStartDate Then
                                    ' The count starts at 0 for each #TDE property.
                                    Dim m_calc As Integer = 0
                                    ' Elapsed days are counted only while the current time lies
                                    ' between the start and the due date.
                                    If Date.Now >= m_Topic.Task.StartDate And Date.Now <= m_Topic.Task.DueDate Then
                                        Dim m_olyDateRange As List(Of Date) = New List(Of Date)
                                        ' The end of the range is Date.Now, including its time.
                                        ' Today is counted only if the current time is not earlier
                                        ' than the time of day stored on the start date.
                                        m_olyDateRange = GetDateRange(m_Topic.Task.StartDate, Date.Now)
                                        For Each m_day In m_olyDateRange
                                            If OMapMm.ActiveDocument.Calendar.IsWorkingDate(m_day) = True Then
                                                m_calc = m_calc + 1
                                            End If
                                        Next

                                        ' For example, a task that started on Monday and is
                                        ' checked on Wednesday after the start's time of day, with
                                        ' a Monday-to-Friday calendar, counts Monday, Tuesday and
                                        ' Wednesday, giving 3.
                                        p.Value = m_calc
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now <= m_Topic.Task.StartDate Then
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now > m_Topic.Task.DueDate Then
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Missing either date removes or blanks the property.
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#OTS") Then
                                ' This branch applies only to tasks that have both dates, a
                                ' completion value, a duration above zero and a start date that is
                                ' today or earlier.
                                If m_Topic.Task.HasDueDate And
                             m_Topic.Task.HasStartDate And
                             m_Topic.Task.Complete > -1 And
                             m_Topic.Task.DurationInHours > 0 _
                             And m_Topic.Task.StartDate <= Date.Today Then
                                    ' The count of elapsed working days starts at 0.
                                    Dim m_calc As Integer = 0
                                    Dim m_olyDateRange As List(Of Date) = New List(Of Date)
                                    ' Working days from the start date to now are counted the same
                                    ' way as for #TDE; this is the elapsed part of the task.
                                    m_olyDateRange = GetDateRange(m_Topic.Task.StartDate, Date.Now)
                                    For Each m_day In m_olyDateRange
                                        If OMapMm.ActiveDocument.Calendar.IsWorkingDate(m_day) = True Then
                                            m_calc = m_calc + 1
                                        End If
                                    Next

                                    ' Despite its name, this variable holds the percent complete,
                                    ' not a duration.
                                    Dim m_duration As Double = m_Topic.Task.Complete
                                    Dim m_mpduration As Integer = 0
                                    ' The task duration is taken in whole days, as an Integer.
                                    m_mpduration = m_Topic.Task.GetDuration(MmDurationUnit.mmDurationUnitDay)
                                    ' The ratio is computed only while today lies in the
                                    ' start-to-due window; the outer test has already required the
                                    ' start to be today or earlier.
                                    If Date.Today >= m_Topic.Task.StartDate And Date.Today <= m_Topic.Task.DueDate Then
                                        Dim m_calctional As Double
                                        If m_duration > 1 Then
                                            ' Progress is compared with the share of working days
                                            ' used so far. For example, a task that is 50 percent
                                            ' complete, 5 working days in, with a 10-day duration,
                                            ' gives 50 / (5 / 10) = 100, which is stored as 1.0
                                            ' after the division by 100. Values above 1.0 mean the
                                            ' task is ahead of the elapsed time.
                                            m_calctional = (m_duration / (m_calc / m_mpduration))
                                            m_calctional = m_calctional / 100
                                        Else
                                            ' Tasks at 0 or 1 percent complete are given 0, so no
                                            ' ratio is computed for them.
                                            m_calctional = 0
                                        End If
                                        ' For example, 30 percent complete after 6 of 10 working
                                        ' days gives 30 / 0.6 = 50, stored as 0.5 and shown as 50,
                                        ' which is below 100 and so behind the elapsed time.
                                        p.Value = m_calctional
                                        ' The format is switched to percentage after the value is
                                        ' set, so the fraction computed above displays as a
                                        ' percentage, for example 1.0 as 100.
                                        p.CustomPropertyFormat.FormatType = MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now <= m_Topic.Task.StartDate Then
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    ElseIf Date.Now > m_Topic.Task.DueDate And m_Topic.Task.Complete = 100 Then
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                Else
                                    ' A task that fails any part of the entry test, such as a
                                    ' start date later than today, has the property removed or
                                    ' blanked.
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TPy") Then
                                ' A priority of 0 is treated as no priority set.
                                If m_Topic.Task.Priority <> 0 Then
                                    ' The MmTaskPriority value is written directly as the property
                                    ' value.
                                    p.Value = m_Topic.Task.Priority
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TPs") Then
                                ' A value of -1 is treated as no completion set. The -1 check in
                                ' the #OTS condition above uses the same convention.
                                If m_Topic.Task.Complete <> -1 Then
                                    ' Stored as a fraction of the completion value, so 75 percent
                                    ' becomes 0.75.
                                    p.Value = m_Topic.Task.Complete / 100
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TSD") Then
                                ' The start date is written as it is, including any time of day it
                                ' carries.
                                If m_Topic.Task.HasStartDate Then
                                    p.Value = m_Topic.Task.StartDate
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDD") Then
                                ' The due date is written as it is, in the same way as #TSD writes
                                ' the start date.
                                If m_Topic.Task.HasDueDate Then
                                    p.Value = m_Topic.Task.DueDate
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If

                            ElseIf p.CustomPropertyName.Contains("#TDmin") Then
                                ' Duration in minutes, truncated to an Integer. A duration of zero
                                ' counts as absent.
                                Dim m_durationMinutes As Integer = m_Topic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute)
                                ' Zero or negative minutes count as no duration, and the property
                                ' is removed or blanked.
                                If m_durationMinutes > 0 Then
                                    p.Value = m_durationMinutes
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDhrs") Then
                                ' Converts minutes to hours with two decimals. For example, 150
                                ' minutes gives 2.5.
                                Dim m_durationHours As Double = m_Topic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) / 60
                                ' Rounded to two places, so 100 minutes gives 1.67.
                                m_durationHours = Math.Round(m_durationHours, 2)
                                If m_durationHours > 0 Then
                                    p.Value = m_durationHours
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDdays") Then
                                ' Converts minutes to working days using the calendar's WorkHours.
                                ' For example, 960 minutes with an 8-hour day gives 16 / 8 = 2.
                                Dim m_durationdays As Double = (m_Topic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) / 60) / OMapMm.ActiveDocument.Calendar.WorkHours
                                ' Rounded to two places; for example, 600 minutes on an 8-hour day
                                ' gives 10 / 8 = 1.25.
                                m_durationdays = Math.Round(m_durationdays, 2)
                                If m_durationdays > 0 Then
                                    p.Value = m_durationdays
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDwks") Then
                                ' A working week is taken as five working days of WorkHours each.
                                ' For example, 2400 minutes with an 8-hour day gives 2400 / (8 *
                                ' 60 * 5) = 1.
                                Dim m_durationwks As Double = (m_Topic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) / (OMapMm.ActiveDocument.Calendar.WorkHours * 60 * 5))
                                ' For example, 1200 minutes on an 8-hour day gives 1200 / 2400 =
                                ' 0.5.
                                m_durationwks = Math.Round(m_durationwks, 2)
                                If m_durationwks > 0 Then
                                    p.Value = m_durationwks
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TDmths") Then
                                ' Months come straight from the task's own month conversion, not
                                ' from the working calendar.
                                Dim m_durationmths As Double = (m_Topic.Task.GetDuration(MmDurationUnit.mmDurationUnitMonth))
                                ' A value that rounds to 0 is treated as no duration.
                                m_durationmths = Math.Round(m_durationmths, 2)
                                If m_durationmths > 0 Then
                                    p.Value = m_durationmths
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If

                            ElseIf p.CustomPropertyName.Contains("#TEmins") Then
                                ' Each effort tag requires HasEffort. Without an effort, none of
                                ' the branches run and the property keeps its current value; it is
                                ' not removed or blanked.
                                If m_Topic.Task.HasEffort Then
                                    ' Effort in minutes is converted to Integer before the
                                    ' positive test.
                                    Dim m_EffortMinutes As Integer = m_Topic.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute)
                                    ' An effort of zero minutes is treated as absent and the
                                    ' property is removed or blanked.
                                    If m_EffortMinutes > 0 Then
                                        p.Value = m_EffortMinutes
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    Else
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TEhrs") Then
                                If m_Topic.Task.HasEffort Then
                                    ' Same conversion as #TDhrs, applied to effort instead of
                                    ' duration. For example, 90 minutes gives 1.5.
                                    Dim m_EffortHours As Double = m_Topic.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute) / 60
                                    ' Rounded to two places, so 100 minutes gives 1.67.
                                    m_EffortHours = Math.Round(m_EffortHours, 2)
                                    If m_EffortHours > 0 Then
                                        p.Value = m_EffortHours
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    Else
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TEdays") Then
                                If m_Topic.Task.HasEffort Then
                                    ' Effort in working days: minutes / 60 / WorkHours. For
                                    ' example, 1200 minutes with an 8-hour day gives 2.5.
                                    Dim m_Effortdays As Double = (m_Topic.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute) / 60) / OMapMm.ActiveDocument.Calendar.WorkHours
                                    ' Rounded to two places; a value that rounds to 0 is treated
                                    ' as absent.
                                    m_Effortdays = Math.Round(m_Effortdays, 2)
                                    If m_Effortdays > 0 Then
                                        p.Value = m_Effortdays
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    Else
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TEwks") Then
                                If m_Topic.Task.HasEffort Then
                                    ' Effort in five-day working weeks. For example, 4800 minutes
                                    ' with an 8-hour day gives 2.
                                    Dim m_EffortWks As Double = (m_Topic.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute) / (OMapMm.ActiveDocument.Calendar.WorkHours * 60 * 5))
                                    ' Rounded to two places; for example, 1200 minutes on an
                                    ' 8-hour day gives 0.5.
                                    m_EffortWks = Math.Round(m_EffortWks, 2)
                                    If m_EffortWks > 0 Then
                                        p.Value = m_EffortWks
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    Else
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TEmths") Then
                                If m_Topic.Task.HasEffort Then
                                    ' Effort in months comes from the task's own month conversion,
                                    ' as #TDmths does for duration.
                                    Dim m_Effortmths As Double = m_Topic.Task.GetEffort(MmDurationUnit.mmDurationUnitMonth)
                                    m_Effortmths = Math.Round(m_Effortmths, 2)
                                    If m_Effortmths > 0 Then
                                        p.Value = m_Effortmths
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    Else
                                        If My.Settings.SettAutoRemoveExtendedProperties Then
                                            m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                            If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                        Else
                                            p.Value = Nothing
                                            If My.Settings.SettExtendedPropertiesReadOnly Then
                                                p.ReadOnly = True
                                            Else
                                                p.ReadOnly = False
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#STc") Then
                                ' Child counts are written only when the topic has subtopics. A
                                ' leaf topic has its property removed or blanked, so it does not
                                ' show a 0.
                                If m_Topic.SubTopics.Count > 0 Then
                                    ' #STc is tested before #STd in this chain, so a name holding
                                    ' both tags is filled only by F_CountTopicImmediateChildren.
                                    p.Value = M_Functions.F_CountTopicImmediateChildren(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If

                            ElseIf p.CustomPropertyName.Contains("#STd") Then
                                If m_Topic.SubTopics.Count > 0 Then
                                    ' M_Functions.F_CountTopicDescendants supplies the value for
                                    ' #STd, and a leaf topic never reaches this call because of
                                    ' the SubTopics test above.
                                    p.Value = M_Functions.F_CountTopicDescendants(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TL") Then
                                ' The central topic has no level value. Its property is removed or
                                ' blanked instead.
                                If Not m_Topic.IsCentralTopic Then
                                    ' The topic's Level is written as an Integer value.
                                    Dim m_Level As Integer = m_Topic.Level
                                    p.Value = m_Level
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MRN") Then
                                ' The map revision comes from the document version, so every topic
                                ' in the map gets the same number.
                                If m_doc.Properties.Version.ToString.Length > 0 Then
                                    ' The version is converted to an Integer before it is written.
                                    Dim m_Rev As Integer = m_doc.Properties.Version
                                    p.Value = m_Rev
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#TCD") Then
                                If p.CustomPropertyName.Contains("#TCD") Then
                                    Dim m_topicChangeDateTime As Date = Now()
                                    ' Shows the change time stored in the topic's attributes by
                                    ' AddOrUpdateNorritroTopicChangedDateAndTime. If nothing is
                                    ' stored, the Date default is written.
                                    p.Value = GetNorritroTopicChangeDateAndTime(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MUN") Then
                                If p.CustomPropertyName.Contains("#MUN") Then
                                    ' The value shown is "N/A" or the user name stored on the
                                    ' topic, as read by GetMindManagerUsername.
                                    p.Value = GetMindManagerUsername(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MUE") Then
                                If p.CustomPropertyName.Contains("#MUE") Then
                                    ' The stored user email, or N/A, is written as read by
                                    ' GetMindManagerUserEmail.
                                    p.Value = GetMindManagerUserEmail(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MCN") Then
                                If p.CustomPropertyName.Contains("#MCN") Then
                                    ' GetCreatedBy returns the document's CreatedBy value only
                                    ' when the topic holds a stored CreatedBy attribute, otherwise
                                    ' N/A.
                                    p.Value = GetCreatedBy(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MCE") Then
                                If p.CustomPropertyName.Contains("#MCE") Then
                                    ' The creator email follows the same rule through
                                    ' GetCreatedByEmail.
                                    p.Value = GetCreatedByEmail(m_Topic)
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MCT") Then
                                If p.CustomPropertyName.Contains("#MCT") Then
                                    ' Document-level values such as created time, modified time,
                                    ' size, author and company are the same on every topic that
                                    ' has the matching tag.
                                    p.Value = OMapMm.ActiveDocument.Properties.CreatedTime
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MMT") Then
                                If p.CustomPropertyName.Contains("#MMT") Then
                                    ' The document's modified time is written on every #MMT
                                    ' property in the map.
                                    p.Value = OMapMm.ActiveDocument.Properties.ModifiedTime
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MFS") Then
                                If p.CustomPropertyName.Contains("#MFS") Then
                                    ' The document size is converted to an Integer before it is
                                    ' written.
                                    Dim m_FileSize As Integer = OMapMm.ActiveDocument.Properties.Size
                                    p.Value = m_FileSize
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MAN") Then
                                If p.CustomPropertyName.Contains("#MAN") Then
                                    ' The author name comes from the document properties, so it is
                                    ' the same on every topic.
                                    p.Value = OMapMm.ActiveDocument.Properties.AuthorName
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            ElseIf p.CustomPropertyName.Contains("#MCo") Then
                                If p.CustomPropertyName.Contains("#MCo") Then
                                    ' The company name comes from the document properties, so it
                                    ' is the same on every topic.
                                    p.Value = OMapMm.ActiveDocument.Properties.CompanyName
                                    If My.Settings.SettExtendedPropertiesReadOnly Then
                                        p.ReadOnly = True
                                    Else
                                        p.ReadOnly = False
                                    End If
                                Else
                                    If My.Settings.SettAutoRemoveExtendedProperties Then
                                        m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(p.Uri)
                                        If m_Topic.DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then m_Topic.DataContainer.RemoveDataContainer()
                                    Else
                                        p.Value = Nothing
                                        If My.Settings.SettExtendedPropertiesReadOnly Then
                                            p.ReadOnly = True
                                        Else
                                            p.ReadOnly = False
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Catch ex As Exception
            ' Leaves the method straight away, after attaching the document-modified handler
            ' again as the end of the method does.
            Events.MEventDocumentModifiedAfter.EventInit()
            ' Any exception, from any topic, ends the pass without a message; topics after the
            ' failing one keep their old values.
            Exit Sub
        End Try
        ' Attaches the document-modified handler again after all topics have been processed.
        Events.MEventDocumentModifiedAfter.EventInit()
    End Sub


    ''' <summary>
    ''' Returns every calendar date from startingDate to endingDate, counting both ends, so Monday
    ''' to Wednesday gives three dates. When the start is later than the end it returns Nothing, not
    ''' an empty list, and callers must check for that before they loop.
    ''' </summary>
    Private Function GetDateRange(ByVal startingDate As Date, ByVal endingDate As Date) As List(Of Date)
        ' A start later than the end gives Nothing; equal values give a one-item list, because the
        ' loop below runs once before its test.
        If startingDate > endingDate Then
            Return Nothing
        Else
            ' A new list is built on each call, so callers can keep or change it freely.
            Dim allDates As New List(Of Date)

            ' The time of day on startingDate is kept on every date in the list, and each date is
            ' compared against endingDate including its time. For example, a start of Monday 09:00
            ' and an end of Wednesday 08:00 gives only Monday and Tuesday, because Wednesday 09:00
            ' is later than the end.
            Dim indexDate As Date = startingDate

            ' Do ... Loop While runs the body before the test, so the start date is always the
            ' first item.
            Do
                allDates.Add(indexDate)

                ' Each step adds one whole day, keeping the start's time of day.
                indexDate = indexDate.AddDays(1)
            Loop While indexDate <= endingDate


            ' The dates come back in ascending order.
            Return allDates
        End If
    End Function

    ''' <summary>
    ''' Counts the dates from startDay to endDay, both included, that are not Saturday or Sunday.
    ''' Times of day are ignored. For example, Friday to Monday gives 4 dates, of which 2 are
    ''' counted. This method uses a fixed weekend rule, not the document calendar.
    ''' </summary>
    Public Function GetBusinessDays(startDay As DateTime, endDay As DateTime) As Integer
        ' Only the date part of startDay is kept as the first day to test.
        Dim startDate As New Date
        startDate = startDay.Date
        ' Saturday and Sunday are the only days excluded.
        Dim nonBusinessDays = {DayOfWeek.Saturday, DayOfWeek.Sunday}

        ' If endDay is the day before startDay, the range has zero length and 0 is returned. An
        ' earlier endDay gives Enumerable.Range a negative count, and Enumerable.Range throws in
        ' that case.
        Dim totalDays = (endDay.Date - startDay.Date).Days

        ' Enumerable.Range(0, totalDays + 1) gives one offset per day from the start to the end.
        ' For example, Monday to the following Monday gives totalDays 7, eight dates, and a count
        ' of 6 once Saturday and Sunday are removed.
        Return Enumerable.Range(0, totalDays + 1).
        Select(Function(d) startDate.AddDays(d)).
        Where(Function(day) Not nonBusinessDays.Contains(day.DayOfWeek)).
        Count()
    End Function

    ''' <summary>
    ''' Removes the Excel control strip from a topic that no longer holds any "(xls)" property. It
    ''' also deletes stored Excel attribute namespaces whose Guid matches no remaining custom
    ''' property.
    ''' </summary>
    Public Sub CleanExcelTopics(ByRef oTopic As Topic)
        ' Constant True, used only as a Case label.
        Dim m_flag0 As Boolean = True
        ' Topics without the Excel strip are left alone, including any stored Excel attributes.
        If oTopic.ContainsControlStripType("cs_ExcelTopic") = True Then
            If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                ' Set when any property name contains (xls).
                Dim m_flag As Boolean = False
                For Each p As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                    ' Only the "(xls)" marker keeps the control strip here. PasteTopicDefault adds
                    ' the strip when a name contains "xls" anywhere.
                    If p.CustomPropertyName.Contains("(xls)") Then
                        m_flag = True
                        Exit For
                    End If
                Next
                ' False removes the strip; the m_flag0 case does nothing.
                Select Case m_flag
                    Case False
                        ' The strip is removed, but the stored attributes are still checked below.
                        oTopic.RemoveControlStripType("cs_ExcelTopic")
                    Case m_flag0

                End Select
                ' Attribute nodes are read from a parsed copy of the topic XML, so deleting
                ' attributes on the live topic below does not change the nodes being looped over.
                Dim m_exTopic As New XmlDocument
                m_exTopic.LoadXml(oTopic.Xml)
                Dim m_exXmlNode As XmlNode
                ' When more than one child matches, the last one is kept; Contains also matches
                ' any name that only includes ap:Topic.
                For Each n As XmlNode In m_exTopic.ChildNodes
                    If n.Name.Contains("ap:Topic") Then
                        m_exXmlNode = n
                    End If
                Next
                For Each n As XmlNode In m_exXmlNode.ChildNodes
                    ' Custom attribute nodes are found by names containing cor:Custom.
                    If n.Name.Contains("cor:Custom") Then

                        Dim attrName As XmlNode = n
                        ' Every attribute on the node is tested, and only ones whose name contains
                        ' ExcelPropertyGuid are used.
                        For Each att As XmlAttribute In attrName.Attributes
                            ' Each custom attribute node that holds an ExcelPropertyGuid belongs
                            ' to one Excel-linked property. The Guid is matched against the Uri
                            ' values of the topic's properties.
                            If att.Name.Contains("ExcelPropertyGuid") Then
                                ' The Guid text is taken as it is and compared with each
                                ' property's Uri.
                                Dim attrValues = att.Value
                                Dim m_Flag1 As Boolean = False
                                For Each prop As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                                    ' A single match keeps the attributes, and the scan stops
                                    ' there.
                                    If prop.Uri = attrValues Then
                                        m_Flag1 = True
                                        Exit For
                                    End If
                                Next
                                Select Case m_Flag1
                                    Case False
                                        'delete the excel property attributes
                                        oTopic(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", attrValues)).DeleteAll()
                                    Case True
                                End Select
                            End If
                        Next
                    End If
                Next
            Else
                ' A topic with the strip but no custom-property container loses the strip straight
                ' away.
                oTopic.RemoveControlStripType("cs_ExcelTopic")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a numeric value from Excel for each custom property that has an Excel attribute
    ''' namespace, using the file, sheet and range stored by the paste methods. Properties without
    ''' that namespace are left unchanged.
    ''' </summary>
    Public Sub SyncExcelTopic(ByRef oTopic As Topic)
        ' Every custom property on the topic is checked for its own link namespace.
        For Each p As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
            ' The namespace is the fixed Excel prefix followed by the property's Uri, the form
            ' written for each linked property.
            If oTopic.ContainsAttributesNamespace(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", p.Uri)) Then
                ' All link details are read back as attribute text.
                Dim m_file = oTopic(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", p.Uri)).GetAttributeValue("ExcelPropertyFile")
                Dim m_sheet = oTopic(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", p.Uri)).GetAttributeValue("ExcelPropertySheet")
                Dim m_range = oTopic(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", p.Uri)).GetAttributeValue("ExcelPropertyRange")
                Dim m_type = oTopic(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", p.Uri)).GetAttributeValue("ExcelPropertyType")
                Dim m_currency = oTopic(String.Concat("http://www.brimevia.co.uk/MAP/ExcelProperty/", p.Uri)).GetAttributeValue("ExcelCurrencyType")

                ' The format type is set before any value is read, so a property changes format
                ' even when its file is missing. Types other than Number, Currency and Percentage
                ' keep their current format.
                Select Case m_type
                    ' Number maps to the real format type.
                    Case "Number"
                        p.CustomPropertyFormat.FormatType = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    Case "Currency"
                        p.CustomPropertyFormat.FormatType = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                        ' The stored currency text becomes the currency symbol.
                        p.CustomPropertyFormat.CurrencySymbol = m_currency
                    Case "Percentage"
                        p.CustomPropertyFormat.FormatType = MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                    Case Else

                End Select

                ' The file path stored at paste time must still exist; a file that has been moved
                ' goes to the error-suffix path below.
                If IO.File.Exists(m_file) = True Then
                    ' A separate hidden Excel instance is started for each linked property and
                    ' closed with Quit below. A topic with three linked properties starts Excel
                    ' three times.
                    Dim m_excelAppObj As New Excel.Application
                    ' Workbooks.Open is given the stored path as it is.
                    Dim m_excelWorkbookObj = m_excelAppObj.Workbooks.Open(m_file)
                    ' The stored sheet text is passed straight to Worksheets, which accepts either
                    ' a sheet name or a numeric index.
                    Dim m_excelWorksheet As Excel.Worksheet = m_excelWorkbookObj.Worksheets(m_sheet)
                    ' Visible is set to False after the workbook has been opened.
                    m_excelAppObj.Visible = False
                    Dim m_range1 As Excel.Range = m_excelWorksheet.Range(m_range)
                    ' Only numeric cells are copied. For any other cell a message box is shown and
                    ' the property keeps its old value.
                    If IsNumeric(m_range1.Value) = True Then
                        ' CDbl turns the cell value into a Double before it becomes the property
                        ' value.
                        p.Value = CDbl(m_range1.Value)
                    Else
                        MsgBox("The cell entered does not contain a numerical value.", MsgBoxStyle.Critical, "MAP Excel Property Error")
                    End If
                    ' The range reference is dropped before Excel is told to quit.
                    m_range1 = Nothing
                    ' Quit ends the instance started for this property before the next linked
                    ' property is handled.
                    m_excelAppObj.Quit()
                Else
                    ' A missing file is marked by appending " - Err." to the property name. The
                    ' Contains check stops the suffix from being added again on later syncs.
                    If p.CustomPropertyName.Contains("- Err.") = False Then p.CustomPropertyName = String.Concat(p.CustomPropertyName, " - Err.")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the highest topic level in the active document, or 0 when there are no topics.
    ''' </summary>
    Function GetDeepestTopicLevel() As Integer
        ' Starts at 0, so a document without topics returns 0.
        Dim m_Level As Integer = 0


        With OMapMm.ActiveDocument
            ' Every topic in the active document is visited and the largest Level is kept.
            For Each t As Topic In .Range(MmRange.mmRangeAllTopics, True)
                If t.Level > m_Level Then
                    m_Level = t.Level
                End If
            Next
        End With

        Return m_Level

    End Function

    ''' <summary>
    ''' Stamps a topic with the change time and the current user's name and email. The
    ''' document-modified handler is removed around the writes so that stamping the topic is not
    ''' itself treated as a change.
    ''' </summary>
    Public Sub AddOrUpdateNorritroTopicChangedDateAndTime(ByRef t_Topic As Topic, ByVal str_DateTime As Date)
        Events.MEventDocumentModifiedAfter.EventDeInit()
        ' The time is stored as text in the current culture's date format.
        ' GetNorritroTopicChangeDateAndTime parses it back with Convert.ToDateTime under the
        ' current culture, so a map stamped under one date format may not parse under another.
        t_Topic("Norritro.Topic.Properties").SetAttributeValue("TopicChangeDateTime", str_DateTime.ToLocalTime.ToString)
        ' The user name and email come from the host options at the time of the call, not from the
        ' document.
        t_Topic("Norritro.Topic.Properties").SetAttributeValue("MindManagerUserName", OMapMm.Options.UserName)
        t_Topic("Norritro.Topic.Properties").SetAttributeValue("MindManagerUserEmail", OMapMm.Options.UserEmail)
        ' The handler is attached again after the writes; there is no Try, so if a write throws,
        ' the handler is not attached again by this method.
        Events.MEventDocumentModifiedAfter.EventInit()
    End Sub

    ''' <summary>
    ''' Returns the Date default value, Nothing, when the namespace is missing. The same default is
    ''' returned when the namespace exists but the attribute is empty, because the function result
    ''' is then never assigned.
    ''' </summary>
    Public Function GetNorritroTopicChangeDateAndTime(ByRef t_Topic As Topic) As Date
        If t_Topic.HasAttributesNamespace("Norritro.Topic.Properties") Then
            If t_Topic("Norritro.Topic.Properties").GetAttributeValue("TopicChangeDateTime").Length > 0 Then
                ' Convert.ToDateTime parses under the current culture and throws FormatException
                ' when the text is not a valid date.
                GetNorritroTopicChangeDateAndTime = Convert.ToDateTime(t_Topic("Norritro.Topic.Properties").GetAttributeValue("TopicChangeDateTime"))
            End If
        Else
            GetNorritroTopicChangeDateAndTime = Nothing
        End If
    End Function

    ''' <summary>
    ''' Overwrites any stored user name with the current options user name.
    ''' </summary>
    Public Sub AddMindManagerUserName(ByRef t_topic As Topic)
        ' This updates only the name; the stored change time and email stay as they are.
        t_topic("Norritro.Topic.Properties").SetAttributeValue("MindManagerUserName", OMapMm.Options.UserName)
    End Sub

    ''' <summary>
    ''' Returns the user name saved on the topic with its change time, or "N/A" when none is
    ''' stored.
    ''' </summary>
    Public Function GetMindManagerUsername(ByRef t_Topic As Topic) As String
        ' Starts empty, but every path below assigns either the stored name or N/A.
        Dim m_username As String = String.Empty
        If t_Topic.HasAttributesNamespace("Norritro.Topic.Properties") Then
            ' An empty stored name is treated in the same way as a missing one.
            If t_Topic("Norritro.Topic.Properties").GetAttributeValue("MindManagerUserName").Length > 0 Then
                m_username = t_Topic("Norritro.Topic.Properties").GetAttributeValue("MindManagerUserName")
            Else
                m_username = "N/A"
            End If
        Else
            m_username = "N/A"
        End If
        Return m_username
    End Function

    ''' <summary>
    ''' Overwrites the stored email with the current options email; GetMindManagerUserEmail returns
    ''' it until it is overwritten again.
    ''' </summary>
    Public Sub AddMindManagerUserEmail(ByRef t_topic As Topic)
        t_topic("Norritro.Topic.Properties").SetAttributeValue("MindManagerUserEmail", OMapMm.Options.UserEmail)
    End Sub

    ''' <summary>
    ''' Works like GetMindManagerUsername: returns the email saved on the topic, or "N/A".
    ''' </summary>
    Public Function GetMindManagerUserEmail(ByRef t_Topic As Topic) As String
        ' Starts empty, but every path below assigns the stored email or N/A.
        Dim m_email As String = String.Empty
        If t_Topic.HasAttributesNamespace("Norritro.Topic.Properties") Then
            ' An empty stored email is treated in the same way as a missing namespace.
            If t_Topic("Norritro.Topic.Properties").GetAttributeValue("MindManagerUserEmail").Length > 0 Then
                m_email = t_Topic("Norritro.Topic.Properties").GetAttributeValue("MindManagerUserEmail")
            Else
                m_email = "N/A"
            End If
        Else
            m_email = "N/A"
        End If
        Return m_email
    End Function

    ''' <summary>
    ''' Stores the document's CreatedBy value on the topic. GetCreatedBy checks only that the stored
    ''' value is not empty.
    ''' </summary>
    Public Sub AddMindManagerCreatedBy(ByRef t_topic As Topic)
        t_topic("Norritro.Topic.Properties").SetAttributeValue("CreatedBy", OMapMm.ActiveDocument.Properties.CreatedBy)
    End Sub

    ''' <summary>
    ''' A stored CreatedBy attribute only switches the result from "N/A" to the document's current
    ''' CreatedBy property.
    ''' </summary>
    Public Function GetCreatedBy(ByRef t_Topic As Topic) As String
        ' Despite its name, this variable holds the creator name.
        Dim m_Createdemail As String = String.Empty
        If t_Topic.HasAttributesNamespace("Norritro.Topic.Properties") Then
            ' Only a non-empty stored CreatedBy switches the result away from N/A.
            If t_Topic("Norritro.Topic.Properties").GetAttributeValue("CreatedBy").Length > 0 Then
                m_Createdemail = OMapMm.ActiveDocument.Properties.CreatedBy
            Else
                m_Createdemail = "N/A"
            End If
        Else
            m_Createdemail = "N/A"
        End If
        Return m_Createdemail
    End Function

    ''' <summary>
    ''' Stores the active document's EmailAddress under CreatedByEmail; GetCreatedByEmail only
    ''' checks that the stored value is not empty.
    ''' </summary>
    Public Sub AddMindManagerCreatedByEmail(ByRef t_topic As Topic)
        t_topic("Norritro.Topic.Properties").SetAttributeValue("CreatedByEmail", OMapMm.ActiveDocument.Properties.EmailAddress)
    End Sub

    ''' <summary>
    ''' A stored CreatedByEmail attribute only switches the result from "N/A" to the document's
    ''' current email address property.
    ''' </summary>
    Public Function GetCreatedByEmail(ByRef t_Topic As Topic) As String
        ' Starts empty, but every path below assigns a value.
        Dim m_Createdemail As String = String.Empty
        If t_Topic.HasAttributesNamespace("Norritro.Topic.Properties") Then
            ' A non-empty stored value switches the result to the document's EmailAddress
            ' property.
            If t_Topic("Norritro.Topic.Properties").GetAttributeValue("CreatedByEmail").Length > 0 Then
                m_Createdemail = OMapMm.ActiveDocument.Properties.EmailAddress

            Else
                m_Createdemail = "N/A"
            End If
        Else
            m_Createdemail = "N/A"
        End If

        Return m_Createdemail
    End Function

End Module
