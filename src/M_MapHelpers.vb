' Small map utilities. One strips characters that the platform forbids in file names. One reports
' whether any document is open. One reports whether the active map has at least one topic whose
' data container is a custom-properties container.
Imports Mindjet

Module M_MapHelpers
    Function F_RemoveInvalidFileNameChars(ByVal UserInput As String) As String
        Dim InvalidChars() As Char = System.IO.Path.GetInvalidFileNameChars
        Dim Character As Char
        For Each Character In InvalidChars
            ' On Windows, "a:b?.txt" becomes "ab.txt".
            UserInput = UserInput.Replace(Character, "")
        Next
        Return UserInput
    End Function
    Public Function F_MapOpen() As Boolean
        If Connect.OMapMm.Documents.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function F_PropertyMapOpen() As Boolean
        Dim L_FoundProperties As Boolean = False
        If Connect.OMapMm.Documents.Count > 0 Then
            ' The walk stops at the first custom-properties topic found. The result is False when
            ' no documents are open or no topic matches.
            For Each MmTopic As MindManager.Interop.Topic In Connect.OMapMm.ActiveDocument.Range(MindManager.Interop.MmRange.mmRangeAllTopics, False)
                If MmTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    L_FoundProperties = True
                    Exit For
                End If
            Next
            Return L_FoundProperties
        Else
            Return L_FoundProperties
        End If
    End Function

End Module
