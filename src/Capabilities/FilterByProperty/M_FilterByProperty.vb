Imports Mindjet

Namespace Capabilities.FilterByProperty
''' <summary>
''' Filter criteria read by FilterByProperty; the dialog writes the ignore-case flag.
''' </summary>
Module M_FilterByProperty

    Public s_PropertyToFilter As String
    Public s_PropertyToFilterValue As String
    Public bool_FilterByPropertyIgnoreCase As Boolean = False

    ''' <summary>
    ''' Hides non-central topics lacking the chosen property value, then unhides each match's
    ''' ancestors and selects the matches.
    ''' </summary>
    Sub FilterByProperty()

        ' Custom Property
        Dim Custom_Prop As MindManager.Interop.CustomProperty

        ' Create an array and boolean variable
        Dim i_Counter As Integer
        Dim Array_Topics() As MindManager.Interop.Topic
        Dim Array_bool() As Boolean
        Dim i_Limit As Integer

        ' Create the topic
        Dim Topic_SelectedTopic As MindManager.Interop.Topic

        ' For each topic in the active document...
        For Each Topic_SelectedTopic In Connect.OMapMm.ActiveDocument. _
            Range(MindManager.Interop.MmRange.mmRangeAllTopics, True)

            ' If the topic is NOT a central topic, then add it to the array
            If Topic_SelectedTopic.IsCentralTopic = False Then
                ' Arrays are 1-based: i_Limit is raised before ReDim, so with three topics both
                ' arrays have length 4 and slot 0 stays empty.
                i_Limit = i_Limit + 1
                ReDim Preserve Array_Topics(i_Limit)
                Array_Topics(i_Limit) = Topic_SelectedTopic
                ReDim Preserve Array_bool(i_Limit)

                ' If this topic has a data container it will have custom properties...
                If Topic_SelectedTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType. _
                                        mmDataContainerTypeCustomProperties Then

                    Dim bool_PropertyFound As Boolean
                    bool_PropertyFound = False

                    'go through each custom property that is attached
                    For Each Custom_Prop In Topic_SelectedTopic.DataContainer.CustomProperties.CustomPropertyCollection
                        ' The ignore-case flag affects only the value test, never the name test.
                        If Custom_Prop.CustomPropertyName = s_PropertyToFilter Then
                            If bool_FilterByPropertyIgnoreCase = False Then
                                If Custom_Prop.DisplayValue = s_PropertyToFilterValue Then
                                    bool_PropertyFound = True
                                    Exit For
                                Else
                                    Continue For
                                End If
                            ElseIf bool_FilterByPropertyIgnoreCase = True Then

                                If Custom_Prop.DisplayValue.ToLower = s_PropertyToFilterValue.ToLower Then
                                    bool_PropertyFound = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If bool_PropertyFound = True Then
                        ' Array_bool stores the Filtered value itself, so True hides the topic.
                        Array_bool(i_Limit) = False
                    Else
                        Array_bool(i_Limit) = True
                    End If
                Else
                    ' Topics with no custom properties are always hidden.
                    Array_bool(i_Limit) = True
                End If
            End If
        Next


        ' Go through and set the "Filter" proprty accordingly
        For i_Counter = 1 To i_Limit
            ' This pass must come before the ancestor walk, or hiding here would undo the
            ' unfiltering of parents that did not match themselves.
            Array_Topics(i_Counter).Filtered = Array_bool(i_Counter)
        Next

        'clear out the selection in case it gets in the way of the next set of code
        Connect.OMapMm.ActiveDocument.Selection.RemoveAll()

        ' Setup collapsed topics so there are no levels hidden without the user knowing.
        ' Also add any non-filtered topics back into the selection set
        For i_Counter = 1 To i_Limit

            ' If this topic is not filtered...
            If Array_bool(i_Counter) = False Then

                ' bring the topic and any parents to this one in view.
                Topic_SelectedTopic = Array_Topics(i_Counter)

                'go through all the parents of this topic and ensure that we show all of these topics
                While (Topic_SelectedTopic.IsCentralTopic = False And Topic_SelectedTopic.IsMainTopic = _
                       False And Topic_SelectedTopic.IsFloatingTopic = False)


                    ' Stepping up before unfiltering leaves the match itself untouched and ends at
                    ' the first central, main or floating ancestor, which is also shown.
                    Topic_SelectedTopic = Topic_SelectedTopic.ParentTopic
                    ' Make sure that all custom levels are shown.
                    Topic_SelectedTopic.SetLevelOfDetail(-1)
                    Topic_SelectedTopic.Filtered = False

                End While

                ' Add the un-filtered topic back to the selection set
                Connect.OMapMm.ActiveDocument.Selection.Add(Array_Topics(i_Counter))
            End If
        Next

    End Sub

End Module
End Namespace
