' Reorders the direct sub-topics of a topic by the value of one named custom property. The entry
' point stores the name in a module field and passes the primary selected topic to
' sortPropertyName. That method copies the sub-topics into a list and reads the property's format
' from the sub-topics that carry it. It then sorts the list with an M_CompareProperties comparer
' matched to that format and moves the topics back under the parent in the new order.
Imports Mindjet.MindManager.Interop

Namespace Capabilities.SortByProperty

    Module M_SortByProperty
        ''' <summary>
        ''' sortPropertyName matches against this name, and the value persists between calls, so
        ''' calling sortPropertyName directly uses the last name set here.
        ''' </summary>
        Public s_Property As String = String.Empty

        Public Sub SortByPropertyMain(PropertyX As String)
            s_Property = PropertyX
            Dim oTopic As Topic = Connect.oMapMM.ActiveDocument.Selection.PrimaryTopic
            ' With no primary topic selected, nothing is sorted or moved.
            If Not oTopic Is Nothing Then
                sortPropertyName(oTopic)
            End If

        End Sub

        Public Sub sortPropertyName(sortTopic As Topic)
            Dim oDoc As Document = Connect.oMapMM.ActiveDocument
            Dim Topicx As Topic
            ' If no sub-topic carries the property, this keeps its default of zero, and the Select
            ' below sorts only if a listed format has that value.
            Dim _propFormat As MmCustomPropertyFormatType

            ' Sorting and re-insertion work on this snapshot rather than on the collection being
            ' rearranged.
            Dim myCollection As New ArrayList

            For Each Topicx In sortTopic.SubTopics
                myCollection.Add(Topicx)
            Next

            For Each Topicx In myCollection
                If Topicx.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    For Each oProp As CustomProperty In Topicx.DataContainer.CustomProperties.CustomPropertyCollection
                        If oProp.CustomPropertyName = s_Property Then
                            _propFormat = oProp.CustomPropertyFormat.FormatType
                            ' The jump skips this topic's remaining properties but continues with
                            ' the next topic, so later topics overwrite the format; if topics 1
                            ' and 3 carry the property, topic 3's format wins.
                            GoTo EXPRESS
                        End If
                    Next
                End If
EXPRESS:
            Next

            ' Each listed format selects the comparer kind of the same name; any other format
            ' leaves the list in its original order.
            Select Case _propFormat

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                    Try
                        ' A failed sort shows the exception text and execution continues, so the
                        ' topics are still re-inserted in whatever order the list then holds.
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.TextType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.IntegerType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.RealType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.DateType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.DateTimeType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeTime
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.TimeType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try


                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeBoolean
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.BooleanType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.CurrencyType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                    Try
                        myCollection.Sort(New M_CompareProperties.TopicPropertyComparer(M_CompareProperties.TopicPropertyCompareType.PercentageType))
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

            End Select


            ' Runs even when no sort took place; every sub-topic is re-inserted at index 0 in
            ' reverse of myCollection's order, so the topic list ends in myCollection's order.
            myCollection.Reverse()
            For Each Topicx In myCollection
                sortTopic.AllSubTopics.Insert(Topicx, 0)
            Next

        End Sub

    End Module

End Namespace
