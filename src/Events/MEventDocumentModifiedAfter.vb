' Records changes to a topic's task as review comments after the topic is modified, and keeps
' snapshot values held in Connect up to date. EventInit registers a document event into a
' WithEvents field so that m_EventObjectModifiedAfter_Fire receives each fire; EventDeInit
' disables it. The handler casts the source to a Topic and sends control-strip or custom-property
' topics to CleanExcelTopics. For topics with a custom property whose name contains "#TCD", it
' compares priority, progress, start date and due date against the Connect.SelectedTopic* values,
' logs each difference and then overwrites the stored value.
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Modules

' Must be compiled to X86 CPU target to allow Macro Interop.MindManager.dll manipulation
Namespace Events

    Module MEventDocumentModifiedAfter

        ' Cannot be used from ReleaseComObject because old MDocumentObject is needed in next run
        Private mDocumentObject As Topic
        Private WithEvents _mEventObjectModifiedAfter As Mindjet.MindManager.Interop.Event

        Friend Sub EventInit()
            ' Purpose: Initializes events
            ' Involved Runtime Events Breakpoints: m_EventObjectModifiedAfter()
            ' Invokes: p_DestroyEvent

            Try
                ' If registration below throws, the Catch disables and drops any event held from
                ' an earlier call, so the module ends with no active handler rather than an old
                ' one.
                Dim nFlags As Integer = 4

                '// Creates own m_EventObjectModified event object
                _mEventObjectModifiedAfter = Connect.OMapMm.Events.AddDocumentEvent(nFlags, False, True, Nothing)

            Catch e As Exception
                '// Set Event to Nothing! Just in case here.
                p_DestroyEvent(_mEventObjectModifiedAfter)
                Exit Sub
            End Try
        End Sub

        ''' <summary>
        ''' The source is kept in the module field mDocumentObject rather than in a local, and that
        ''' field is cleared only at the end of a run without errors.
        ''' </summary>
        Private Sub m_EventObjectModifiedAfter_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mEventObjectModifiedAfter.Fire
            ' Purpose: Logs changes of the topic's task to its review comments. It occurs After modified event.
            ' Arguments: See MM API help for details
            ' Involved Runtime Events Breakpoints: m_EventObjectModifiedAfter()
            ' Invoked from: Event

            mDocumentObject = f_ObjectToDocumentObject(pSource)

            Try
                If Not mDocumentObject Is Nothing Then
                    ' Only topics are handled; any other document object type falls through the
                    ' Select and nothing is done.
                    Select Case mDocumentObject.Type
                        Case Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic
                            ' A topic with either the named control strip or a custom-properties
                            ' data container is cleaned; only the second condition also leads to
                            ' the logging below.
                            If mDocumentObject.ContainsControlStripType("cs_ExcelTopic") Or mDocumentObject.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                                m_Main.CleanExcelTopics(mDocumentObject)
                            End If

                            If mDocumentObject.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                                ' The logging block runs once for each property whose name
                                ' contains "#TCD"; on a second match the stored values already
                                ' equal the topic's, so only the changed-time update repeats.
                                For Each CP As CustomProperty In mDocumentObject.DataContainer.CustomProperties.CustomPropertyCollection
                                    If CP.CustomPropertyName.Contains("#TCD") Then
                                        ' Nothing is logged when the hash of the topic's XML
                                        ' equals Connect.int_SelectedTopicChanged.
                                        If mDocumentObject.Xml.GetHashCode <> Connect.int_SelectedTopicChanged Then
                                            'Log that the topic was changed
                                            m_Main.AddOrUpdateNorritroTopicChangedDateAndTime(mDocumentObject, Date.Now)

                                            'Log the change of priority
                                            If My.Settings.settLogTopicChnageToReview Then
                                                ' A priority of 0 is never logged and leaves
                                                ' Connect.SelectedTopicPriority untouched, so the
                                                ' next nonzero priority is compared with the last
                                                ' nonzero one.
                                                If Not mDocumentObject.Task.Priority = 0 Then
                                                    If Not Connect.SelectedTopicPriority = mDocumentObject.Task.Priority Then
                                                        Dim PriorityForComment As String = ""
                                                        ' Example: stored 3 and topic 1 logs "▲ Task
                                                        ' Priority increased to 1", while stored 1 and topic
                                                        ' 3 logs the decreased form. Each comment carries
                                                        ' the host's user name and the current time.
                                                        If Connect.SelectedTopicPriority > mDocumentObject.Task.Priority Then
                                                            PriorityForComment = CInt(mDocumentObject.Task.Priority).ToString()
                                                            mDocumentObject.ReviewComments.Add("▲ Task Priority increased to " & PriorityForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                        ElseIf Connect.SelectedTopicPriority < mDocumentObject.Task.Priority Then
                                                            PriorityForComment = CInt(mDocumentObject.Task.Priority).ToString()
                                                            mDocumentObject.ReviewComments.Add("▼ Task Priority decreased to " & PriorityForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                        End If
                                                        ' Storing the new value makes the next fire compare
                                                        ' against it, so each change is logged once.
                                                        Connect.SelectedTopicPriority = mDocumentObject.Task.Priority
                                                    End If
                                                End If

                                            End If

                                            'Log progress change
                                            If My.Settings.settLogTopicChnageToReview Then
                                                ' A Complete value of -1 skips progress logging and
                                                ' keeps the stored progress as it is.
                                                If mDocumentObject.Task.Complete <> -1 Then
                                                    If Not Connect.SelectedTopicProgress = mDocumentObject.Task.Complete Then
                                                        Dim increasingOrDecreasing As String = ""
                                                        Dim PercentageForComment As String = ""
                                                        If Connect.SelectedTopicProgress > mDocumentObject.Task.Complete Then
                                                            increasingOrDecreasing = "▼ decreased to "
                                                            PercentageForComment = mDocumentObject.Task.Complete.ToString() & "%"
                                                        End If
                                                        If Connect.SelectedTopicProgress < mDocumentObject.Task.Complete Then
                                                            increasingOrDecreasing = "▲ increased to "
                                                            PercentageForComment = mDocumentObject.Task.Complete.ToString() & "%"
                                                        End If
                                                        ' The checks for 100 and 0 run last and overwrite
                                                        ' the direction text. A move from 40 to 100 logs
                                                        ' "Task Progress marked complete" with no
                                                        ' percentage, and a move from 60 to 0 logs "Task
                                                        ' Progress marked not started".
                                                        If mDocumentObject.Task.Complete = 100 Then
                                                            increasingOrDecreasing = " marked complete"
                                                            PercentageForComment = ""
                                                        End If
                                                        If mDocumentObject.Task.Complete = 0 Then
                                                            increasingOrDecreasing = " marked not started"
                                                            PercentageForComment = ""
                                                        End If

                                                        ' For a move from 40 to 60 the two earlier checks
                                                        ' give the increased wording followed by "60%".
                                                        mDocumentObject.ReviewComments.Add("Task Progress" & increasingOrDecreasing & PercentageForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                        Connect.SelectedTopicProgress = mDocumentObject.Task.Complete
                                                    End If
                                                End If
                                            End If


                                            'Log Start date change
                                            If My.Settings.settLogTopicChnageToReview Then
                                                    ' Equal start dates log nothing and leave the stored
                                                    ' value alone; any difference is logged and then
                                                    ' stored.
                                                    If Not Connect.SelectedTopicStartDate = mDocumentObject.Task.StartDate Then
                                                        Dim TaskStartDate As Date
                                                        Dim DateForComment As String = ""
                                                        ' A stored date of 30 December 1899 (the host's
                                                        ' "no date") counts as no previous date, so the
                                                        ' change is logged as an addition.
                                                        If Connect.SelectedTopicStartDate = #12/30/1899# Then
                                                            ' The topic's date goes through ToLocalTime and is
                                                            ' then turned into text with the default Date
                                                            ' format.
                                                            TaskStartDate = mDocumentObject.Task.StartDate.ToLocalTime()
                                                            DateForComment = TaskStartDate.ToString
                                                            mDocumentObject.ReviewComments.Add("+ Task Start Date was added: " & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                        Else
                                                            ' The stored date is real but the topic's is the
                                                            ' zero date, so a removal is logged with no date
                                                            ' text.
                                                            If mDocumentObject.Task.StartDate = #12/30/1899# Then
                                                                'This is to get the ABBB remove icon in
                                                                DateForComment = ""
                                                                mDocumentObject.ReviewComments.Add("- Task Start Date was removed" & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                            Else
                                                                ' Neither date is the zero date here. A stored date
                                                                ' earlier than the topic's gives "moved back to" and
                                                                ' a later one gives "moved forward to", each
                                                                ' followed by the topic's date in local time.
                                                                If Connect.SelectedTopicStartDate < mDocumentObject.Task.StartDate Then
                                                                    TaskStartDate = mDocumentObject.Task.StartDate.ToLocalTime()
                                                                    DateForComment = TaskStartDate.ToString
                                                                    mDocumentObject.ReviewComments.Add("◄◄ Task Start Date was moved back to " & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                                ElseIf Connect.SelectedTopicStartDate > mDocumentObject.Task.StartDate Then
                                                                    TaskStartDate = mDocumentObject.Task.StartDate.ToLocalTime()
                                                                    DateForComment = TaskStartDate.ToString
                                                                    mDocumentObject.ReviewComments.Add("►► Task Start Date was moved forward to " & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                                End If
                                                            End If

                                                        End If
                                                        ' Stored after every difference, removals included,
                                                        ' so after a removal the store holds the zero date
                                                        ' and the next real date is logged as added.
                                                        Connect.SelectedTopicStartDate = mDocumentObject.Task.StartDate
                                                    End If
                                            End If

                                            'Log Due date change
                                            If My.Settings.settLogTopicChnageToReview Then
                                                    ' Mirrors the start date block but reads and updates
                                                    ' Connect.SelectedTopicDueDate.
                                                    If Not Connect.SelectedTopicDueDate = mDocumentObject.Task.DueDate Then
                                                        Dim TaskDueDate As Date
                                                        Dim DateForComment As String = ""
                                                        ' Follows the same rules as the start date block:
                                                        ' the zero date means added, and a later date
                                                        ' is logged as moved back.
                                                        If Connect.SelectedTopicDueDate = #12/30/1899# Then
                                                            TaskDueDate = mDocumentObject.Task.DueDate.ToLocalTime()
                                                            DateForComment = TaskDueDate.ToString
                                                            mDocumentObject.ReviewComments.Add("+ Task Due Date was added: " & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                        Else
                                                            ' A real stored due date replaced by the zero date
                                                            ' is logged as a removal, with no date text.
                                                            If mDocumentObject.Task.DueDate = #12/30/1899# Then
                                                                'This is to get the ABBB remove icon in
                                                                DateForComment = ""
                                                                mDocumentObject.ReviewComments.Add("- Task Due Date was removed" & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                            Else
                                                                ' Same ordering rule as for start dates: a stored
                                                                ' due date earlier than the topic's gives "moved
                                                                ' back to", a later one gives "moved forward to".
                                                                If Connect.SelectedTopicDueDate < mDocumentObject.Task.DueDate Then
                                                                    TaskDueDate = mDocumentObject.Task.DueDate.ToLocalTime()
                                                                    DateForComment = TaskDueDate.ToString
                                                                    mDocumentObject.ReviewComments.Add("◄◄ Task Due Date was moved back to " & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                                ElseIf Connect.SelectedTopicDueDate > mDocumentObject.Task.DueDate Then
                                                                    TaskDueDate = mDocumentObject.Task.DueDate.ToLocalTime()
                                                                    DateForComment = TaskDueDate.ToString
                                                                    mDocumentObject.ReviewComments.Add("►► Task Due Date was moved forward to " & DateForComment, Connect.OMapMm.Options.UserName, Date.Now)
                                                                End If
                                                            End If

                                                        End If
                                                        ' After a removal the store holds the zero date, so
                                                        ' a due date set later is logged as added.
                                                        Connect.SelectedTopicDueDate = mDocumentObject.Task.DueDate
                                                    End If
                                            End If
                                        End If
                                    End If
                                Next


                                'Update the extended properties data
                                If My.Settings.SettExtendedPropertiesEnabled Then
                                    ' Runs once per topic with a custom-properties container,
                                    ' after the loop, whether or not any "#TCD" property matched.
                                    m_Main.UpdateExtendedProperties()
                                End If

                            End If
                    End Select
                End If

                ' Reached only when no exception was thrown; after an error the field keeps the
                ' topic until the next fire overwrites it.
                mDocumentObject = Nothing
            Catch ex As Exception
                ' After the message, the event is disabled and dropped, so no further fires are
                ' handled until EventInit registers it again.
                MsgBox(ex.Message)
                '// Set Event to Nothing! Just in case here.
                p_DestroyEvent(_mEventObjectModifiedAfter)
            End Try
        End Sub

        ''' <summary>
        ''' Gives Nothing for a null source and for one that cannot be cast to Topic, so such
        ''' sources end the handler with nothing done.
        ''' </summary>
        Friend Function f_ObjectToDocumentObject(ByVal oObject As Object) As Mindjet.MindManager.Interop.Topic
            ' Purpose: Returns the source object as a topic
            ' Output: Topic or Nothing
            ' Invoked from: m_EventObjectModifiedAfter
            ' Invokes: Nothing

            f_ObjectToDocumentObject = Nothing
            Try
                If Not oObject Is Nothing Then
                    f_ObjectToDocumentObject = CType(oObject, Topic)
                End If
            Catch e As Exception
                f_ObjectToDocumentObject = Nothing
            End Try
        End Function

        Friend Sub EventDeInit()
            ' Purpose: Deinitializes object model, document object and object events
            ' Invoked from: BeforeUnload
            ' Invokes: p_DestroyEvent
            '// Disable all events
            p_DestroyEvent(_mEventObjectModifiedAfter)
        End Sub

        ''' <summary>
        ''' ByRef lets this clear the module field itself; it is called from EventInit's Catch, from
        ''' the handler's Catch and from EventDeInit.
        ''' </summary>
        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            ' Purpose: Destroys events and sets them to nothing
            ' Arguments: mEvent must be Event object
            ' Involves: Nothing
            ' Invokes: Nothing
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub
    End Module

End Namespace
