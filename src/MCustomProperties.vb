' Shows or hides the data containers attached to topics of the active map, limited to
' custom-properties, custom and table containers. Both public methods follow the same pattern.
' They detach the selection-changed and modified-after event handlers, collect the matching
' containers into a list, and then set each one's Visible flag. The handlers are reattached in a
' Finally block, so they come back even when the walk or an assignment throws. Collecting first
' means no visibility is changed while the topic range is still being enumerated.
Imports Mindjet

Module MCustomProperties
    Public Sub CloseCustomProperties()
        Dim lCTopic As MindManager.Interop.Topic
        Dim lArrFinalDC As New ArrayList
        ' Handlers are detached before any edit and reattached in the reverse order in Finally, so
        ' the edits made here run with both handlers off.
        Events.MEventDocumentSelectionChanged.EventDeInitDocumentSelectionChanged()
        Events.MEventDocumentModifiedAfter.EventDeInit()
        Try
            For Each lCTopic In Connect.OMapMm.ActiveDocument.Range(MindManager.Interop.MmRange.mmRangeAllTopics, True)
                ' A topic qualifies when its container type is any of the three listed types.
                If lCTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Or lCTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustom Or lCTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeTable Then
                    Dim lCDataContainer As MindManager.Interop.DataContainer = lCTopic.DataContainer
                    lArrFinalDC.Add(lCDataContainer)
                End If
            Next
            Dim lCDataContainerObj2 As MindManager.Interop.DataContainer
            For Each lCDataContainerObj2 In lArrFinalDC
                lCDataContainerObj2.Visible = False
            Next
            ' Clearing only empties the local list. The containers keep the visibility just set.
            lArrFinalDC.Clear()
        Finally
            Events.MEventDocumentModifiedAfter.EventInit()
            Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors CloseCustomProperties step for step, except that it sets Visible to True.
    ''' </summary>
    Public Sub OpenCustomProperties()
        Dim lCTopic As MindManager.Interop.Topic
        Dim lArrFinalDC As New ArrayList
        Events.MEventDocumentSelectionChanged.EventDeInitDocumentSelectionChanged()
        Events.MEventDocumentModifiedAfter.EventDeInit()
        Try
            For Each lCTopic In Connect.OMapMm.ActiveDocument.Range(MindManager.Interop.MmRange.mmRangeAllTopics, True)
                If lCTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Or lCTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustom Or lCTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeTable Then
                    Dim lCDataContainer As MindManager.Interop.DataContainer = lCTopic.DataContainer
                    lArrFinalDC.Add(lCDataContainer)
                End If
            Next
            Dim lCDataContainerObj2 As MindManager.Interop.DataContainer
            For Each lCDataContainerObj2 In lArrFinalDC
                lCDataContainerObj2.Visible = True
            Next
            lArrFinalDC.Clear()
        Finally
            Events.MEventDocumentModifiedAfter.EventInit()
            Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        End Try
    End Sub
End Module
