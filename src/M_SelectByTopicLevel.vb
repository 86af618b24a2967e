''' <summary>
''' Selects every visible topic at a given level. A topic finder runs from the active document's
''' central topic, and each topic it reports at that level is added to the passed document's
''' selection. SelectTopics stores the level and document in module fields for the handler, then
''' starts and stops the finder and clears the fields.
''' </summary>
Module M_SelectByTopicLevel

    Private WithEvents tf_SelectByLevel As Mindjet.MindManager.Interop.TopicFinder
    Private oActiveDocument As Mindjet.MindManager.Interop.Document
    Private iTopicLevel As Integer = 0

    Sub SelectTopics(ByRef iLevel As Integer, ByRef oDoc As Mindjet.MindManager.Interop.Document, ByRef BoolClearPrevious As Boolean)

        iTopicLevel = iLevel
        oActiveDocument = oDoc
        If BoolClearPrevious = True Then
            oActiveDocument.Selection.RemoveAll()
        End If
        tf_SelectByLevel = Connect.OMapMm.ActiveDocument.CentralTopic.NewTopicFinder
        tf_SelectByLevel.IncludeTopicTypes = 0
        tf_SelectByLevel.PassCriteria = Mindjet.MindManager.Interop.MmIteratorPassCriteria.mmIteratorPassCriteriaAll
        tf_SelectByLevel.IncludeHiddenTopics = False


        tf_SelectByLevel.Start()

        tf_SelectByLevel.Stop()

        tf_SelectByLevel = Nothing
        oActiveDocument = Nothing

    End Sub

    Public Sub TSTF_TopicFound(ByVal topic As Mindjet.MindManager.Interop.Topic) Handles tf_SelectByLevel.TopicFound

        Try

            ' Errors here are shown in a message box and are not rethrown.
            If topic.Level = iTopicLevel Then
                oActiveDocument.Selection.Add(topic)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
