' Watches MindManager for document modifications. When the changed object is a topic that holds
' custom properties, it cleans Excel topics, stamps a change time and can write review comments
' describing task changes. EventInit registers the event, and the WithEvents field routes each
' firing to the Fire handler. That handler casts the source to a Topic through
' f_ObjectToDocumentObject and compares its task fields with baseline values held in Connect. It
' stores each new value as the baseline after logging it, so each change is reported once.
' EventDeInit, or any error in the handler, disables and releases the event through
' p_DestroyEvent.
Imports MAPforMindManager.Modules

Namespace Events
Module MEventDocumentModifiedAfter
    ''' <summary>
    ''' Holds the topic being handled during one firing; it is set at the start of the handler and
    ''' cleared to Nothing after a run that completes without error.
    ''' </summary>
    Private mDocumentObject As Mindjet.MindManager.Interop.Topic

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on the Fire handler connects whenever a new event
    ''' object is assigned and disconnects when the field is set to Nothing.
    ''' </summary>
    Private WithEvents _mEventObjectModifiedAfter As Mindjet.MindManager.Interop.Event
    ''' <summary>
    ''' Must run before any modification can be seen; assigning the field again replaces the earlier
    ''' event object as the one the handler listens to.
    ''' </summary>
    Friend Sub EventInit()


        Try
            Dim _Flag As Integer = 4
            ' A registration failure is caught, so startup continues without this event.
            _mEventObjectModifiedAfter = Connect.OMapMm.Events.AddDocumentEvent(_Flag, False, True)
        Catch ex As Exception
            p_DestroyEvent(_mEventObjectModifiedAfter)
        End Try

    End Sub

    Private Sub m_EventObjectModifiedAfter_Fire(eventFlag As Integer, time As Mindjet.MindManager.Interop.MmEventTime, pSource As Object, ByRef pExtra As Object) Handles _mEventObjectModifiedAfter.Fire
        ' A source that is Nothing or cannot be converted to a Topic yields Nothing, which skips
        ' all the work below.
        mDocumentObject = f_ObjectToDocumentObject(pSource)
        Try
            If Not mDocumentObject Is Nothing Then
                Select Case mDocumentObject.Type

                    Case Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic
                        ' Excel topics are cleaned when the topic has the named control strip or
                        ' when its data container holds custom properties; either condition alone
                        ' is enough.
                        If mDocumentObject.ContainsControlStripType("cs_ExcelTopic") Or _
                            (mDocumentObject.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties) Then m_Main.CleanExcelTopics(mDocumentObject)

                        ' Only custom-property topics go on to change tracking and the
                        ' extended-properties refresh.
                        If mDocumentObject.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                            For Each cp As Mindjet.MindManager.Interop.CustomProperty In mDocumentObject.DataContainer.CustomProperties.CustomPropertyCollection
                                ' The rest runs once for each property whose name contains the
                                ' marker. With several matches, the baselines are already updated
                                ' after the first pass, so later passes add no repeat review
                                ' comments.
                                If cp.CustomPropertyName.Contains("#TCD") Then
                                    ' The timestamp and review comments are skipped on this firing
                                    ' while the hash of the topic XML equals the value held in
                                    ' Connect.
                                    If mDocumentObject.Xml.GetHashCode() <> Connect.int_SelectedTopicChanged Then
                                        m_Main.AddOrUpdateOlympicTopicChangedDateAndTime(mDocumentObject, DateTime.Now)
                                        ' Review-comment logging is optional. Each of the four
                                        ' blocks below compares one task field with its baseline
                                        ' in Connect and then stores the current value as the new
                                        ' baseline.
                                        If My.Settings.settLogTopicChnageToReview Then
                                            If Connect.SelectedTopicPriority <> mDocumentObject.Task.Priority Then
                                                Dim changeTo As String = ""
                                                ' A larger baseline number than the new one counts
                                                ' as an increase: baseline 3 and new 1 log "▲ Task
                                                ' Priority increased to 1".
                                                If Connect.SelectedTopicPriority > mDocumentObject.Task.Priority Then
                                                    changeTo = CInt(mDocumentObject.Task.Priority).ToString
                                                    mDocumentObject.ReviewComments.Add("▲ Task Priority increased to " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf Connect.SelectedTopicPriority < mDocumentObject.Task.Priority Then
                                                    changeTo = CInt(mDocumentObject.Task.Priority).ToString
                                                    mDocumentObject.ReviewComments.Add("▼ Task Priority decreased to " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                End If
                                                ' Storing the new priority means the next firing
                                                ' compares against it, so an unchanged priority is
                                                ' not logged again.
                                                Connect.SelectedTopicPriority = mDocumentObject.Task.Priority
                                            End If
                                            If Connect.SelectedTopicProgress <> mDocumentObject.Task.Complete Then
                                                Dim changeTo As String = ""
                                                Dim changeFrom As String = ""
                                                If Connect.SelectedTopicProgress > mDocumentObject.Task.Complete Then
                                                    changeTo = "▼ decreased to "
                                                    ' Despite its name, changeFrom holds the new
                                                    ' percentage, not the old one.
                                                    changeFrom = mDocumentObject.Task.Complete.ToString & "%"
                                                End If

                                                If Connect.SelectedTopicProgress < mDocumentObject.Task.Complete Then
                                                    changeTo = "▲ increased to "
                                                    changeFrom = mDocumentObject.Task.Complete.ToString & "%"
                                                End If

                                                ' The 100 and 0 checks run last and overwrite the
                                                ' direction text. Baseline 25 and new 50 log "Task
                                                ' Progress▲ increased to 50%", while a new value of
                                                ' 100 logs "Task Progress marked complete".
                                                If mDocumentObject.Task.Complete = 100 Then
                                                    changeTo = " marked complete"
                                                    changeFrom = ""
                                                End If
                                                If mDocumentObject.Task.Complete = 0 Then
                                                    changeTo = " marked not started"
                                                    changeFrom = ""
                                                End If
                                                mDocumentObject.ReviewComments.Add("Task Progress" & changeTo & changeFrom, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                Connect.SelectedTopicProgress = mDocumentObject.Task.Complete
                                            End If
                                            If Connect.SelectedTopicStartDate <> mDocumentObject.Task.StartDate Then
                                                Dim changeTo As String = ""
                                                ' This date marks "no date set": an unset old
                                                ' value logs an addition and an unset new value logs
                                                ' a removal. Only when both are set are they
                                                ' compared.
                                                If Connect.SelectedTopicStartDate = #12/30/1899# Then
                                                    ' ToLocalTime converts the stored date, and ToString
                                                    ' then formats it with the current culture's default
                                                    ' date and time pattern.
                                                    changeTo = mDocumentObject.Task.StartDate.ToLocalTime.ToString
                                                    mDocumentObject.ReviewComments.Add("+ Task Start Date was added: " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf mDocumentObject.Task.StartDate = #12/30/1899# Then
                                                    changeTo = ""
                                                    mDocumentObject.ReviewComments.Add("- Task Start Date was removed" & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf Connect.SelectedTopicStartDate < mDocumentObject.Task.StartDate Then
                                                    changeTo = mDocumentObject.Task.StartDate.ToLocalTime.ToString
                                                    mDocumentObject.ReviewComments.Add("◄◄ Task Start Date was moved back to " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf Connect.SelectedTopicStartDate > mDocumentObject.Task.StartDate Then
                                                    changeTo = mDocumentObject.Task.StartDate.ToLocalTime.ToString
                                                    mDocumentObject.ReviewComments.Add("►► Task Start Date was moved forward to " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                End If

                                                ' The baseline is updated in every branch, including
                                                ' removal, so a date later set on this topic is
                                                ' logged as an addition.
                                                Connect.SelectedTopicStartDate = mDocumentObject.Task.StartDate
                                            End If
                                            If Connect.SelectedTopicDueDate <> mDocumentObject.Task.DueDate Then
                                                Dim changeTo As String = ""
                                                ' Same rules as the start date: the unset-date
                                                ' value means added or removed, otherwise the
                                                ' direction depends on the comparison.
                                                If Connect.SelectedTopicDueDate = #12/30/1899# Then
                                                    changeTo = mDocumentObject.Task.DueDate.ToLocalTime.ToString
                                                    mDocumentObject.ReviewComments.Add("+ Task Due Date was added: " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf mDocumentObject.Task.DueDate = #12/30/1899# Then
                                                    changeTo = ""
                                                    mDocumentObject.ReviewComments.Add("- Task Due Date was removed" & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf Connect.SelectedTopicDueDate < mDocumentObject.Task.DueDate Then
                                                    changeTo = mDocumentObject.Task.DueDate.ToLocalTime.ToString
                                                    mDocumentObject.ReviewComments.Add("◄◄ Task Due Date was moved back to " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                ElseIf Connect.SelectedTopicDueDate > mDocumentObject.Task.DueDate Then
                                                    changeTo = mDocumentObject.Task.DueDate.ToLocalTime.ToString
                                                    mDocumentObject.ReviewComments.Add("►► Task Due Date was moved forward to " & changeTo, Connect.OMapMm.Options.UserName, DateTime.Now)
                                                End If

                                                ' As with the start date, the stored due date
                                                ' becomes the comparison point for the next firing.
                                                Connect.SelectedTopicDueDate = mDocumentObject.Task.DueDate
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                            ' Runs once after the loop for every custom-property topic, whether or
                            ' not any property matched or anything was logged.
                            If My.Settings.SettExtendedPropertiesEnabled Then m_Main.UpdateExtendedProperties()
                        End If

                End Select
            End If
            ' Clearing the field drops the topic reference between firings; when an error occurs,
            ' this line is skipped.
            mDocumentObject = Nothing
        Catch ex As Exception
            ' Any failure is shown to the user and the event is disabled, so modification tracking
            ' stops until EventInit registers it again.
            MsgBox(ex.Message)
            p_DestroyEvent(_mEventObjectModifiedAfter)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the object as a Topic through implicit late-bound conversion; a Nothing source or a
    ''' failed conversion returns Nothing instead of throwing.
    ''' </summary>
    Friend Function f_ObjectToDocumentObject(oObject As Object) As Mindjet.MindManager.Interop.Topic
        f_ObjectToDocumentObject = Nothing
        Try
            If Not oObject Is Nothing Then
                f_ObjectToDocumentObject = oObject
            End If
        Catch ex As Exception
            f_ObjectToDocumentObject = Nothing
        End Try
    End Function
    Friend Sub EventDeInit()
        p_DestroyEvent(_mEventObjectModifiedAfter)
    End Sub
    ''' <summary>
    ''' ByRef lets this clear the caller's field, which also detaches the WithEvents handler;
    ''' disabling first stops further firings. A Nothing argument is ignored.
    ''' </summary>
    Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
        If Not mEvent Is Nothing Then
            mEvent.Enabled = False
            mEvent = Nothing
        End If
    End Sub


End Module
End Namespace
