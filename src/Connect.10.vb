' Adds typed custom properties to the selected topics of the active MindManager map, and decides
' when each matching command is enabled. Each Click handler walks the current selection and keeps
' only topic objects. It gives each topic a property whose display name carries a marker tag such
' as #TEdays or #TL, first creating the topic's custom-property data container when the topic has
' none. The marker inside the name, not the key, stops a second click from adding a duplicate,
' because every key is a fresh GUID. The UpdateState handlers read the shared OMapMm object and
' enable their command either when a selected topic has task effort or when the selection holds
' only topics.
Imports Mindjet.MindManager.Interop
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

    ''' <summary>
    ''' Adds a real-valued "Effort in Days (#TEdays)" property to each selected topic that has task
    ''' effort. Topics without effort are passed over silently, so if three topics are selected and
    ''' only one has effort, only that one changes. The property is created empty, and nothing in
    ''' this handler fills in a value.
    ''' </summary>
    Public Shared Sub cMapTaskEffortDays_Click() Handles cmd_MapTaskEffortDays.Click
        ' OfType drops selected items that are not Topic objects before the loop sees them, so
        ' nothing of another type reaches the checks below.
        For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            ' Screens out Topic objects whose Type is not the plain topic kind.
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                ' A topic with no task effort is skipped, and no message is shown for it.
                If oItem.Task.HasEffort = True Then
                    ' Three container states are handled: an existing custom-property table is
                    ' extended, an empty container is first turned into one, and any other table
                    ' type is left untouched with an error.
                    If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim HasItem As Boolean = False
                        ' Every property name is scanned, and HasItem only ever flips to True, so
                        ' a single name containing #TEdays anywhere in it is enough to skip the
                        ' add.
                        For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                            If fItem.CustomPropertyName.Contains("#TEdays") = True Then
                                HasItem = True
                            End If
                        Next
                        If HasItem = False Then
                            ' The key is a new GUID string on every call, so keys never collide.
                            ' The duplicate guard therefore depends only on the "#TEdays" text
                            ' staying inside this display name; without it, each click would add
                            ' another copy.
                            oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Effort in Days (#TEdays)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        ' The container must be converted to custom properties before
                        ' CustomProperties can be used, and the add on the next line relies on
                        ' that order.
                        oItem.DataContainer.InsertCustomProperties()
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Effort in Days (#TEdays)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)

                    Else
                        ' The message box is shown inside the loop, so a selection with three such
                        ' topics produces three dialogs. The remaining topics are still processed
                        ' after each one.
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties -Data Table Detected")

                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Enables the weeks command when at least one selected topic has task effort. With no open
    ''' document or an empty selection, pEnabled keeps the value the caller passed in, and pChecked
    ''' is never set.
    ''' </summary>
    Public Shared Sub ccmd_MapTaskEffortWeeks_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskEffortWeeks.UpdateState
        ' Here True means no topic with effort has been found yet, which leads to disabling. The
        ' topic-only handlers further down use the same flag with the opposite meaning.
        Dim flgQuickCheck As Boolean = True
        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                ' Effort is read in minutes and only a positive value counts, so a topic whose
                ' effort is zero does not enable the command. For example, two selected topics,
                ' one with 90 minutes of effort and one with none, give Any = True and the command
                ' is enabled. Non-topic items are removed by OfType, so they cannot block the
                ' command.
                If (From oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)() _
             Where oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute) > 0).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = False
                ElseIf flgQuickCheck = False Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow as the days handler, with the marker #TEwks and a label in weeks.
    ''' Enabling requires a selected topic with positive effort, but this loop still tests HasEffort
    ''' on each topic separately.
    ''' </summary>
    Public Shared Sub cmd_MapTaskEffortWeeks_Click() Handles cmd_MapTaskEffortWeeks.Click
        For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                If oItem.Task.HasEffort = True Then
                    If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim HasItem As Boolean = False
                        For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                            ' A topic that already has the #TEdays property still gets this one,
                            ' because only #TEwks is matched.
                            If fItem.CustomPropertyName.Contains("#TEwks") = True Then
                                HasItem = True
                            End If
                        Next
                        If HasItem = False Then
                            oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Effort in Weeks (#TEwks)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oItem.DataContainer.InsertCustomProperties()
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Effort in Weeks (#TEwks)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)

                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties -Data Table Detected")

                    End If
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Uses the same rule as the weeks check: the command is enabled once any selected topic
    ''' reports more than zero minutes of effort.
    ''' </summary>
    Public Shared Sub cMapTaskEffortMonths_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskEffortMonths.UpdateState
        Dim flgQuickCheck As Boolean = True

        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If (From oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)() _
            Where oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic And oItem.Task.GetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute) > 0).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = False
                ElseIf flgQuickCheck = False Then
                    pEnabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The months counterpart of the effort handlers, tagging the property #TEmths.
    ''' </summary>
    Public Shared Sub cMapTaskEffortMonths_Click() Handles cmd_MapTaskEffortMonths.Click
        For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                If oItem.Task.HasEffort = True Then
                    If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        Dim HasItem As Boolean = False
                        For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                            ' The tag #TEmths contains neither #TEwks nor #TEdays, so a topic can
                            ' hold days, weeks and months properties side by side, one of each.
                            If fItem.CustomPropertyName.Contains("#TEmths") = True Then
                                HasItem = True
                            End If
                        Next
                        If HasItem = False Then
                            oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Effort in Months (#TEmths)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        End If
                    ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                        oItem.DataContainer.InsertCustomProperties()
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Effort in Months (#TEmths)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)

                    Else
                        MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties -Data Table Detected")

                    End If
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Enables the command only when every selected object is a topic. For example, selecting two
    ''' topics gives Any = False and the command is enabled; adding one non-topic object to that
    ''' selection makes Any True and disables it.
    ''' </summary>
    Public Shared Sub cMapNumberOfSubTopics_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapNumberOfSubTopics.UpdateState
        ' Here True means no non-topic item was found, which leads to enabling. This is the
        ' reverse of how the effort handlers use the flag.
        Dim flgQuickCheck As Boolean = True

        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                ' Iterates the whole selection as DocumentObject rather than through OfType(Of
                ' Topic), so non-topic items are seen here and can block the command.
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection _
             Where oItem.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic).Any = True Then
                    flgQuickCheck = False
                End If

                ' Both branches are written out, so pEnabled is always assigned once a document is
                ' open and something is selected.
                If flgQuickCheck = True Then
                    pEnabled = True
                ElseIf flgQuickCheck = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the effort handlers, this one has no HasEffort test, so every selected plain topic
    ''' receives the children property.
    ''' </summary>
    Public Shared Sub cMapNumberOfSubTopics_Click() Handles cmd_MapNumberOfSubTopics.Click
		For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    Dim HasItem As Boolean = False
                    For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                        ' Only a name containing "#STc" matches, so a topic that already holds the
                        ' descendants property ("#STd") still gets this one added.
                        If fItem.CustomPropertyName.Contains("#STc") = True Then
                            HasItem = True
                        End If
                    Next
                    If HasItem = False Then
                        ' Created as a real number, like the effort properties. Only the revision
                        ' number further down uses the integer format.
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Sub-Topics (Children) (#STc)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    End If
                ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    oItem.DataContainer.InsertCustomProperties()
                    oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Sub-Topics (Children) (#STc)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same all-topics rule as the children check. No open document or an empty selection
    ''' leaves pEnabled unchanged.
    ''' </summary>
    Public Shared Sub cMapNumberOfDescendants_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapNumberOfDescendants.UpdateState
        Dim flgQuickCheck As Boolean = True

        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection _
             Where oItem.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = True
                ElseIf flgQuickCheck = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the descendants property under the same container rules as the children handler.
    ''' </summary>
    Public Shared Sub cMapNumberOfDescendants_Click() Handles cmd_MapNumberOfDescendants.Click
		For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    Dim HasItem As Boolean = False
                    For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                        ' "#STd" does not match a "#STc" property. If the children command ran
                        ' first, this one still adds its property, so the topic holds both counts.
                        ' The reverse order also leaves the topic holding both counts.
                        If fItem.CustomPropertyName.Contains("#STd") = True Then
                            HasItem = True
                        End If
                    Next
                    If HasItem = False Then
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Sub-Topics (Descendants) (#STd)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    End If
                ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    oItem.DataContainer.InsertCustomProperties()
                    oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Sub-Topics (Descendants) (#STd)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Repeats the all-topics rule for the topic level command.
    ''' </summary>
    Public Shared Sub cMapTopiclevel_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopiclevel.UpdateState
        Dim flgQuickCheck As Boolean = True
        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then


                ' A single non-topic item anywhere in the selection is enough to disable the
                ' command.
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection _
             Where oItem.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = True
                ElseIf flgQuickCheck = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tags each selected plain topic with a real-valued "Topic Level (#TL)" property.
    ''' </summary>
    Public Shared Sub cMapTopicLevel_Click() Handles cmd_MapTopiclevel.Click
		For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    Dim HasItem As Boolean = False
                    For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                        ' Any name containing the short tag #TL counts as a match, including a
                        ' property the user named with that text, so such a topic is skipped. None
                        ' of the other tags in this class part contain #TL.
                        If fItem.CustomPropertyName.Contains("#TL") = True Then
                            HasItem = True
                        End If
                    Next
                    If HasItem = False Then
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Topic Level (#TL)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    End If
                ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    oItem.DataContainer.InsertCustomProperties()
                    oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Topic Level (#TL)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Enables the revision number command under the same all-topics rule.
    ''' </summary>
    Public Shared Sub cmd_MapRevisionNumber_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapRevisionNumber.UpdateState
        Dim flgQuickCheck As Boolean = True

        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection _
             Where oItem.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = True
                ElseIf flgQuickCheck = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the revision number property to each selected plain topic, following the same container
    ''' rules as the handlers above.
    ''' </summary>
    Public Shared Sub cmd_MapRevisionNumber_Click() Handles cmd_MapRevisionNumber.Click
        For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
                If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    Dim HasItem As Boolean = False
                    For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

                        If fItem.CustomPropertyName.Contains("#MRN") = True Then
                            HasItem = True
                        End If
                    Next
                    If HasItem = False Then
                        ' Uses the integer format, unlike the real-valued effort, sub-topic and
                        ' level properties.
                        oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Map Revision Number (#MRN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger)
                    End If
                ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    oItem.DataContainer.InsertCustomProperties()
                    oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Map Revision Number (#MRN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger)

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies the all-topics rule to the change date command.
    ''' </summary>
    Public Shared Sub cmd_TopicChangeDateAndTime_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TopicChangeDateAndTime.UpdateState
        Dim flgQuickCheck As Boolean = True

        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection _
             Where oItem.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = True
                ElseIf flgQuickCheck = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
	''' <summary>
	''' Adds a date-and-time property tagged #TCD to each selected plain topic.
	''' </summary>
	Public Shared Sub cmd_TopicChangeDateAndTime_Click() Handles cmd_TopicChangeDateAndTime.Click
		For Each oItem As Mindjet.MindManager.Interop.Topic In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
			If oItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic = True Then
				If oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
					Dim HasItem As Boolean = False
					For Each fItem As Mindjet.MindManager.Interop.CustomProperty In oItem.DataContainer.CustomProperties.CustomPropertyCollection

						If fItem.CustomPropertyName.Contains("#TCD") = True Then
							HasItem = True
						End If
					Next
					If HasItem = False Then
						' The DateAndTime format makes this column hold a timestamp rather than a
						' number.
						oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Topic Change Date & Time (#TCD)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)
					End If
				ElseIf oItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
					oItem.DataContainer.InsertCustomProperties()
					oItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Topic Change Date & Time (#TCD)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)

				Else
					' As in the other handlers, a topic that already holds a spreadsheet or
					' database table is reported and left unchanged.
					MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")

				End If
			End If
		Next
	End Sub
	''' <summary>
	''' Enables the user name command only when the selection holds topics and nothing else.
	''' pChecked is never set.
	''' </summary>
	Public Shared Sub cmd_MindManagerUserName_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MindManagerUserName.UpdateState
        Dim flgQuickCheck As Boolean = True

        If OMapMm.Application.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                ' Goes through the full selection as DocumentObject, so any non-topic item turns
                ' Any True.
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection _
             Where oItem.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic).Any = True Then
                    flgQuickCheck = False
                End If

                If flgQuickCheck = True Then
                    pEnabled = True
                ElseIf flgQuickCheck = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub

End Class
