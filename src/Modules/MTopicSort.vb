' Reorders the direct subtopics of one map topic by a chosen key. Each of the seven public methods
' copies those subtopics into a list, sorts the list with TopicTaskComparer set to its key, and
' then inserts the topics back under the same parent in that order. The methods differ only in the
' compare type they pass.
Imports Mindjet.MindManager.Interop
Imports System.Collections

Namespace Modules
Public Module MTopicSort

    Public Sub sortTopicText(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        ' The subtopics are copied first because inserting while enumerating the live collection
        ' would change it mid-loop; a topic with no subtopics leaves the map unchanged.
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ' ArrayList.Sort is not stable, so subtopics that compare equal may change their relative
        ' order.
        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.TopicText))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            ' Each Insert receives an existing subtopic of sortTopic, taken in ascending comparer
            ' order; the final layout depends on where Insert places the topic it receives.
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

    Public Sub sortEffort(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.Effort))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

    Public Sub sortDuration(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.Duration))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

    Public Sub sortProgress(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.Progress))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

    Public Sub sortPriority(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ' Where topics without a priority end up is decided only by TopicTaskComparer.
        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.Priority))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

    Public Sub sortStartDate(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.StartDate))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

    Public Sub sortDueDate(ByVal sortTopic As Topic)

        Dim thisdoc = Connect.OMapMm.ActiveDocument

        Dim subt As Topic

        Dim ListSubTopics As New ArrayList
        For Each subt In sortTopic.SubTopics
            ListSubTopics.Add(subt)
        Next

        ' This is the same copy, sort and reinsert pattern as sortTopicText, here keyed on the due
        ' date through the comparer.
        ListSubTopics.Sort(New TopicTaskComparer(TopicTaskCompareType.DueDate))

        Dim newtopic As Topic
        For Each newtopic In ListSubTopics
            sortTopic.AllSubTopics.Insert(newtopic)
        Next

    End Sub

End Module
End Namespace
