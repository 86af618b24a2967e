' Listens for a MindManager document event. Whenever a document's primary selection is a topic, it
' copies that topic's task data into shared fields on Connect and then runs whichever of four
' optional features are switched on in the settings. EventInitDocumentSelectionChanged must run
' first, because the WithEvents field only wires the handler once it is assigned.
' EventDeInitDocumentSelectionChanged disables the event and clears that field.
Imports Mindjet.MindManager.Interop

Namespace Events
    Module MEventDocumentSelectionChanged
        Private WithEvents _mEventDocumentSelectionChangedAfter As Mindjet.MindManager.Interop.Event

        Friend Sub EventInitDocumentSelectionChanged()
            Try
                Const lEventFlags As Integer = 4
                ' The flag value and the two Boolean arguments select which document event is
                ' delivered. Any failure is shown in a message box and leaves the field Nothing,
                ' so no selection handling happens.
                _mEventDocumentSelectionChangedAfter = Connect.OMapMm.Events.AddDocumentEvent(lEventFlags, False, True, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Each nested check guards the next, so a missing document, a missing primary object or a
        ''' non-topic primary object makes the handler do nothing. Errors from any step are caught
        ''' and shown with their full stack text.
        ''' </summary>
        Private Sub m_EventDocumentSelectionChangedAfter_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mEventDocumentSelectionChangedAfter.Fire
            Dim bEnabled As Boolean = True
            Dim mDocument As Document = f_ObjectToDocument(pSource)

            Try
                If Not mDocument Is Nothing Then
                    If Not mDocument.Selection.PrimaryObject Is Nothing Then
                        If mDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            Connect.int_SelectedTopicChanged = mDocument.Selection.PrimaryTopic.GetHashCode

                            'Every time the selection changes, update the priority, progress and dates
                            Connect.SelectedTopicPriority = mDocument.Selection.PrimaryTopic.Task.Priority
                            Connect.SelectedTopicProgress = mDocument.Selection.PrimaryTopic.Task.Complete
                            Connect.SelectedTopicStartDate = mDocument.Selection.PrimaryTopic.Task.StartDate
                            Connect.SelectedTopicDueDate = mDocument.Selection.PrimaryTopic.Task.DueDate

                            ' The features run in this fixed order, each only if its setting
                            ' equals True, and an exception in one skips the rest for this event.
                            If My.Settings.settMarkersLoaded = bEnabled Then
                                'Copy/paste topic icons
                                m_Main.PasteTopicIcons(mDocument)
                            End If

                            If My.Settings.AutoRelationship = bEnabled Then
                                m_Main.AutoRelationship(mDocument)
                            End If

                            If My.Settings.AutoTask = bEnabled Then
                                m_Main.AutoTask(mDocument)
                            End If

                            'Update extended properties display
                            If My.Settings.SettExtendedPropertiesEnabled = bEnabled Then
                                m_Main.UpdateExtendedProperties()
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
        ''' <summary>
        ''' Returns Nothing for a null source or for any object that cannot be cast to Document,
        ''' because the failed DirectCast is caught.
        ''' </summary>
        Friend Function f_ObjectToDocument(ByRef oObject As Object) As Document

            f_ObjectToDocument = Nothing
            If Not oObject Is Nothing Then
                Try
                    f_ObjectToDocument = DirectCast(oObject, Document)
                Catch ex As Exception
                    f_ObjectToDocument = Nothing
                End Try
            End If
        End Function

        Friend Sub EventDeInitDocumentSelectionChanged()
            p_DestroyEvent(_mEventDocumentSelectionChangedAfter)
        End Sub

        ''' <summary>
        ''' The parameter is ByRef so that setting it to Nothing clears the module's own WithEvents
        ''' field, which detaches the Fire handler.
        ''' </summary>
        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub

    End Module
End Namespace
