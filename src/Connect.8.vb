' Lets the user attach tagged custom properties to the selected topics of the active MindManager
' map, with one command for each task measure: days to start, days to due, total days to due, days
' elapsed, on-track status, priority, progress and start date. Each Click handler walks the active
' document's selection and keeps only topics whose task carries the data that measure needs. For
' each of those it adds a custom property whose label ends in a hash tag such as (#DTS), creating
' the topic's custom property container first when the topic has none. Each UpdateState handler
' runs the same task test over the selection and enables its command when at least one selected
' topic passes. All handlers are Shared and reach the host only through the shared OMapMm object,
' so that object must be set before any command fires; no property values are written here.
Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Imports Microsoft.Office.Core
Imports System.Security.AccessControl
Imports System.ComponentModel
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid
Imports System.Drawing

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2



#Region "Extended Fields"
    ''' <summary>
    ''' Adds a real-valued "Days to Task Start (#DTS)" property to each selected topic that has a
    ''' task start date. A topic is skipped when any existing property name already contains "#DTS",
    ''' so repeated clicks do not duplicate it. Topics holding any other kind of data container are
    ''' left unchanged, and each one raises its own message box.
    ''' </summary>
    Public Shared Sub cMapDaysToTaskStart_Click() Handles cmd_MapDaysToTaskStart.Click

        ' OfType(Of Topic) drops selected objects that are not Topic objects; the Type test on the
        ' next line then keeps only those that report the plain topic type.
        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                ' Topics without a start date are passed over silently, with no message.
                If oTopic.Task.HasStartDate Then

                    ' Three container states are handled: custom properties already present
                    ' (append after a duplicate check), no container (create one, then append),
                    ' and any other type (refuse and warn).
                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' The scan reads every property with no early exit. Contains is an
                            ' ordinal, case-sensitive substring test, so any property whose name
                            ' merely contains "#DTS", including one the user typed, counts as
                            ' already present.
                            If Property_loopVariable.CustomPropertyName.Contains("#DTS") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        ' The inner property loop has ended by now, so Continue For moves the
                        ' outer selection loop on to the next topic.
                        If pExsit = True Then Continue For 'prop already exsits
                        ' A fresh GUID string is passed as the property's identifier on every
                        ' call, so two added properties never share an identifier.
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Days to Task Start (#DTS)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        ' The container must be turned into a custom properties container before
                        ' CustomProperties is read; the next line relies on that change of type.
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Days to Task Start (#DTS)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        ' Style 16 shows the critical icon with an OK button. Processing then
                        ' continues with the rest of the selection, so a selection with three
                        ' table topics raises three boxes.
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Days To Task Start Add Custom Property
    ''' <summary>
    ''' Enables the Days to Task Due command when at least one selected topic has a task due date;
    ''' pChecked is never assigned. With no open document or an empty selection neither ByRef
    ''' argument is assigned, so the command keeps the state the caller passed in.
    ''' </summary>
    Public Shared Sub cMapDaysToTaskDue_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapDaysToTaskDue.UpdateState
        ' Starts as disabled; only a qualifying topic found by the query below clears it.
        Dim pDisableState As Boolean = True

        ' AndAlso matters here: ActiveDocument and its selection are read only after confirming
        ' that at least one document is open.
        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            ' Any stops at the first matching topic. Inside the Where clause the tests are joined
            ' with And rather than AndAlso, so Task.HasDueDate is read for every Topic, even one
            ' whose Type fails the first test.
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasDueDate).Any Then pDisableState = False

            ' The two branches cover both boolean values, so exactly one assigns pEnabled; for
            ' example, two selected topics where only one has a due date give pEnabled = True.
            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a real-valued "Days to Task Due (#DTD)" property to selected topics that have a due
    ''' date. For example, take topic A that has a due date and a #DTD property, topic B that has a
    ''' due date and no container, and topic C with no due date: A is skipped, B gets a new
    ''' container plus the property, and C is ignored.
    ''' </summary>
    Public Shared Sub cMapDaysToTaskDue_Click() Handles cmd_MapDaysToTaskDue.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                If oTopic.Task.HasDueDate Then

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' "#DTD" is not a substring of "#TDTD" because the character after the
                            ' hash differs, so a topic already carrying the total-days property
                            ' still receives this one, and the reverse also holds.
                            If Property_loopVariable.CustomPropertyName.Contains("#DTD") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Days to Task Due (#DTD)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Days to Task Due (#DTD)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Days To Task Due - Add Data Container
    ''' <summary>
    ''' Uses the same test as the Days to Task Due command: enabled when any selected topic has a
    ''' due date, and left as passed in when nothing is open or selected.
    ''' </summary>
    Public Shared Sub cmd_MapDaysToTaskDueInclusive_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapDaysToTaskDueInclusive.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasDueDate).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a real-valued "Total Days to Task Due (#TDTD)" property to selected topics that have a
    ''' due date, following the same container and duplicate rules as the other Click handlers.
    ''' </summary>
    Public Shared Sub cmd_MapDaysToTaskDueInclusive_Click() Handles cmd_MapDaysToTaskDueInclusive.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                If oTopic.Task.HasDueDate Then

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            If Property_loopVariable.CustomPropertyName.Contains("#TDTD") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Total Days to Task Due (#TDTD)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Total Days to Task Due (#TDTD)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Total Days To Task Due - Add Data Container
    ''' <summary>
    ''' Enables the Task Days Elapsed command only when some selected topic has both a start date
    ''' and a due date; a topic with just one of the two does not count.
    ''' </summary>
    Public Shared Sub cMapTaskDaysElapsed_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDaysElapsed.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasStartDate And oItem.Task.HasDueDate).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a real-valued "Task Days Elapsed (#TDE)" property to selected topics whose task has
    ''' both a start and a due date.
    ''' </summary>
    Public Shared Sub cMapTaskDaysElapsed_Click() Handles cmd_MapTaskDaysElapsed.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                ' Both dates must be present; And evaluates both properties before the test is
                ' decided.
                If oTopic.Task.HasStartDate And oTopic.Task.HasDueDate Then

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            If Property_loopVariable.CustomPropertyName.Contains("#TDE") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Task Days Elapsed (#TDE)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Task Days Elapsed (#TDE)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Difference between start and end date
    ''' <summary>
    ''' Enables the on-track command when some selected topic has a start date, a due date and a
    ''' Complete value above -1.
    ''' </summary>
    Public Shared Sub cTaskOnTrack_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TaskOnTrack.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            ' A Complete value of 0 passes the > -1 test, so a task marked as zero percent done
            ' still qualifies; only -1 excludes it.
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasStartDate And oItem.Task.HasDueDate And oItem.Task.Complete > -1).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a "Task On Track Status (#OTS)" property in percentage format, shown to two decimal
    ''' places, to topics that have both dates and a Complete value above -1.
    ''' </summary>
    Public Shared Sub cTaskOnTrack_Click() Handles cmd_TaskOnTrack.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                If oTopic.Task.HasStartDate And oTopic.Task.HasDueDate And oTopic.Task.Complete > -1 Then

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' The duplicate test looks for "#OT", which is shorter than the "#OTS"
                            ' tag in the label. Any existing property name containing "#OT",
                            ' "#OTS" included, therefore stops a second one from being added.
                            If Property_loopVariable.CustomPropertyName.Contains("#OT") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        ' With binds to the property object returned by AddCustomProperty, so its
                        ' format can be adjusted without a local variable.
                        With oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Task On Track Status (#OTS)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage)

                            ' The two-decimal format is set only on a property created here; a
                            ' topic that already has a matching property was skipped above, so its
                            ' format stays as it is.
                            .CustomPropertyFormat.DecimalPlaces = 2

                        End With
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()

                        ' Same creation and formatting as the branch above, applied after the
                        ' empty container has been converted to custom properties.
                        With oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Task On Track Status (#OTS)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage)

                            .CustomPropertyFormat.DecimalPlaces = 2

                        End With

                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' On track status
    ''' <summary>
    ''' Enables the priority command when some selected topic's priority compares greater than
    ''' mmTaskPriorityNone.
    ''' </summary>
    Public Shared Sub cMapTaskPriority_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskPriority.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            ' The result depends on the numeric order of the priority enumeration: a priority
            ' counts only if its value is greater than mmTaskPriorityNone.
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.Priority > Interop.MmTaskPriority.mmTaskPriorityNone).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a real-valued "Priority (#TPy)" property to each selected topic whose priority is
    ''' anything other than mmTaskPriorityNone.
    ''' </summary>
    Public Shared Sub cMapTaskPriority_Click() Handles cmd_MapTaskPriority.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                If oTopic.Task.Priority <> Interop.MmTaskPriority.mmTaskPriorityNone Then

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            ' Contains is case-sensitive, so "#TPy" never matches the progress tag
                            ' "#TPs", and a topic can hold both properties.
                            If Property_loopVariable.CustomPropertyName.Contains("#TPy") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Priority (#TPy)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Priority (#TPy)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "MAP Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Priority
    ''' <summary>
    ''' Enables the progress command when some selected topic has a Complete value above -1, with
    ''' zero included.
    ''' </summary>
    Public Shared Sub cMapTaskProgress_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskProgress.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.Complete > -1).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a "Progress (#TPs)" property in percentage format to topics whose Complete value is not
    ''' -1. Unlike the on-track property, no decimal places are set, so the format keeps its
    ''' default.
    ''' </summary>
    Public Shared Sub cMapTaskProgress_Click() Handles cmd_MapTaskProgress.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                If oTopic.Task.Complete <> -1 Then ' <= Found a topic that has progress value

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            If Property_loopVariable.CustomPropertyName.Contains("#TPs") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Progress (#TPs)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Progress (#TPs)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage)
                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Progress
    ''' <summary>
    ''' Enables the start date command when any selected topic has a task start date.
    ''' </summary>
    Public Shared Sub cMapTaskStaretDate_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskStartDate.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasStartDate).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a "Start Date (#TSD)" property in date format to each selected topic that has a task
    ''' start date. Topics that already have a "#TSD" property, or that hold another container type,
    ''' are skipped as in the other handlers.
    ''' </summary>
    Public Shared Sub cMapTaskStaretDate_Click() Handles cmd_MapTaskStartDate.Click

        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopic.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                If oTopic.Task.HasStartDate Then ' <= Found a topic that with a start date

                    If oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim pExsit = False
                        For Each Property_loopVariable As CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
                            If Property_loopVariable.CustomPropertyName.Contains("#TSD") Then pExsit = True
                        Next Property_loopVariable 'loop through data container
                        If pExsit = True Then Continue For 'prop already exsits
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Start Date (#TSD)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate)
                    ElseIf oTopic.DataContainer.DataContainerType = Interop.MmDataContainerType.mmDataContainerTypeNone Then
                        oTopic.DataContainer.InsertCustomProperties()
                        oTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Start Date (#TSD)", Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate)
                    Else
                        MsgBox(String.Concat("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table."), 16, "Extended Properties - Data Table Detected")
                    End If

                End If
            End If
        Next
    End Sub ' Add start task 
    ''' <summary>
    ''' Enables the due date command when any selected topic has a task due date. This is the same
    ''' test the days-to-due commands use, and pEnabled is again left unassigned when nothing is
    ''' open or selected.
    ''' </summary>
    Public Shared Sub cMapTaskDueDate_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskDueDate.UpdateState
        Dim pDisableState As Boolean = True

        If OMapMm.Documents.Count > 0 AndAlso OMapMm.ActiveDocument.Selection.Count > 0 Then
            If (From oItem As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)() Where oItem.Type = Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.HasDueDate).Any Then pDisableState = False

            If pDisableState = True Then
                pEnabled = False
                Exit Sub
            ElseIf pDisableState = False Then
                pEnabled = True
                Exit Sub
            End If

        End If

    End Sub

#End Region

End Class
