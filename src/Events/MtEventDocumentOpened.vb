Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Modules

Namespace Events

    ''' <summary>
    ''' Registers a document event with flag 16 and, when Map Tracker is enabled, adds the opened
    ''' map to the tracking database. If confirmations are on, it asks the user first.
    ''' </summary>
    Module MtEventDocumentOpened

        'set up the start of the event
        Private WithEvents _mtEventDocumentOpened As Mindjet.MindManager.Interop.Event

        ''' <summary>
        ''' If registration throws, the error is swallowed and the field stays Nothing, so the
        ''' handler below never fires.
        ''' </summary>
        Friend Sub MtEventInitDocumentOpened()
            Try
                Dim flags As Integer = 16
                ' The returned Event must stay in the WithEvents field, because that field is what
                ' keeps the Fire handler attached.
                _mtEventDocumentOpened = Connect.OMapMm.Events.AddDocumentEvent(flags, False, True, Nothing)

            Catch ex As Exception
            End Try
        End Sub

        Private Sub mt_EventDocumentOpened_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mtEventDocumentOpened.Fire
            ' Gets an apps preference to check again a user checking box
            Dim mDoc As Document = f_ObjectToDocument(pSource)
            Try
                If mDoc IsNot Nothing Then
                    If My.Settings.mtMapManagerEnabled Then
                        If My.Settings.mtMapConfirmations Then

                            'Create new confirmation form
                            Dim frm As New MtFrmConfirmationBox

                            'Change the lable on the form
                            frm.lblConfirmationText.Text = "Do you wish to add/update this map in Map Tracker?"

                            'Does the user wish to assign a project
                            Dim dr As DialogResult = frm.ShowDialog()
                            ' Any result other than OK skips the database update, including
                            ' closing the box.
                            If dr = DialogResult.OK Then
                                frm.Dispose()
                                'Add map info to the Map Tracker database
                                MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(mDoc)
                            Else
                                frm.Close()
                                frm.Dispose()
                            End If
                        Else
                            'Add map info to the Map Tracker database
                            MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(mDoc)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any failure, including one inside the database update, is shown with its full
                ' text and is not rethrown to the host.
                MsgBox(ex.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Returns Nothing when the source is Nothing or is not a Document, so callers test for
        ''' Nothing instead of catching a cast error.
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

        Friend Sub MtEventDeInitDocumentOpened()
            ' Purpose: Deinitializes document opened event
            ' Invoked from: BeforeUnload
            ' Invokes: p_DestroyEvent

            '// Disable all events
            p_DestroyEvent(_mtEventDocumentOpened)
        End Sub

        ''' <summary>
        ''' The parameter is ByRef so the caller's field itself is cleared. A second call does
        ''' nothing because it finds Nothing.
        ''' </summary>
        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub
    End Module

End Namespace
