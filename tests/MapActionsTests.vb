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
    Private Shared ReadOnly Snaps As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "My Maps", "Map Snaps")

    Private Shared Function SnapAttrs(interval As String, keep As Integer) As String
        Return String.Concat({"AutoSnapEnabled=True", "AutoSnapInterval=" & interval, "SnapToClipboard=False", "CreateSnapImage=True", "IncludeComment=False",
            "UnlimitedSnaps=False", "NumberOfSnapsToKeep=" & keep}.Select(Function(a) String.Format("<attr ns=""http://OlympicMapSnap"" name=""{0}"" value=""{1}""/>", a.Split("="c))))
    End Function

    <Fact>
    Public Sub MapSnapSavesACommentedCopyAndItsImageThenSnapsASetUpMapWithoutAsking()
        Dim doc = OpenMap("<map><topic text=""Plan""><topic text=""A""/></topic></map>", "Plan.mmap")
        Answer(Of Forms.FrmMapSNap)(Sub(f)
                                        f.cbxSnapImage.Checked = True : f.cbxComment.Checked = True : f.cbxSnapToClipboard.Checked = True
                                        f.btnSnap.PerformClick()
                                    End Sub)
        Answer(Of F_MapSnapComments)(Sub(f)
                                         f.tbComments.Text = "first draft" : f.btnOK.PerformClick()
                                     End Sub)
        Connect.cmd_MapSnap = New Command() : Connect.cmd_MapSnap.DoClick()
        Dim snap = Directory.GetFiles(Path.Combine(Snaps, "Plan"), "Plan_Rev__*.mmap").Single()
        Assert.True(File.Exists(Path.ChangeExtension(snap, ".png")))
        Assert.Contains("first draft", File.ReadAllText(snap))
        Assert.Equal(0, doc.CentralTopic.ReviewComments.Count)
        Assert.True(Clipboard.ContainsImage())
        Assert.Equal("True", doc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("IncludeComment"))
        doc.Properties.Version = "2"
        Answer(Of F_MapSnapComments)(Sub(f)
                                         f.tbComments.Text = "second" : f.btnOK.PerformClick()
                                     End Sub)
        Connect.cmd_MapSnap.DoClick()
        Assert.Contains("second", File.ReadAllText(Directory.GetFiles(Path.Combine(Snaps, "Plan"), "Plan_Rev_2_*.mmap").Single()))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub MapSnapEditRewritesTheStoredSettingsWithoutSnapping()
        Dim doc = OpenMap("<map><topic text=""Edited"">" & SnapAttrs("5", 6) & "</topic></map>", "Edited.mmap")
        Dim shown As Decimal
        Answer(Of Forms.FrmMapSNap)(Sub(f)
                                        shown = f.nudSnapsToStore.Value
                                        f.cbxSnapInterval.SelectedItem = "15 Minutes" : f.cbxSnapImage.Checked = False
                                        f.btnSnap.PerformClick()
                                    End Sub)
        Connect.cmd_MapSnapEdit = New Command() : Connect.cmd_MapSnapEdit.DoClick()
        Dim a = doc.CentralTopic("http://OlympicMapSnap")
        Assert.Equal({"6", "15", "6", "False"}, {shown.ToString(), a.GetAttributeValue("AutoSnapInterval"), a.GetAttributeValue("NumberOfSnapsToKeep"), a.GetAttributeValue("CreateSnapImage")})
        Assert.False(Directory.Exists(Path.Combine(Snaps, "Edited")))
    End Sub

    <Fact>
    Public Sub MapSnapOpenFolderHandsTheFolderToTheDesktopOpener()
        Dim log = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        File.Delete(log)
        Connect.cmd_MapSnapOpenSnapFolder = New Command() : Connect.cmd_MapSnapOpenSnapFolder.DoClick()
        For i = 1 To 100
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal(Snaps & "/", File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Public Sub AutoSnapTogglesItsSettingAndTheTickSnapsAndKeepsTheNewest()
        Settings.MS_AutoSnapEnabled = False
        Connect.cmd_MapSnapEnabled = New Command() : Connect.cmd_MapSnapEnabled.DoClick()
        Assert.True(Settings.MS_AutoSnapEnabled)
        Connect.cmd_MapSnapEnabled.DoClick()
        Assert.False(Settings.MS_AutoSnapEnabled)
        Dim doc = OpenMap("<map><topic text=""Daily"">" & SnapAttrs("5", 2) & "</topic></map>", "Daily.mmap")
        Dim auto = Path.Combine(Snaps, "Daily", "Auto Snaps"), img = Path.Combine(Snaps, "Daily", "Auto Snap Images")
        For Each f In {Path.Combine(auto, "old1.mmap"), Path.Combine(auto, "old2.mmap"), Path.Combine(img, "old1.png"), Path.Combine(img, "old2.png")}
            Directory.CreateDirectory(Path.GetDirectoryName(f)) : File.WriteAllText(f, "")
            Dim t = New Date(2020, 1, If(f.Contains("old1"), 1, 2))
            File.SetCreationTime(f, t) : File.SetLastWriteTime(f, t)
        Next
        M_MapSnapAutoSnap.sub_CreateAutoMapSnap(doc)
        Assert.Equal({"Daily_Rev__", "old2.mmap"}, Directory.GetFiles(auto).Select(Function(f) Path.GetFileName(f).Substring(0, Math.Min(11, Path.GetFileName(f).Length))).OrderBy(Function(n) n).ToArray())
        Assert.Equal(2, Directory.GetFiles(img).Length)
        Assert.False(File.Exists(Path.Combine(img, "old1.png")))
    End Sub

    <Fact>
    Public Sub AutoSnapAtMinute15SnapsOnlyTheMapsWhoseIntervalDividesIt()
        OpenMap("<map><topic text=""Q"">" & SnapAttrs("15", 9) & "</topic></map>", "Quarter.mmap")
        OpenMap("<map><topic text=""T"">" & SnapAttrs("10", 9) & "</topic></map>", "Tenner.mmap")
        Dim m = GetType(Connect).Assembly.GetType("MAPforMindManager.Capabilities.M_MapSnapAutoSnap")
        Const F = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static
        m.GetField("i_Minutes", F).SetValue(Nothing, 15)
        m.GetMethod("bgw_DoWOrk", F).Invoke(Nothing, {Nothing, Nothing})
        Assert.Single(Directory.GetFiles(Path.Combine(Snaps, "Quarter", "Auto Snaps")))
        Assert.False(Directory.Exists(Path.Combine(Snaps, "Tenner")))
    End Sub

    Private Shared ReadOnly Kinds As String() = {"Attachments", "Boundary", "Bullets", "CallOuts", "Formulas", "Hyperlinks", "Icons", "Images", "Notes", "Properties", "Relationships", "Resources", "Reviews", "Tasks"}
    Private Const Full As String = "<notes text=""n""/><icon stock=""1""/><link address=""http://x""/><attach path=""f.txt""/><image path=""p.png""/><task priority=""2"" resources=""Ann""/>" &
        "<comment text=""r""/><boundary shape=""1""/><prop uri=""u"" name=""Cost"" value=""1""/><formula text=""x""/><callout text=""K""/>"
    Private Const Sweep As String = "<map><topic text=""C""><notes text=""c""/><topic text=""• A"" guid=""{A}"">" & Full & "</topic><topic text=""• B"" guid=""{B}"">" & Full & "</topic><topic text=""D"" guid=""{D}""><icon stock=""1""/></topic></topic><relation from=""{A}"" to=""{B}""/><relation from=""{B}"" to=""{D}""/></map>"

    Private Shared Function Has(t As Topic, kind As String) As Boolean
        Select Case kind
            Case "Attachments" : Return t.Attachments.Count > 0
            Case "Boundary" : Return t.HasBoundary
            Case "Bullets" : Return t.Text.Contains("•")
            Case "CallOuts" : Return t.CalloutTopics.Count > 0
            Case "Formulas" : Return t.Formulas.Count > 0
            Case "Hyperlinks" : Return t.Hyperlinks.Count > 0
            Case "Icons" : Return t.UserIcons.Count > 0
            Case "Images" : Return t.HasImage
            Case "Notes" : Return Not t.Notes.IsEmpty
            Case "Properties" : Return t.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0
            Case "Relationships" : Return t.AllRelationships.Count > 0
            Case "Resources" : Return t.Task.Resources <> ""
            Case "Reviews" : Return t.ReviewComments.Count > 0
        End Select
        Return t.Task.Priority <> 0
    End Function

    Private Function SweepMap(ParamArray selected As String()) As Topic()
        For Each k In Kinds
            Settings("Ms" & k) = True
        Next
        Dim doc = OpenMap(Sweep)
        Dim t = {"• A", "• B", "C", "D"}.Select(Function(n) FindTopic(doc.CentralTopic, n)).ToArray()
        doc.Selection.RemoveAll()
        For Each n In selected
            doc.Selection.Add(FindTopic(doc.CentralTopic, n))
        Next
        Return t
    End Function

    <Fact>
    Public Sub MapSweepOfOneSelectedTopicSweepsTheWholeMap()
        Dim t = SweepMap("C")
        Connect.cmd_MaspSweepMain = New Command() : Connect.cmd_MaspSweepMain.DoClick()
        Assert.Equal({"A", "B"}, {t(0).Text, t(1).Text})
        Assert.All(t, Sub(x) Assert.Empty(Kinds.Where(Function(k) k <> "Properties" AndAlso Has(x, k))))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub MapSweepOfSeveralTopicsTakesOnlyTheChosenKindsFromThem()
        Dim t = SweepMap("• A", "D")
        Using f As New Controls.UcMapSweepFrm()
            f.cbMsNotes.Checked = False
        End Using
        Connect.cMaspSweepMain_Click()
        Assert.False(Settings.MsNotes)
        Assert.Equal({False, True, True, True, False}, {Has(t(0), "Icons"), Has(t(0), "Notes"), Has(t(1), "Icons"), Has(t(2), "Notes"), Has(t(3), "Icons")})
    End Sub

    <Theory>
    <InlineData("Attachments")> <InlineData("Boundary")> <InlineData("Bullets")> <InlineData("CallOuts")> <InlineData("Formulas")> <InlineData("Hyperlinks")> <InlineData("Icons")>
    <InlineData("Images")> <InlineData("Notes")> <InlineData("Properties")> <InlineData("Relationships")> <InlineData("Resources")> <InlineData("Reviews")> <InlineData("Tasks")>
    Public Sub EachSweepCommandRemovesItsKindFromTheSelection(kind As String)
        Dim t = SweepMap()
        Dim doc = Host.ActiveDocument
        Dim sel As DocumentObject = t(0)
        If kind = "CallOuts" Then sel = t(0).CalloutTopics()(1) Else If kind = "Boundary" Then sel = t(0).Boundary
        doc.Selection.Add(sel)
        Dim cmd = GetType(Connect).GetProperty("cmd_MapSweep" & kind)
        cmd.SetValue(Nothing, New Command())
        CType(cmd.GetValue(Nothing), Command).DoClick()
        Assert.False(Has(t(0), kind))
        Assert.True(Has(t(0), If(kind = "Notes", "Icons", "Notes")) AndAlso Has(t(1), kind))
    End Sub
End Class
