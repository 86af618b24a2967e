Imports MAPforMindManager.Capabilities
Imports Microsoft.Win32

Public Class MapActionsTests
    Inherits HostTest

    Private Const Rel As String = "<map><topic text=""C""><topic text=""A"" guid=""{A}"" collapsed=""true""><topic text=""A1"" guid=""{A1}""/></topic>" &
        "<topic text=""B"" collapsed=""true""><topic text=""B1"" guid=""{B1}""><task priority=""2""/></topic></topic></topic><relation from=""{A1}"" to=""{B1}""/></map>"

    Private Shared Function Alpha(t As Topic) As Integer
        Return Drawing.Color.FromArgb(t.FillColor.Value).A
    End Function

    <Fact>
    Public Sub AutoViewRelatedTopicsOpensTheOtherEndOnSelection()
        Dim doc = OpenMap(Rel)
        Settings.AutoRelationship = False
        Connect.cmd_MapAutoRelatedTopics = New Command() : Connect.cmd_MapAutoRelatedTopics.DoClick()
        Assert.True(Settings.AutoRelationship)
        Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        FindTopic(doc.CentralTopic, "A1").SelectOnly()
        Assert.False(FindTopic(doc.CentralTopic, "B").Collapsed)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AutoViewTaskPaneActivatesTheTaskPaneForATaskTopic()
        Dim doc = OpenMap(Rel)
        Settings.AutoTask = False : Settings.AutoRelationship = False
        Connect.cmd_MapAutoTask = New Command() : Connect.cmd_MapAutoTask.DoClick()
        Assert.True(Settings.AutoTask)
        Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        FindTopic(doc.CentralTopic, "A1").SelectOnly()
        Assert.False(Host.TaskPanes(3).Visible)
        FindTopic(doc.CentralTopic, "B1").SelectOnly()
        Assert.True(Host.TaskPanes(3).Visible)
    End Sub
End Class
