Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Modules

Namespace Events

    ''' <summary>
    ''' On save, when Map Tracker is enabled, adds or updates the map in the tracking database. If
    ''' confirmations are on, it asks the user first.
    ''' </summary>
    Module MEventDocumentSaved

        'set up the start of the event
        Private WithEvents _mtEventDocumentSaved As Mindjet.MindManager.Interop.Event

        Friend Sub EventInitDocumentSaved()
            Try
                Dim nFlags As Integer = Mindjet.MindManager.Interop.MmEventEnum.mmEventDocumentSaved
                ' The returned Event must stay in the WithEvents field for the Fire handler to
                ' stay attached.
                _mtEventDocumentSaved = Connect.OMapMm.Events.AddDocumentEvent(nFlags, False, True, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

        Private Sub m_EventDocumentSaved_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mtEventDocumentSaved.Fire
            ' Gets an apps preference to check again a user checking box
            Dim mDoc As Document = f_ObjectToDocument(pSource)
            Try
                If mDoc IsNot Nothing Then
                    If My.Settings.mtMapManagerEnabled Then
                        ' With confirmations on, the box appears on every save of every map.
                        If My.Settings.mtMapConfirmations Then

                            'Create new confirmation form
                            Dim frm As New MtFrmConfirmationBox

                            'Change the lable on the form
                            frm.lblConfirmationText.Text = "Do you wish to add/update this map in Map Tracker?"

                            'Does the user wish to assign a project
                            Dim dr As DialogResult = frm.ShowDialog()
                            ' Cancelling or closing the box skips the database update for this
                            ' save only.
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
                ' Failures, including those inside the database update, are shown with full text
                ' and not rethrown.
                MsgBox(ex.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Returns Nothing when the source is Nothing or is not a Document.
        ''' </summary>
        Friend Function f_ObjectToDocument(ByRef oObject As Object) As Mindjet.MindManager.Interop.Document

            f_ObjectToDocument = Nothing
            If Not oObject Is Nothing Then
                Try
                    f_ObjectToDocument = CType(oObject, Document)
                Catch ex As Exception
                    f_ObjectToDocument = Nothing
                End Try
            End If
        End Function

        Friend Sub EventDeInitDocumentSaved()
            ' Purpose: Deinitializes document saved event
            ' Invoked from: BeforeUnload
            ' Invokes: p_DestroyEvent

            '// Disable all events
            p_DestroyEvent(_mtEventDocumentSaved)
        End Sub

        ''' <summary>
        ''' The parameter is ByRef so the caller's field is cleared. A second call does nothing.
        ''' </summary>
        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub
    End Module

End Namespace
