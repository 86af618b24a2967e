' Adds copies of the primary selected topic as new subtopics of its parent, all within one
' transaction. The main routine stores the document, source, parent and count in module fields and
' runs the callback through the transaction wrapper. Afterwards it clears those fields, so the
' callback works only while the main routine is running.
Option Explicit On
Imports Mindjet.MindManager.Interop
Namespace Capabilities.TopicDuplicator
Module M_TopicDuplicator
    Dim oDocument As Mindjet.MindManager.Interop.Document
    Dim oTopicSource As Mindjet.MindManager.Interop.Topic
    Dim oTopicTarget As Mindjet.MindManager.Interop.Topic

    Dim oTopicParentTopic As Mindjet.MindManager.Interop.Topic

    Dim iLoop As Decimal


    Sub TopicDuplicatorMain(ByVal i_NumberOfCopies As Decimal)
        oDocument = Connect.OMapMm.ActiveDocument
        oTopicSource = oDocument.Selection.PrimaryTopic
        oTopicParentTopic = oTopicSource.ParentTopic
        iLoop = i_NumberOfCopies

        Dim oTransactionWrapper As clsTransactionWrapper


        oTransactionWrapper = New clsTransactionWrapper("TopicDuplicator")
        oTransactionWrapper.Execute(oDocument, AddressOf p_Callback_TopicDuplicator, True, "", "")
        oTransactionWrapper.Destroy()

        oDocument = Nothing
        oTopicSource = Nothing
        oTopicTarget = Nothing
        oTopicParentTopic = Nothing
    End Sub

    Sub p_Callback_TopicDuplicator(ByVal oDocument As Mindjet.MindManager.Interop.Document)
        Try

            Dim i As Integer
            ' Convert.ToInt32 rounds the Decimal to the nearest even number, so 2.5 gives 2. A
            ' count of zero or less makes no copies.
            For i = 0 To Convert.ToInt32(iLoop) - 1

                oTopicTarget = oTopicParentTopic.AddSubTopic("Temp")
                oTopicTarget.Xml = oTopicSource.Xml

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
End Namespace
