' Checks that a map and a topic are ready, and counts the topics under a topic. The two Boolean
' checks tell the user what is missing in a message box and return False. F_TopicIsSelected runs
' F_DocumentIsActive first, so when no map is open the user sees only that one message. The
' descendant count starts from a topic's immediate children, then walks the subtopic tree
' recursively. It adds to the module-level i_DescendantTopicCountx, which F_CountTopicDescendants
' resets before each walk.
Namespace Helpers
Module M_Functions
#Region "SubTopic Counting"
  ''' <summary>
  ''' A running total shared by F_CountTopicDescendants and s_CountSubTopics. Because it lives at
  ''' module level, overlapping calls share one total, and calling s_CountSubTopics on its own adds
  ''' to whatever total the last call left.
  ''' </summary>
  Dim i_DescendantTopicCountx As Integer
  Dim i_ImmediateTopicCount As Integer

  Public Function F_DocumentIsActive() As Boolean
        If (Connect.OMapMm.Documents(False)).Count > 0 Then
            F_DocumentIsActive = True
        Else
            MsgBox("There is no active Map open.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP Info. - No Active Map Open!")
            F_DocumentIsActive = False
        End If
  End Function

  Public Function F_TopicIsSelected() As Boolean
    If F_DocumentIsActive() = True Then
            If Not Connect.OMapMm.ActiveDocument.Selection.IsEmpty = True Then

                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    F_TopicIsSelected = True
                Else
                    MsgBox("There is no Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP Info. - No Topic Selected!")
                    F_TopicIsSelected = False
                End If
            Else
                MsgBox("There is no Topic selected.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MAP Info. - No Topic Selected!")
                F_TopicIsSelected = False
            End If
    Else
      Return False
    End If
  End Function

  Public Function F_CountTopicImmediateChildren(ByVal oTopic As Mindjet.MindManager.Interop.Topic) As Integer
        i_ImmediateTopicCount = 0
        i_ImmediateTopicCount = (oTopic.SubTopics).Count
        F_CountTopicImmediateChildren = i_ImmediateTopicCount
  End Function

    ''' <summary>
    ''' Example: a topic has two children, the first of which has three children and the second
    ''' none. The immediate count gives 2 and the walk adds 3, so the result is 5.
    ''' </summary>
    Public Function F_CountTopicDescendants(ByRef oTopic As Mindjet.MindManager.Interop.Topic) As Integer
        i_DescendantTopicCountx = 0
        'Calls F_CountTopicImmediateChildren - which includes children that have been collapsed. Returns Integer Count (int)
        i_DescendantTopicCountx = F_CountTopicImmediateChildren(oTopic)

        'RECURSIVE SUBTOPIC COLLECTION: call Sub that collects children and checks if Each child includes children
        s_CountSubTopics(oTopic)

        'Return the value
        F_CountTopicDescendants = i_DescendantTopicCountx
    End Function

    Public Sub s_CountSubTopics(ByRef oTopic As Mindjet.MindManager.Interop.Topic)
        'Recursive Sub adds the SubTopic count of each child of oTopic, then recursively of their children etc etc

        For Each iSubTopic As Mindjet.MindManager.Interop.Topic In (oTopic.SubTopics)
            i_DescendantTopicCountx = i_DescendantTopicCountx + (iSubTopic.SubTopics(False)).Count
            s_CountSubTopics(iSubTopic)
        Next iSubTopic
    End Sub
#End Region
End Module
End Namespace
