' Keeps a fixed icon marker group in each document as it is added, then refreshes extended
' properties when that setting is on. EventInitDocumentAdded registers a document event into a
' WithEvents field, and that assignment attaches m_EventDocumentAdded_Fire;
' EventDeInitDocumentAdded disables and drops it. On each fire the source becomes a Document,
' DoesMarkerGroupExist scans its groups by name, and CreateMainOLMMarkerGroup runs only when the
' scan finds none.
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Modules
Imports Mindjet.MindManager.Interop.TaskInfo

Namespace Events

    Module MEventDocumentAdded

        'set up the start of the event
        Private WithEvents _mEventDocumentAdded As Mindjet.MindManager.Interop.Event

        'set up the variables
        Private tagGroupName As String
        Private tagName As String

        ''' <summary>
        ''' If registration throws, the message is shown and the field keeps whatever it held
        ''' before, so no new handler is attached.
        ''' </summary>
        Friend Sub EventInitDocumentAdded()
            Try
                Dim nFlags As Integer = 8
                _mEventDocumentAdded = Connect.OMapMm.Events.AddDocumentEvent(nFlags, False, True, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

        Private Sub m_EventDocumentAdded_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mEventDocumentAdded.Fire
            Dim mDoc As Document
            ' f_ObjectToDocument handles its own cast errors, so this sits outside the Try; a
            ' source that is not a Document gives Nothing and the fire does nothing.
            mDoc = f_ObjectToDocument(pSource)
            Try
                If Not mDoc Is Nothing Then
                    Try
                        Dim strMarkerGroupName As String = "MAP LinkedMap"

                        ' Checking first stops repeated fires on the same document from adding a
                        ' second group with the same name.
                        If DoesMarkerGroupExist(strMarkerGroupName, mDoc) = False Then
                            CreateMainOLMMarkerGroup(mDoc)
                        End If

                        If My.Settings.SettExtendedPropertiesEnabled Then
                            m_Main.UpdateExtendedProperties()
                        End If
                    Catch ex As Exception
                        ' A failure while creating the group ends up here, which also skips the
                        ' extended-properties refresh for this fire.
                        MsgBox(ex.ToString)
                    End Try
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Returns Nothing both for a null source and for one that cannot be cast to Document, so
        ''' callers only need a null check.
        ''' </summary>
        Friend Function f_ObjectToDocument(ByRef oObject As Object) As Mindjet.MindManager.Interop.Document
            ' Purpose: Finds what type of document is the source object and returns it
            ' Involved Runtime Events Breakpoints: mEventDocumentModifiedAfter, mEventDocumentOpened, mEventDocumentSaved, mEventMmExit

            f_ObjectToDocument = Nothing
            If Not oObject Is Nothing Then
                Try
                    f_ObjectToDocument = CType(oObject, Document)
                Catch ex As Exception
                    f_ObjectToDocument = Nothing
                End Try
            End If
        End Function

        Friend Sub EventDeInitDocumentAdded()
            ' Purpose: Deinitializes document added event
            ' Invoked from: BeforeUnload
            ' Invokes: p_DestroyEvent

            '// Disable all events
            p_DestroyEvent(_mEventDocumentAdded)
        End Sub

        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub
        Private Sub CreateMainOLMMarkerGroup(ByRef mDocument As Mindjet.MindManager.Interop.Document)

            Dim oMapMarkerGroup As MapMarkerGroup
            ' This name must stay identical to the one the handler searches for; if they differ,
            ' the search never matches and every fire adds another group.
            oMapMarkerGroup = mDocument.MapMarkerGroups.AddIconMarkerGroup("MAP LinkedMap")
            oMapMarkerGroup.MutuallyExclusive = True
            oMapMarkerGroup.AddCustomIconMarker("MAP SendTo Linked Map", Connect.str_MapAppPath & "\Images\MAP_LinkedMap_32.png")

        End Sub

        ''' <summary>
        ''' Returns True at the first group whose name equals MarkerGroupName; a null document or no
        ''' match gives False. Each visited name is left in the module field tagGroupName.
        ''' </summary>
        Private Function DoesMarkerGroupExist(ByRef MarkerGroupName As String, ByRef mDocument As Document) As Boolean
            Dim bDoesMarkerGroupExist As Boolean

            Dim oMapMarkerGroup As MapMarkerGroup
            bDoesMarkerGroupExist = False

            If mDocument Is Nothing = False Then

                For Each oMapMarkerGroup In mDocument.MapMarkerGroups
                    tagGroupName = oMapMarkerGroup.Name
                    If tagGroupName = MarkerGroupName Then
                        bDoesMarkerGroupExist = True
                        Return bDoesMarkerGroupExist
                    End If
                Next
            End If

            Return bDoesMarkerGroupExist
        End Function

    End Module

End Namespace
