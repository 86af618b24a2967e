' Listens for one document event registered through Connect.OMapMm.Events. Whenever it fires with
' a topic as the selection's primary object, it copies that topic's hash code and task fields into
' shared Connect members, then runs the follow-up routines that are switched on in settings.
' EventInitDocumentSelectionChanged must run before any notification can arrive.
' EventDeInitDocumentSelectionChanged disables the subscription and releases it.
Imports Mindjet.MindManager.Interop

''' <exclude />
Namespace Events
Module MEventDocumentSelectionChanged

    ' Declarations
    Private WithEvents _mEventDocumentSelectionChangedAfter As Mindjet.MindManager.Interop.Event


    Friend Sub EventInitDocumentSelectionChanged()
        Try
            ' The registration is kept in the WithEvents field so that the Handles clause below
            ' receives its Fire calls; a failure is only reported in a message box.
            Dim iFire As Integer = 4

            ' ========== document events ==========
            _mEventDocumentSelectionChangedAfter = Connect.OMapMm.Events.AddDocumentEvent(iFire, False, True, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ' handlers

    Private Sub m_EventDocumentSelectionChangedAfter_Fire( _
        ByVal eventFlag As Integer, _
        ByVal time As Mindjet.MindManager.Interop.MmEventTime, _
        ByVal pSource As Object, _
        ByRef pExtra As Object) Handles _mEventDocumentSelectionChangedAfter.Fire

        ' Each Select Case below runs its routine only when the setting equals this True value, so
        ' a False setting skips that step.
        Dim flgTrue As Boolean = True

        ' This is Nothing when the source is not a Document, and the handler then does nothing.
        Dim doc As Document = f_ObjectToDocument(pSource)

        Try
            If Not (doc Is Nothing) Then
                If doc.Selection.PrimaryObject IsNot Nothing Then
                    ' Any other primary object type leaves the Connect values untouched.
                    If doc.Selection.PrimaryObject.Type = (MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                        ' All five Connect values are overwritten on each topic selection, so they
                        ' describe the most recently selected primary topic.
                        Connect.int_SelectedTopicChanged = doc.Selection.PrimaryTopic.GetHashCode
                        Connect.SelectedTopicPriority = doc.Selection.PrimaryTopic.Task.Priority
                        Connect.SelectedTopicProgress = doc.Selection.PrimaryTopic.Task.Complete
                        Connect.SelectedTopicStartDate = doc.Selection.PrimaryTopic.Task.StartDate.ToLocalTime
                        Connect.SelectedTopicDueDate = doc.Selection.PrimaryTopic.Task.DueDate.ToLocalTime
                        ' The four optional steps run in this fixed order; all but
                        ' UpdateExtendedProperties receive the same document.
                        Select Case My.Settings.settMarkersLoaded
                            Case flgTrue
                                PasteTopicIcons(doc)
                            Case Else
                                ' do nothing
                        End Select
                        Select Case My.Settings.AutoRelationship
                            Case flgTrue
                                AutoRelationship(doc)
                            Case Else
                                ' do nothing
                        End Select
                        Select Case My.Settings.AutoTask
                            Case flgTrue

                                AutoTask(doc)
                            Case Else
                                ' do nothing

                        End Select

                        Select Case My.Settings.SettExtendedPropertiesEnabled
                            Case flgTrue
                                UpdateExtendedProperties()
                            Case Else
                                ' do nothing
                        End Select

                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Returns Nothing for a null source or when the cast throws, so callers need only a null
    ''' check.
    ''' </summary>
    Friend Function f_ObjectToDocument(ByRef oObject As Object) _
                                 As Document
        Dim mDoc As Document = Nothing
        If Not (oObject Is Nothing) Then
            Try
                mDoc = CType(oObject, Document)
            Catch ex As Exception
                mDoc = Nothing
            End Try
        End If

        Return mDoc

    End Function

    Friend Sub EventDeInitDocumentSelectionChanged()
        ' Disabling before releasing stops further Fire calls, and the ByRef parameter lets the
        ' helper clear this module field.
        p_DestroyEvent(_mEventDocumentSelectionChangedAfter)
    End Sub

    ' ========== methods ==========

    Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
        ' A second call finds the field already Nothing and does nothing.
        If Not (mEvent Is Nothing) Then
            mEvent.Enabled = False
            mEvent = Nothing
        End If
    End Sub

End Module
End Namespace
