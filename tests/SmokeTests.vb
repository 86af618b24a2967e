Imports MAPforMindManager.Capabilities.TopicCount

Public Class SmokeTests
    Inherits HostTest

    <Fact>
    Public Sub TopicCountCountsTheSelectedTopicsDescendants()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""/></topic><topic text=""B""/></topic></map>")
        doc.CentralTopic.SelectOnly()
        Settings.SettTopicCountDisplayMessage = True
        m_TopicCount.sub_CountTopics()
        Assert.Contains("(2)", Messages.Single())
    End Sub
End Class
