' Counts how many topics sit under the primary selected topic of the active map and reports the
' counts as the user's settings direct: a message box, a callout (non-central topics only) and two
' integer custom properties. The recursive helper adds into the two module-level counters, which
' the entry routine resets and then reads, so the helper must run after the reset and before any
' output. The direct-child count is read straight from the selected topic; the descendant count
' covers grandchildren and deeper, and adds the children only when the include setting is True.
Imports Mindjet.MindManager.Interop

Namespace Capabilities.TopicCount
Module m_TopicCount
    ''' <summary>
    ''' Shared between both routines. VB names are case-insensitive, so the I_ spellings below refer
    ''' to these fields.
    ''' </summary>
    Private i_ChildTopicCount As Integer = 0
    Private i_DescendantTopicCount As Integer = 0
    Public Sub sub_CountTopics()
        Dim b_IncludeSubs As Boolean = True
     
        ' The fields outlive each call, so without this reset a second run would add onto the
        ' first run's totals.
        I_ChildTopicCount = 0
        I_DescendantTopicCount = 0
        Dim topic As Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

        I_ChildTopicCount = topic.SubTopics.Count
        S_CountSubTopics(topic)

        ' b_IncludeSubs is always True, so this acts as an If on the setting. Example: a topic
        ' with 2 children, each having 3 leaf children, gives 6 from the helper and 8 once the
        ' children are added. Case Else leaves it at 6.
        Select Case My.Settings.SettTopicCountDescIncChild
            Case b_IncludeSubs
                I_DescendantTopicCount = I_DescendantTopicCount + I_ChildTopicCount
            Case Else

        End Select

        ' The central topic branch offers no callout, and its property writes run outside a Try.
        If topic.IsCentralTopic = True Then
            If My.Settings.SettTopicCountDisplayMessage = True Then
                MsgBox(My.Settings.SettTopicCountSubTopicLabel & " (" & I_ChildTopicCount & ") | " & My.Settings.SettTopicCountDescendantTopicLabel & " (" & I_DescendantTopicCount & ")", MsgBoxStyle.Information, "Topic Count")
            End If

            If My.Settings.SettTopicCountDisplayProperties = True Then
                ' When custom properties already exist, any earlier properties with the current
                ' labels are removed first, so a rerun replaces the values instead of adding
                ' duplicates. Exit For stops enumerating as soon as the collection has changed.
                If topic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    For Each cprop As CustomProperty In topic.DataContainer.CustomProperties.CustomPropertyCollection
                        If cprop.CustomPropertyName = My.Settings.SettTopicCountSubTopicLabel Then
                            topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(My.Settings.SettTopicCountSubTopicLabel)
                            Exit For
                        End If
                    Next
                    For Each cprop As CustomProperty In topic.DataContainer.CustomProperties.CustomPropertyCollection
                        If cprop.CustomPropertyName = My.Settings.SettTopicCountDescendantTopicLabel Then
                            topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(My.Settings.SettTopicCountDescendantTopicLabel)
                            Exit For
                        End If
                    Next

                    ' The label is passed as both of the first two arguments, with integer format,
                    ' and the returned property gets the count as its value.
                    topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountSubTopicLabel, My.Settings.SettTopicCountSubTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_ChildTopicCount
                    topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountDescendantTopicLabel, My.Settings.SettTopicCountDescendantTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_DescendantTopicCount
                Else
                    topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountSubTopicLabel, My.Settings.SettTopicCountSubTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_ChildTopicCount
                    topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountDescendantTopicLabel, My.Settings.SettTopicCountDescendantTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_DescendantTopicCount
                End If
            End If
        Else
            If My.Settings.SettTopicCountDisplayMessage = True Then
                MsgBox(My.Settings.SettTopicCountSubTopicLabel & " (" & I_ChildTopicCount & ") | " & My.Settings.SettTopicCountDescendantTopicLabel & "(" & I_DescendantTopicCount & ")", MsgBoxStyle.Information, "Topic Count")
            End If

            If My.Settings.SettTopicCountDisplayCallOut = True Then
                ' Deletes only earlier count callouts, matched by the current label. Indexes are
                ' walked downward because the collection shrinks.
                If topic.CalloutTopics.Count > 0 Then
                    For i As Integer = topic.CalloutTopics.Count To 1 Step -1
                        If topic.CalloutTopics()(i).Text.StartsWith(My.Settings.SettTopicCountSubTopicLabel & " (") Then
                            topic.CalloutTopics()(i).Delete()
                        End If
                    Next
                End If
                ' The new callout's text begins with "label (", so the cleanup loop above will
                ' find and delete it on the next run, as long as the label setting is unchanged.
                topic.AllCalloutTopics.Add("").Text = My.Settings.SettTopicCountSubTopicLabel & " (" & I_ChildTopicCount & ") | " & My.Settings.SettTopicCountDescendantTopicLabel & "(" & I_DescendantTopicCount & ")"
            End If

            If My.Settings.SettTopicCountDisplayProperties = True Then
                ' By this point the message and callout are already done. A failure here only
                ' shows the full exception text, and the counts are kept.
                Try
                    If topic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then

                        For Each cprop As CustomProperty In topic.DataContainer.CustomProperties.CustomPropertyCollection
                            If cprop.CustomPropertyName = My.Settings.SettTopicCountSubTopicLabel Then
                                topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(My.Settings.SettTopicCountSubTopicLabel)
                                Exit For
                            End If
                        Next

                        For Each cprop As CustomProperty In topic.DataContainer.CustomProperties.CustomPropertyCollection
                            If cprop.CustomPropertyName = My.Settings.SettTopicCountDescendantTopicLabel Then
                                topic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(My.Settings.SettTopicCountDescendantTopicLabel)
                                Exit For
                            End If
                        Next

                        topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountSubTopicLabel, My.Settings.SettTopicCountSubTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_ChildTopicCount
                        topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountDescendantTopicLabel, My.Settings.SettTopicCountDescendantTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_DescendantTopicCount
                    Else
                        topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountSubTopicLabel, My.Settings.SettTopicCountSubTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_ChildTopicCount
                        topic.DataContainer.InsertCustomProperties.CustomPropertyCollection.AddCustomProperty(My.Settings.SettTopicCountDescendantTopicLabel, My.Settings.SettTopicCountDescendantTopicLabel, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger).Value = I_DescendantTopicCount
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first. Each visited topic adds the number of its own subtopics, so the
    ''' starting topic's direct children are never counted here. Only grandchildren and deeper
    ''' levels are added. A topic with no subtopics adds nothing and the walk ends there.
    ''' </summary>
    Public Sub s_CountSubTopics(ByRef o_Topic As Topic)
        For Each instTopic As Topic In o_Topic.SubTopics
            I_DescendantTopicCount = I_DescendantTopicCount + instTopic.SubTopics.Count
            S_CountSubTopics(instTopic)
        Next
    End Sub
End Module
End Namespace
