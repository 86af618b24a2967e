' Adds tagged custom properties to selected MindManager topics so that a task's due date, duration
' or effort can be held in the topic's property table, and decides when each of those ribbon
' commands is enabled. Each Click handler walks the topics in OMapMm's active selection and skips
' those whose task lacks the relevant value. For the rest it either appends a property to an
' existing custom-properties table, creates the table first and then appends, or warns when the
' topic holds another kind of data table. A property counts as already present when its name
' contains a marker such as #TDhrs, so running a command twice on the same topic adds nothing new.
' Each UpdateState handler enables its command only when a document is active, something is
' selected, and at least one selected topic has a positive duration or effort in minutes. The
' handlers keep no state of their own between calls and read everything fresh from the host
' document.
Imports Extensibility
Imports System.Runtime.InteropServices
Imports Mindjet.MindManager.Interop
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms
Partial Public Class Connect
    Implements IDTExtensibility2



    ' TASK DUE DATE
    Public Shared Sub cMapTaskDueDate_Click() Handles cmd_MapTaskDueDate.Click
        ' Runs once per click over the whole current selection; each qualifying topic ends up with
        ' a property whose name carries #TDD, unless it holds another table type, in which case it
        ' is left untouched and a warning is shown.
        Dim oTopic As Topic
        ' Declared outside the loop, so it has to be reset for every topic; the reset happens only
        ' in the custom-properties branch, the one branch that reads it.
        Dim oTopicTaskDueDate As Boolean
        ' OfType drops any selected object that cannot be cast to Topic, so a mixed selection is
        ' walked without cast errors.
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            ' A second filter on the host's own object-type value; objects that do not report the
            ' topic type are skipped silently.
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' Topics whose task has no due date are skipped with no message, so in a selection
                ' of ten topics where three have due dates, only those three change.
                If (oTopic.Task.HasDueDate) Then
                    ' Three outcomes by container type: an existing custom-properties table is
                    ' extended, an empty container gets a new table, and any other type triggers
                    ' the warning.
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        ' Reset before the scan; without it, a match found on an earlier topic
                        ' would stop the property from being added to this one.
                        oTopicTaskDueDate = False
                        ' Scans every property without exiting early; the result is the same as
                        ' stopping at the first match.
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' String.Contains is ordinal and case-sensitive, so a name like
                            ' Duration Days (#TDdays) does not match #TDD, while any name with
                            ' #TDD anywhere in it, including one typed by the user, counts as
                            ' present.
                            If oContents.CustomPropertyName.Contains("#TDD") Then
                                oTopicTaskDueDate = True
                            End If
                        Next
                        If (oTopicTaskDueDate = False) Then
                            ' The identifier is a new GUID string on every call, so duplicates are
                            ' prevented only by the name scan above; the Date format lets the
                            ' column hold the due date.
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Due Date (#TDD)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        ' The container has no table yet, so one is inserted before
                        ' CustomProperties is used; no name scan runs in this branch, and the
                        ' property is added straight after the insert.
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Due Date (#TDD)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate)
                    Else
                        ' Shown once per offending topic, and the loop then continues, so a
                        ' selection with two spreadsheet topics raises two dialogs while the other
                        ' topics are still processed.
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub


    ' TASK DURATION MINUTES
    Public Shared Sub cMapTaskDuration_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDuration.UpdateState
        ' Starts True, meaning no qualifying topic has been found yet; pEnabled is later set to
        ' the opposite of this flag.
        Dim cEnabledState As Boolean = True
        ' With no active document, pEnabled is never assigned and keeps whatever value the caller
        ' passed in; pChecked is not assigned in any branch.
        If OMapMm.IsDocumentActive() Then
            ' An empty selection also leaves pEnabled unassigned and skips building the query.
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                ' OfType is lazy and Any stops at the first topic that passes the test, so topics
                ' after the first match are not read.
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' VB's And does not short-circuit, so GetDuration runs even for an item that fails
                ' the type test. Example: three topics where only the second has a 90-minute
                ' duration; Any returns True at the second, the flag becomes False and the command
                ' is enabled.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                ' Maps the inverted flag onto pEnabled: no qualifying topic disables the command,
                ' and at least one enables it.
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the due-date click, but gated on a positive duration in minutes and tagged
    ''' #TDmins with the Real format, so the value can be fractional.
    ''' </summary>
    Public Shared Sub cMapTaskDuration_Click() Handles cmd_MapTaskDuration.Click
        Dim oTopic As Topic
        Dim oTopicTaskDuration As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' Measuring in minutes lets any positive duration pass; a half-hour duration reads
                ' as 30 and qualifies.
                If (oTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        ' Reset for each topic, for the same reason as in the due-date handler.
                        oTopicTaskDuration = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' A name holding #TDmins counts as present; #TDmths does not match
                            ' because the letters after #TD differ.
                            If (oContents.CustomPropertyName.Contains("#TDmins")) Then
                                oTopicTaskDuration = True
                            End If
                        Next
                        If (oTopicTaskDuration = False) Then
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Minutes (#TDmins)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        ' The table is created first so the collection exists before the add.
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Minutes (#TDmins)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        ' Same per-topic warning as the due-date handler; processing continues
                        ' with the next selected topic.
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub

    ' TASK DURATION HOURS
    Public Shared Sub cMapTaskDurationHours_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDurationHours.UpdateState
        ' Same enable test as the minutes command; the hours, days, weeks and months commands all
        ' test duration in minutes, so they become enabled for exactly the same selections.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' Because the test is in minutes rather than hours, a 20-minute duration, which is
                ' under one hour, still enables this command.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the minutes handler; only the marker #TDhrs and the property label differ.
    ''' </summary>
    Public Shared Sub cMapTaskDurationHours_Click() Handles cmd_MapTaskDurationHours.Click
        Dim oTopic As Topic
        Dim oTopicTaskDuration As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' The gate is in minutes and matches the enable test, so any topic that made the
                ' command enabled is processed here.
                If (oTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        oTopicTaskDuration = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' #TDhrs is checked on its own, so a topic that already has the
                            ' #TDmins property still gains an hours property.
                            If (oContents.CustomPropertyName.Contains("#TDhrs")) Then
                                oTopicTaskDuration = True
                            End If
                        Next
                        If (oTopicTaskDuration = False) Then
                            ' Real format, so values such as 1.5 hours can be stored.
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Hours (#TDhrs)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Hours (#TDhrs)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub


    ' TASK DURATION DAYS
    Public Shared Sub cMapMapTaskDurationDays_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDurationDays.UpdateState
        ' Days variant of the shared enable test; the threshold is still a positive duration in
        ' minutes.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' A duration of a few minutes is enough to enable the days command, since nothing
                ' here converts to days.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a #TDdays property to each selected topic with a positive duration, following the same
    ''' three-way container handling.
    ''' </summary>
    Public Shared Sub cMapTaskDurationDays_Click() Handles cmd_MapTaskDurationDays.Click
        Dim oTopic As Topic
        Dim oTopicTaskDuration As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If (oTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        oTopicTaskDuration = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' Case-sensitive match: a property named with #TDD does not satisfy
                            ' this check, because #TDdays uses lowercase letters after #TD.
                            If (oContents.CustomPropertyName.Contains("#TDdays")) Then
                                oTopicTaskDuration = True
                            End If
                        Next
                        If (oTopicTaskDuration = False) Then
                            ' Added only when no existing name contains #TDdays; the GUID
                            ' identifier keeps repeated additions on other topics distinct.
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Days (#TDdays)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Days (#TDdays)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub

    ' TASK DURATION WEEKS
    Public Shared Sub cMapTaskDurationWeeks_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDurationWeeks.UpdateState
        ' Weeks variant of the enable test; it is the same minutes-based check as the other
        ' duration commands.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' Any stops at the first topic with a positive duration, so its result does not
                ' depend on how many topics qualify.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a #TDwks property to each selected topic with a positive duration, in the same way as
    ''' the other duration handlers.
    ''' </summary>
    Public Shared Sub cMapTaskDurationWeeks_Click() Handles cmd_MapTaskDurationWeeks.Click
        Dim oTopic As Topic
        Dim oTopicTaskDuration As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If (oTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        oTopicTaskDuration = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' #TDwks does not overlap the other duration markers, so each unit
                            ' gets its own property on the same topic.
                            If (oContents.CustomPropertyName.Contains("#TDwks")) Then
                                oTopicTaskDuration = True
                            End If
                        Next
                        If (oTopicTaskDuration = False) Then
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Weeks (#TDwks)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Weeks (#TDwks)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub

    ' TASK DURATION MONTHS
    Public Shared Sub cMapTaskDurationMonths_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDurationMonths.UpdateState
        ' Months variant of the enable test, again based on a positive duration in minutes.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' The type test and the duration test are both evaluated for each item until one
                ' passes.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a #TDmths property to each selected topic with a positive duration, using the same
    ''' container handling.
    ''' </summary>
    Public Shared Sub cMapTaskDurationMonths_Click() Handles cmd_MapTaskDurationMonths.Click
        Dim oTopic As Topic
        Dim oTopicTaskDuration As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If (oTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        oTopicTaskDuration = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' #TDmths is distinct from #TDmins after the #TD prefix, so the
                            ' minutes and months properties do not mask each other.
                            If (oContents.CustomPropertyName.Contains("#TDmths")) Then
                                oTopicTaskDuration = True
                            End If
                        Next
                        If (oTopicTaskDuration = False) Then
                            ' Real format, like the other duration units.
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Months (#TDmths)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Duration Months (#TDmths)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub

    ' TASK EFFORT MINUTES
    Public Shared Sub cMapTaskEffort_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskEffort.UpdateState
        ' Effort variant of the enable test: GetEffort in minutes replaces GetDuration, so a topic
        ' with a duration but no effort does not enable this command.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' The command is enabled as soon as one selected topic reports more than zero
                ' effort minutes.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gated on HasEffort rather than on an effort amount, so this loop and the enable test read
    ''' different task members.
    ''' </summary>
    Public Shared Sub cMapTaskEffort_Click() Handles cmd_MapTaskEffort.Click
        Dim oTopic As Topic
        Dim oTopicTaskEffort As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' Topics whose task reports no effort are skipped without any message.
                If (oTopic.Task.HasEffort) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        oTopicTaskEffort = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' Effort markers start with #TE and duration markers with #TD, so a
                            ' topic can carry both kinds without either scan matching the other.
                            If (oContents.CustomPropertyName.Contains("#TEmins")) Then
                                oTopicTaskEffort = True
                            End If
                        Next
                        If (oTopicTaskEffort = False) Then
                            ' Real format, so a fractional number of effort minutes can be stored.
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Effort in Minutes (#TEmins)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Effort in Minutes (#TEmins)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties -Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub

    ' TASK EFFORT HOURS
    Public Shared Sub cMapTaskEffortHours_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskEffortHours.UpdateState
        ' Hours variant of the effort enable test; it still measures effort in minutes.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a #TEhrs property to each selected topic that has effort, following the same three-way
    ''' container handling.
    ''' </summary>
    Public Shared Sub cMapTaskEffortHours_Click() Handles cmd_MapTaskEffortHours.Click
        Dim oTopic As Topic
        Dim oTopicTaskEffort As Boolean
        For Each oTopic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If (oTopic.Task.HasEffort) Then
                    If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        oTopicTaskEffort = False
                        For Each oContents As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' A topic that already has the #TEmins property still gains the hours
                            ' property, because only #TEhrs is matched here.
                            If (oContents.CustomPropertyName.Contains("#TEhrs")) Then
                                oTopicTaskEffort = True
                            End If
                        Next
                        If (oTopicTaskEffort = False) Then
                            ' The new property gets a fresh GUID identifier; duplicates are
                            ' avoided only by the #TEhrs name scan.
                            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Effort in Hours (#TEhrs)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString(), "Effort in Hours (#TEhrs)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties -Data Table Detected")
                    End If
                End If
            End If
        Next
    End Sub
    ' TASK EFFORT DAYS
    Public Shared Sub cMapTaskEffortDays_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskEffortDays.UpdateState
        ' Days variant of the effort enable test, with the same minutes-based threshold as the
        ' other effort commands.
        Dim cEnabledState As Boolean = True
        If OMapMm.IsDocumentActive() Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                Dim bIsTopicisActiveCollection As IEnumerable(Of Topic)
                bIsTopicisActiveCollection = OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                ' An effort of even one minute enables the days command, since nothing here
                ' converts the value to days.
                If bIsTopicisActiveCollection.Any(Function(oItem) oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetEffort(MmDurationUnit.mmDurationUnitMinute) > 0) Then
                    cEnabledState = False
                End If
                ' The same inverted mapping as the other handlers: finding no qualifying topic
                ' disables the command.
                If cEnabledState = True Then
                    pEnabled = False
                ElseIf (cEnabledState = False) Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
End Class
