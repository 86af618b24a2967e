' Offers to add or update each opened document in the Map Tracker database.
' MtEventInitDocumentOpened registers the event, and the WithEvents field sends each firing to the
' handler. The handler casts the source to a Document and, when the setting is on, either asks for
' confirmation or adds the document directly. MtEventDeInitDocumentOpened disables and releases
' the event.
Namespace Events
Module MtEventDocumentOpened
    Private WithEvents _mtEventDocumentOpened As Mindjet.MindManager.Interop.Event

    Friend Sub MtEventInitDocumentOpened()
        ' A registration failure is swallowed, leaving the field Nothing, so the handler never
        ' runs.
        Try
            Dim nFlag As Integer = 16
            _mtEventDocumentOpened = Connect.OMapMm.Events.AddDocumentEvent(nFlag, False, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mt_EventDocumentOpened_Fire(eventFlag As Integer, time As Mindjet.MindManager.Interop.MmEventTime, pSource As Object, ByRef pExtra As Object) Handles _mtEventDocumentOpened.Fire
        Dim oDocument As Mindjet.MindManager.Interop.Document = f_ObjectToDocument(pSource)
        Try
            If Not oDocument Is Nothing Then
                If My.Settings.mtMapManagerEnabled Then
                    ' With confirmations off, every opened document is added without asking.
                    If My.Settings.mtMapConfirmations Then
                        ' Using disposes the dialog on every path; only an OK result adds the
                        ' document.
                        Using ifAddToDb As New Forms.MtFrmConfirmationBox
                            ifAddToDb.lblConfirmationText.Text = "Do you wish to add/update this map in Map Tracker?"
                            If ifAddToDb.ShowDialog() = DialogResult.OK Then
                                Modules.MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(oDocument)
                            Else
                                ifAddToDb.Close()
                                ifAddToDb.Dispose()
                            End If
                        End Using
                    Else
                        Modules.MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(oDocument)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing source, or one that cannot be converted to a Document, yields Nothing.
    ''' </summary>
    Friend Function f_ObjectToDocument(ByRef oObject As Object) As Mindjet.MindManager.Interop.Document
        f_ObjectToDocument = Nothing
        If Not oObject Is Nothing Then
            Try
                f_ObjectToDocument = oObject
            Catch ex As Exception
                f_ObjectToDocument = Nothing
            End Try
        End If
    End Function

    Friend Sub MtEventDeInitDocumentOpened()
        p_DestroyEvent(_mtEventDocumentOpened)
    End Sub

    Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
        If Not mEvent Is Nothing Then
            mEvent.Enabled = False
            mEvent = Nothing
        End If
    End Sub
End Module
End Namespace
