' Makes sure each opened document carries a fixed icon marker group, then refreshes extended
' properties when that setting is on. EventInitDocumentOpened registers a document event into a
' WithEvents field, and that assignment attaches m_EventDocumentOpened_Fire;
' EventDeInitDocumentOpened disables and drops it. The handler ignores the fire while MProcesses
' reports an open dialog. It looks up the group by name through DoesMarkerGroupExist and adds it
' with CreateMainOLMMarkerGroup, except for documents whose full name contains ".mmat".
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Modules
Imports Mindjet.MindManager.Interop.TaskInfo

Namespace Events

    Module MEventDocumentOpened

        'set up the start of the event
        Private WithEvents _mEventDocumentOpened As Mindjet.MindManager.Interop.Event
        Private tagGroupName As String
        Private tagName As String

        ''' <summary>
        ''' If registration throws, the message is shown and the field keeps its earlier value.
        ''' </summary>
        Friend Sub EventInitDocumentOpened()
            Try
                Dim nFlags As Integer = 16
                _mEventDocumentOpened = Connect.OMapMm.Events.AddDocumentEvent(nFlags, False, True, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

        Private Sub m_EventDocumentOpened_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mEventDocumentOpened.Fire
            Dim MDoc As Document

            ' The cast handles its own errors, so a source that is not a Document gives Nothing
            ' and the fire does nothing.
            MDoc = f_ObjectToDocument(pSource)
            Try
                If Not MDoc Is Nothing Then
                    ' While a dialog is reported open, the whole fire is dropped; nothing here
                    ' retries it later.
                    If MProcesses.MindManagerHasOpenDialog Then
                        'Check to see if a form is open in MindManager (If so dont do anthing)
                    Else
                        Try
                            Dim strMarkerGroupName As String = "MAP LinkedMap"

                            ' Checking first keeps repeated opens of the same document from adding
                            ' a duplicate group.
                            If DoesMarkerGroupExist(strMarkerGroupName, MDoc) = False Then
                                ' Creation has its own Try, so a failure is reported and the
                                ' extended-properties refresh below still runs.
                                Try
                                    ' Contains matches anywhere in the full path, so a folder name
                                    ' containing ".mmat" also suppresses the group.
                                    If Not MDoc.FullName.Contains(".mmat") Then
                                        CreateMainOLMMarkerGroup(MDoc)
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If

                            If My.Settings.SettExtendedPropertiesEnabled Then
                                Try
                                    m_Main.UpdateExtendedProperties()
                                Catch ex As Exception
                                    ' A failed extended-properties update is reported in a
                                    ' message.
                                    MsgBox(ex.Message)
                                End Try

                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Returns Nothing for a null source and for one that cannot be cast to Document.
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

        Friend Sub EventDeInitDocumentOpened()
            ' Purpose: Deinitializes document opened event
            ' Invoked from: BeforeUnload
            ' Invokes: p_DestroyEvent

            '// Disable all events
            p_DestroyEvent(_mEventDocumentOpened)
        End Sub

        ''' <summary>
        ''' ByRef lets this clear the module field, so a second DeInit call finds Nothing and does
        ''' nothing.
        ''' </summary>
        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub

        Private Sub CreateMainOLMMarkerGroup(ByRef mDocument As Document)

            Dim oMapMarkerGroup As MapMarkerGroup
            ' This name must match the one the handler searches for; otherwise the search never
            ' finds it and each open adds another group.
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
