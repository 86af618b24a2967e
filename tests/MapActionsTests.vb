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
    <Fact>
    Public Sub ShowHideTaskPanesHidesTheUncheckedPaneAndStoresTheChoices()
        Dim key = Registry.CurrentUser.CreateSubKey("Software\Olympic Limited\MAPforMindManager\Settings\TaskPaneDisplay")
        Answer(Of frmTaskPaneChooser)(Sub(f)
                                          f.DataGridView1(1, 1).Value = False
                                          f.btnClose.PerformClick()
                                      End Sub)
        Connect.cmd_MapShowHideTaskPanes = New Command() : Connect.cmd_MapShowHideTaskPanes.DoClick()
        Assert.Equal({True, False, True}, Host.TaskPanes.Select(Function(p) p.TabVisible).ToArray())
        Assert.Equal({1, 0, 1}, {"Library", "Map Parts", "Task Info"}.Select(Function(n) CInt(key.GetValue(n))).ToArray())
        ' On the next start the stored choice is kept and applied to the host's panes.
        Dim host2 As New Mindjet.MindManager.Interop.Application()
        Connect.OMapMm = host2
        MMapSettings.CreateTaskPaneRegistryKeys()
        MMapSettings.InitializeTaskPanes()
        Assert.False(host2.TaskPanes(2).TabVisible)
        Assert.Equal(0, CInt(key.GetValue("Map Parts")))
    End Sub

    <Fact>
    Public Sub ShowHideTopicPropertiesTogglesThePropertyDisplay()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><data type=""mmDataContainerTypeCustomProperties""/><prop uri=""u"" name=""Cost"" value=""3""/></topic><topic text=""B""/></topic></map>")
        Dim a = FindTopic(doc.CentralTopic, "A")
        Settings.settToggleCustomProperties = False
        Connect.cmd_MapShowHideTopicProperties = New Command() : Connect.cmd_MapShowHideTopicProperties.DoClick()
        Assert.False(a.DataContainer.Visible)
        Assert.True(Settings.settToggleCustomProperties)
        Connect.cmd_MapShowHideTopicProperties.DoClick()
        Assert.True(a.DataContainer.Visible)
    End Sub

    Private Const Notes As String = "<map><topic text=""C""><notes text=""c""/><topic text=""A""><notes text=""a""/></topic><topic text=""B""><notes text=""b""/></topic></topic></map>"

    <Fact>
    Public Sub EditNotesFontSetsTheFontOfTheSelectedTopicsNotes()
        Dim doc = OpenMap(Notes)
        Dim a = FindTopic(doc.CentralTopic, "A"), b = FindTopic(doc.CentralTopic, "B"), font = ""
        a.SelectOnly()
        Answer(Of Forms.FrmFontSelection)(Sub(f)
                                              f.cbxFont.SelectedIndex = f.cbxFont.Items.Count - 1 : font = CStr(f.cbxFont.SelectedItem)
                                              f.cbxSize.SelectedItem = "14"
                                              f.btnClose.PerformClick()
                                          End Sub)
        Connect.cmd_MapNotesFontChangerMain = New Command() : Connect.cmd_MapNotesFontChangerMain.DoClick()
        Assert.Equal({font, "14"}, {a.Notes.Font.Name, CStr(a.Notes.Font.Size)})
        Assert.Equal("Segoe UI", b.Notes.Font.Name)
    End Sub

    <Fact>
    Public Sub EditNotesFontWithTheCentralTopicSelectedTakesTheWholeMapAndDefaultsToArial12()
        Dim doc = OpenMap(Notes)
        doc.CentralTopic.SelectOnly()
        Answer(Of Forms.FrmFontSelection)(Sub(f) f.btnClose.PerformClick())
        Connect._cMapNotesFontChangerMain_Click()
        Assert.All(doc.Range(MmRange.mmRangeAllTopics), Sub(t) Assert.Equal("Arial 12", t.Notes.Font.Name & " " & t.Notes.Font.Size))
    End Sub

    <Fact>
    Public Sub LeftMapTurnsTheSubtopicGrowthLeft()
        Dim doc = OpenMap("<map><topic text=""C""><xml>&lt;ap:SubTopicsShape xmlns:ap=""urn:maphost:ap"" SubTopicsGrowthDirection=""urn:mindjet:Right""/&gt;</xml><topic text=""A""/></topic></map>")
        Connect.cmd_MapLeftMap = New Command() : Connect.cmd_MapLeftMap.DoClick()
        Assert.Contains("SubTopicsGrowthDirection=""urn:mindjet:Left""", doc.CentralTopic.Xml)
        Assert.Equal(MmCentralTopicGrowthDirection.mmCentralTopicGrowthDirectionMap, doc.CentralTopic.SubTopicsLayout.CentralTopicGrowthDirection)
        Assert.NotNull(FindTopic(doc.CentralTopic, "A"))
    End Sub

    <Fact>
    Public Sub MapShaderDarkensEachLevelFromItsParent()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""/></topic></topic></map>")
        doc.CentralTopic.SelectOnly()
        Answer(Of frmTopicShader)(Sub(f)
                                      f.TextBox1.Text = "20" : f.RadioButton1.Checked = True
                                      f.btnOK.PerformClick()
                                  End Sub)
        Connect.cmd_MapMapShader = New Command() : Connect.cmd_MapMapShader.DoClick()
        Assert.Equal({255, 204, 163}, {"C", "A", "A1"}.Select(Function(n) Alpha(FindTopic(doc.CentralTopic, n))).ToArray())
    End Sub

    <Fact>
    Public Sub MapShaderLightensBelowTheSelectionAndFlattensANearlyFullParent()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""><topic text=""A2""/></topic></topic><topic text=""B""/></topic></map>")
        FindTopic(doc.CentralTopic, "A").SelectOnly()
        Answer(Of frmTopicShader)(Sub(f)
                                      f.TextBox1.Text = "" : f.RadioButton2.Checked = True
                                      f.btnOK.PerformClick()
                                  End Sub)
        Connect.cMapMapShader_Click()
        Assert.Equal({255, 255, 50, 60}, {"B", "A", "A1", "A2"}.Select(Function(n) Alpha(FindTopic(doc.CentralTopic, n))).ToArray())
    End Sub
End Class
