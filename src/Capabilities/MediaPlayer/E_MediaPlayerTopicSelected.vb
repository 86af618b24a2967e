' Plays a topic's media when that topic becomes the primary selection in a MindManager document.
' The init routine registers a document event into a WithEvents field, and the Fire handler below
' reacts to it. The handler acts only when the source is a Document, the media player setting is
' on, the primary object is a topic and that topic carries the media player attribute namespace.
' The de-init routine disables the event and clears the field.
Option Explicit On
Imports Mindjet.MindManager.Interop

Namespace Capabilities.MediaPlayer
Module E_MediaPlayerTopicSelected
    Private WithEvents Evt_MediaPlayerTopicSelectedAfter As Mindjet.MindManager.Interop.Event
    Friend Sub EventInitMediaPLayerTopicSelected()
        Try

            Dim iType As Integer = 4 'mmEventDocumentSelectionChangedAfter

            ' Assigning to the WithEvents field hooks up the Fire handler below. If this call
            ' throws, the message is shown and no handler is attached.
            Evt_MediaPlayerTopicSelectedAfter = Connect.OMapMm.Events.AddDocumentEvent(iType, False, True, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub m_EventDocumentSelectionChangedAfter_Fire(ByVal eventFlag As Integer, _
            ByVal time As Mindjet.MindManager.Interop.MmEventTime, _
            ByVal pSource As Object, ByRef pExtra As Object) Handles Evt_MediaPlayerTopicSelectedAfter.Fire


        ' pSource may be a document or a view depending on the event type.
        Dim oDocument As Mindjet.MindManager.Interop.Document = f_ObjectToDocument(pSource)

        Try

            If oDocument IsNot Nothing Then
                If oDocument.Selection.PrimaryObject IsNot Nothing Then
                    If My.Settings.settMediaPlayerEnabled = True Then
                        If oDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            If oDocument.Selection.PrimaryTopic.HasAttributesNamespace(Connect.uri_MediaPlayer) Then
                                PlayMedia(oDocument.Selection.PrimaryTopic, False)
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing instead of throwing when the object is Nothing or cannot be cast to
    ''' Document, as with a view source. The handler then skips all its work.
    ''' </summary>
    Friend Function f_ObjectToDocument(ByRef oObject As Object) As Mindjet.MindManager.Interop.Document
        Dim oDocument As Mindjet.MindManager.Interop.Document = Nothing
        If oObject Is Nothing = False Then
            Try
                oDocument = CType(oObject, Mindjet.MindManager.Interop.Document)
            Catch ex As Exception
                oDocument = Nothing
            End Try
        End If
        Return oDocument
    End Function

    Friend Sub EventDeInitMediaPLayerTopicSelected()
        'Destroy local events
        p_DestroyEvent(Evt_MediaPlayerTopicSelectedAfter)
    End Sub

    ''' <summary>
    ''' ByRef lets this clear the caller's field. Disabling the event stops further firing, and
    ''' clearing a WithEvents field also detaches its handler. A second call does nothing because
    ''' the field is already Nothing.
    ''' </summary>
    Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
        If mEvent Is Nothing = False Then
            mEvent.Enabled = False
            mEvent = Nothing
        End If
    End Sub


End Module
End Namespace
