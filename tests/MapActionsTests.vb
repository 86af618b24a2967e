Imports MAPforMindManager.Capabilities

''' <summary>
''' Each test opens a map in the test host, queues replies for any modal form with Answer before
''' triggering a command (through Click or by calling a handler directly), and then checks the map,
''' the settings, files on disk or Messages.
''' </summary>
Public Class MapActionsTests
    Inherits HostTest

    ''' <summary>
    ''' A and B start collapsed and each holds one leaf, and B1 alone carries a task with priority
    ''' 2. The relationship joins A1 to B1, so selecting A1 has an end lying under the collapsed B.
    ''' </summary>
    Private Const Rel = "<map><topic text=""C""><topic text=""A"" collapsed=""true""><topic text=""A1"" guid=""{A1}""/></topic><topic text=""B"" collapsed=""true"">" &
        "<topic text=""B1"" guid=""{B1}""><task priority=""2""/></topic></topic></topic><relation from=""{A1}"" to=""{B1}""/></map>"
    ''' <summary>
    ''' This is the root the snap tests search: each map's snaps land in a subfolder named after the
    ''' map file, for example Snaps\Plan for Plan.mmap.
    ''' </summary>
    Private Shared ReadOnly Snaps As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "My Maps", "Map Snaps")

    ' A stand-in command put in Connect's cmd_<name> and clicked.
    Private Shared Function Click(name As String) As Command
        ' The property is Shared, so reflection reads and writes it with a Nothing target. A fresh
        ' Command is stored before the click and the same object is read back, so a caller can
        ' drive it again, as the snap edit test does with DoUpdateState.
        Dim p = GetType(Connect).GetProperty("cmd_" & name)
        p.SetValue(Nothing, New Command())
        CType(p.GetValue(Nothing), Command).DoClick()
        Return CType(p.GetValue(Nothing), Command)
    End Function

    ''' <summary>
    ''' Looks a topic up by its text below the active document's central topic, so the test maps
    ''' give every topic its own text.
    ''' </summary>
    Private Function T(name As String) As Topic
        Return FindTopic(Host.ActiveDocument.CentralTopic, name)
    End Function

    <Fact>
    Public Sub AutoRelatedTopicsOpensTheOtherEnd()
        OpenMap(Rel)
        ' Starting from False lets the assertion show that the click switched the setting on.
        Settings.AutoRelationship = False
        Click("MapAutoRelatedTopics")
        Assert.True(Settings.AutoRelationship)
        ' The selection-changed handler is initialised here so that the SelectOnly calls which
        ' follow reach it.
        Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        T("A1").SelectOnly()
        ' B1, the other end of A1's relationship, sits under the collapsed B, so selecting A1 is
        ' expected to expand B.
        Assert.False(T("B").Collapsed)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AutoTaskPaneOpensForATaskTopic()
        OpenMap(Rel)
        ' Auto relationship is also turned off so that only the task behaviour responds to the
        ' selections below.
        Settings.AutoTask = False : Settings.AutoRelationship = False
        Click("MapAutoTask")
        Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        T("A1").SelectOnly()
        ' A1 has no task, so pane 3 stays hidden; B1 has a priority-2 task, so selecting it shows
        ' the pane.
        Assert.False(Host.TaskPanes(3).Visible)
        T("B1").SelectOnly()
        Assert.True(Host.TaskPanes(3).Visible)
    End Sub

    <Fact>
    Public Sub TaskPaneChooserHidesAPaneAndTheNextStartKeepsIt()
        ' The key is opened before the chooser runs so that the test can read what the chooser
        ' writes under it.
        Dim key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Olympic Limited\MAPforMindManager\Settings\TaskPaneDisplay")
        Answer(Of frmTaskPaneChooser)(Sub(f)
            ' Unticking the cell in column 1, row 1 hides the second pane, which is the False in
            ' the middle of the expected TabVisible list.
            f.DataGridView1(1, 1).Value = False
            f.btnClose.PerformClick()
        End Sub)
        Click("MapShowHideTaskPanes")
        Assert.Equal({True, False, True}, Host.TaskPanes.Select(Function(p) p.TabVisible))
        ' The chooser stores 1 or 0 under each pane's name, in the same order as the panes.
        Assert.Equal({1, 0, 1}, {"Library", "Map Parts", "Task Info"}.Select(Function(n) CInt(key.GetValue(n))))
        ' A second host instance stands for the next start. Recreating the keys and initialising
        ' the panes must read the stored 0 and keep the second pane (index 2) hidden.
        Dim host2 As New Mindjet.MindManager.Interop.Application()
        Connect.OMapMm = host2
        MMapSettings.CreateTaskPaneRegistryKeys()
        MMapSettings.InitializeTaskPanes()
        Assert.False(host2.TaskPanes(2).TabVisible)
    End Sub

    <Fact>
    Public Sub TopicPropertiesToggleTheirDisplay()
        OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""u"" name=""Cost"" value=""3""/></topic></topic></map>")
        Settings.settToggleCustomProperties = False
        Click("MapShowHideTopicProperties")
        ' With the setting starting at False, the first click hides the data container and a
        ' second click on the same command shows it again.
        Assert.False(T("A").DataContainer.Visible)
        Connect.cmd_MapShowHideTopicProperties.DoClick()
        Assert.True(T("A").DataContainer.Visible)
    End Sub

    ''' <summary>
    ''' Every topic has notes, so a font change that reached an unselected topic would show up.
    ''' </summary>
    Private Const Notes = "<map><topic text=""C""><notes text=""c""/><topic text=""A""><notes text=""a""/></topic><topic text=""B""><notes text=""b""/></topic></topic></map>"

    <Fact>
    Public Sub NotesFontGoesToTheSelectedTopics()
        OpenMap(Notes)
        T("A").SelectOnly()
        Dim font = ""
        Answer(Of Forms.FrmFontSelection)(Sub(f)
            ' The last font in the list is chosen and its name recorded, so the assertion does not
            ' hard-code a font name.
            f.cbxFont.SelectedIndex = f.cbxFont.Items.Count - 1 : font = CStr(f.cbxFont.SelectedItem)
            f.cbxSize.SelectedItem = "14"
            f.btnClose.PerformClick()
        End Sub)
        Click("MapNotesFontChangerMain")
        ' Only the selected topic A takes the chosen font and size; the unselected B still reports
        ' Segoe UI.
        Assert.Equal({font, "14", "Segoe UI"}, {T("A").Notes.Font.Name, CStr(T("A").Notes.Font.Size), T("B").Notes.Font.Name})
    End Sub

    <Fact>
    Public Sub NotesFontWithTheCentralTopicGoesToTheWholeMapAsArial12()
        OpenMap(Notes).CentralTopic.SelectOnly()
        Answer(Of Forms.FrmFontSelection)(Sub(f) f.btnClose.PerformClick())
        ' With the central topic selected, closing the form without choosing anything still sets
        ' the notes of every topic in the map to Arial 12.
        Connect._cMapNotesFontChangerMain_Click()
        Assert.All({"C", "A", "B"}, Sub(n) Assert.Equal("Arial 12", T(n).Notes.Font.Name & " " & T(n).Notes.Font.Size))
    End Sub

    <Fact>
    Public Sub LeftMapGrowsLeft()
        ' A callout N is added on C ahead of B so the test can check that the left layout keeps
        ' callouts.
        Dim doc = OpenMap(Rel.Replace("<topic text=""B""", "<callout text=""N""/><topic text=""B"""))
        Click("MapLeftMap")
        ' Exactly one SubTopicsGrowthDirection attribute may appear in the central topic's XML,
        ' and its value must be Left.
        Assert.Equal({"urn:mindjet:Left"}, Text.RegularExpressions.Regex.Matches(doc.CentralTopic.Xml, "SubTopicsGrowthDirection=""([^""]*)""").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value))
        Assert.Same(T("B1"), T("A1").Relationships(1).ConnectedObject2)
        Assert.Equal("N", doc.CentralTopic.CalloutTopics()(1).Text)
    End Sub

    ''' <summary>
    ''' First row: C is selected and made 20 percent darker, so each level takes 80 percent of its
    ''' parent's red: A and B 255×0.8=204, A1 204×0.8=163.2→163, A2 163×0.8=130.4→130, while C stays
    ''' 255. Second row: A is selected with an empty percentage and lighter chosen; C, A and B keep
    ''' 255, and A1 and A2 become 50 and 60.
    ''' </summary>
    <Theory>
    <InlineData("C", "20", True, "C A A1 A2 B", "255 204 163 130 204")>
    <InlineData("A", "", False, "C A A1 A2 B", "255 255 50 60 255")>
    Public Sub ShaderShadesBelowTheSelectionFromEachParent(selected As String, pct As String, darker As Boolean, names As String, reds As String)
        OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""><topic text=""A2""/></topic></topic><topic text=""B""/></topic></map>")
        ' Every fill starts white, so every red channel begins at 255 before shading.
        For Each n In names.Split(" "c) : T(n).FillColor.SetARGB(255, 255, 255, 255) : Next
        T(selected).SelectOnly()
        Answer(Of frmTopicShader)(Sub(f)
            f.TextBox1.Text = pct : f.RadioButton1.Checked = darker : f.RadioButton2.Checked = Not darker
            f.btnOK.PerformClick()
        End Sub)
        Click("MapMapShader")
        ' Only the red channel of each fill is compared.
        Assert.Equal(reds, String.Join(" ", names.Split(" "c).Select(Function(n) Drawing.Color.FromArgb(T(n).FillColor.Value).R)))
    End Sub

    ''' <summary>
    ''' Each "name=value" string is split, and the two parts fill {0} and {1} of an attr element in
    ''' the snap namespace. With UnlimitedSnaps False, keep sets how many snaps are retained.
    ''' </summary>
    Private Shared Function SnapAttrs(interval As String, keep As Integer) As String
        Return String.Concat({"AutoSnapEnabled=True", "AutoSnapInterval=" & interval, "SnapToClipboard=False", "CreateSnapImage=True", "IncludeComment=False",
            "UnlimitedSnaps=False", "NumberOfSnapsToKeep=" & keep}.Select(Function(a) String.Format("<attr ns=""http://OlympicMapSnap"" name=""{0}"" value=""{1}""/>", a.Split("="c))))
    End Function

    ''' <summary>
    ''' Queues a reply for the snap comment form that types the text and presses OK.
    ''' </summary>
    Private Sub Comment(text As String)
        Answer(Of F_MapSnapComments)(Sub(f)
            f.tbComments.Text = text : f.btnOK.PerformClick()
        End Sub)
    End Sub

    <Fact>
    Public Sub SnapSavesACommentedCopyAndImageThenSnapsWithoutAsking()
        ' The file is named Plan.mmap, so its snaps go to Snaps\Plan with names of the form
        ' Plan_Rev_<version>_*.mmap.
        Dim doc = OpenMap("<map><topic text=""Plan""/></map>", "Plan.mmap")
        Answer(Of Forms.FrmMapSNap)(Sub(f)
            ' This reply serves only the first snap, with image, comment and clipboard all ticked.
            f.cbxSnapImage.Checked = True : f.cbxComment.Checked = True : f.cbxSnapToClipboard.Checked = True
            f.btnSnap.PerformClick()
        End Sub)
        Comment("first draft")
        Click("MapSnap")
        ' Single requires exactly one revision-1 snap. Its image sits beside it with a .png
        ' extension, and the clipboard holds an image.
        Dim snap = Directory.GetFiles(Path.Combine(Snaps, "Plan"), "Plan_Rev_1_*.mmap").Single()
        Assert.True(File.Exists(Path.ChangeExtension(snap, ".png")) AndAlso Clipboard.ContainsImage())
        Assert.Contains("first draft", File.ReadAllText(snap))
        ' The comment is written into the snap file, but the live map gains no review comment.
        Assert.Equal(0, doc.CentralTopic.ReviewComments.Count)
        GetType(M_MapSnap).GetField("s_MapName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, "") ' a new session
        doc.Properties.Version = "2"
        ' Only the comment form is answered this time, so the second snap must proceed without
        ' showing the snap options form.
        Comment("second")
        Connect.cmd_MapSnap.DoClick()
        Assert.Contains("second", File.ReadAllText(Directory.GetFiles(Path.Combine(Snaps, "Plan"), "Plan_Rev_2_*.mmap").Single()))
        doc.Save()
        ' Saving the map after setting version 2 writes version 3 into the map file, and the
        ' folder still holds exactly the two snaps.
        Assert.Contains("version=""3""", File.ReadAllText(Path.Combine(Folder, "Plan.mmap")))
        Assert.Equal(2, Directory.GetFiles(Path.Combine(Snaps, "Plan"), "*.mmap").Length)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SnapEditRewritesTheSettingsOnly()
        ' a is the central topic's attribute set in the snap namespace, seeded with a 5-minute
        ' interval and a keep count of 6.
        Dim a = OpenMap("<map><topic text=""Edited"">" & SnapAttrs("5", 6) & "</topic></map>", "Edited.mmap").CentralTopic("http://OlympicMapSnap")
        Dim shown As Decimal
        Answer(Of Forms.FrmMapSNap)(Sub(f)
            ' Records the keep count the form loaded, which should be the stored 6.
            shown = f.nudSnapsToStore.Value
            f.cbxSnapInterval.SelectedItem = "15 Minutes" : f.cbxSnapImage.Checked = False
            f.btnSnap.PerformClick()
        End Sub)
        Dim edit = Click("MapSnapEdit"), enabled = False
        ' The form showed 6, the interval is rewritten to 15, the keep count stays 6 and the image
        ' flag becomes False.
        Assert.Equal({"6", "15", "6", "False"}, {shown.ToString(), a.GetAttributeValue("AutoSnapInterval"), a.GetAttributeValue("NumberOfSnapsToKeep"), a.GetAttributeValue("CreateSnapImage")})
        ' Editing must not take a snap, so no snap folder for the map appears.
        Assert.False(Directory.Exists(Path.Combine(Snaps, "Edited")))
        ' DoUpdateState writes into enabled: True while a document is active, False once it is
        ' closed.
        edit.DoUpdateState(enabled, False)
        Assert.True(enabled)
        Host.ActiveDocument.Close()
        edit.DoUpdateState(enabled, False)
        Assert.False(enabled)
    End Sub

    <Fact>
    Public Sub SnapFolderGoesToTheOpener()
        ' The opener writes the path it was given into this log; deleting it first stops a stale
        ' log from passing the test.
        Dim log = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        File.Delete(log)
        Click("MapSnapOpenSnapFolder")
        ' Polls up to 600 times at 50 ms, about 30 seconds, because the opener runs outside this
        ' process.
        For i = 1 To 600
            If File.Exists(log) AndAlso File.ReadAllText(log) <> "" Then Exit For Else Threading.Thread.Sleep(50)
        Next
        ' The snap root must be passed with a trailing slash.
        Assert.Equal(Snaps & "/", File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Public Sub AutoSnapTogglesAndTheTickSnapsAndPrunes()
        Settings.MS_AutoSnapEnabled = False
        ' Two clicks show that the command flips the setting each way.
        Click("MapSnapEnabled")
        Assert.True(Settings.MS_AutoSnapEnabled)
        Connect.cmd_MapSnapEnabled.DoClick()
        Assert.False(Settings.MS_AutoSnapEnabled)
        ' The map snaps every 5 minutes and keeps 2 snaps.
        Dim doc = OpenMap("<map><topic text=""Daily"">" & SnapAttrs("5", 2) & "</topic></map>", "Daily.mmap")
        Dim auto = Path.Combine(Snaps, "Daily", "Auto Snaps"), img = Path.Combine(Snaps, "Daily", "Auto Snap Images")
        ' Each folder gets two old files, and old1 is given earlier creation and write times than
        ' old2.
        For Each f In {Path.Combine(auto, "old1.mmap"), Path.Combine(auto, "old2.mmap"), Path.Combine(img, "old1.png"), Path.Combine(img, "old2.png")}
            Directory.CreateDirectory(Path.GetDirectoryName(f)) : File.WriteAllText(f, "")
            File.SetCreationTime(f, New Date(2020, 1, If(f.Contains("old1"), 1, 2))) : File.SetLastWriteTime(f, File.GetCreationTime(f))
        Next
        M_MapSnapAutoSnap.sub_CreateAutoMapSnap(doc)
        ' Worked case: each folder holds old1, old2 and the new snap, which is 3 against a keep
        ' count of 2, so old1 goes and the new Daily_Rev_ file and old2 remain. Names are cut to
        ' 10 characters and sorted.
        Assert.Equal("Daily_Rev_ Daily_Rev_ old2.mmap old2.png", String.Join(" ", Directory.GetFiles(auto).Concat(Directory.GetFiles(img)).Select(Function(f) Left(Path.GetFileName(f), 10)).OrderBy(Function(n) n)))
    End Sub

    <Fact>
    Public Sub AutoSnapAtMinute15TakesOnlyMapsWhoseIntervalDividesIt()
        OpenMap("<map><topic text=""Q"">" & SnapAttrs("15", 9) & "</topic></map>", "Quarter.mmap")
        OpenMap("<map><topic text=""T"">" & SnapAttrs("10", 9) & "</topic></map>", "Tenner.mmap")
        Dim m = GetType(M_MapSnapAutoSnap), f = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static
        ' Setting the minute counter to 15 and invoking the worker's DoWork synchronously
        ' simulates one timer tick.
        m.GetField("i_Minutes", f).SetValue(Nothing, 15)
        m.GetMethod("bgw_DoWOrk", f).Invoke(Nothing, {Nothing, Nothing})
        Assert.Single(Directory.GetFiles(Path.Combine(Snaps, "Quarter", "Auto Snaps")))
        ' 15 divides 15, so Quarter gets one auto snap. 10 does not, so Tenner gets no snap folder
        ' at all.
        Assert.False(Directory.Exists(Path.Combine(Snaps, "Tenner")))
    End Sub

    ''' <summary>
    ''' Each name is used as a setting suffix ("Ms" &amp; kind), a command suffix ("MapSweep" &amp;
    ''' kind) and a case in Has.
    ''' </summary>
    Private Shared ReadOnly Kinds As String() = {"Attachments", "Boundary", "Bullets", "CallOuts", "Formulas", "Hyperlinks", "Icons", "Images", "Notes", "Properties", "Relationships", "Resources", "Reviews", "Tasks"}
    ''' <summary>
    ''' Gives a topic at least one item of each kind, including three review comments.
    ''' </summary>
    Private Const Full = "<notes text=""n""/><icon stock=""1""/><link address=""http://x""/><attach path=""f.txt""/><image path=""p.png""/><task priority=""2"" resources=""Ann""/>" &
        "<comment text=""r""/><comment text=""r""/><comment text=""r""/><boundary shape=""1""/><prop uri=""u"" name=""Cost"" value=""1""/><formula text=""x""/><callout text=""K""/>"

    ''' <summary>
    ''' Any kind not matched by a case, Tasks among them, falls through to the task priority check.
    ''' </summary>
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

    ' The sweep map, every kind chosen, the named topics selected; gives A, B, C, D.
    Private Function SweepMap(ParamArray selected As String()) As Topic()
        For Each k In Kinds
            ' Every sweep kind is switched on, so a sweep that takes the settings removes
            ' everything.
            Settings("Ms" & k) = True
        Next
        Dim doc = OpenMap("<map><topic text=""C"" guid=""{C}""><notes text=""c""/><topic text=""• A"" guid=""{A}"">" & Full & "</topic><topic text=""• B"" guid=""{B}"">" & Full &
            "</topic><topic text=""D"" guid=""{D}""><icon stock=""1""/></topic></topic><relation from=""{A}"" to=""{B}""/><relation from=""{B}"" to=""{D}""/><relation from=""{A}"" to=""{D}""/><relation from=""{A}"" to=""{C}""/></map>")
        Dim ts = {"• A", "• B", "C", "D"}.Select(Function(n) T(n)).ToArray()
        ' Clears the selection the opened map starts with, so only the named topics are selected,
        ' or none when no names are given.
        doc.Selection.RemoveAll()
        For Each n In selected
            doc.Selection.Add(T(n))
        Next
        Return ts
    End Function

    <Fact>
    Public Sub SweepWithOneSelectedTopicSweepsTheWholeMap()
        Dim ts = SweepMap("C")
        Click("MaspSweepMain")
        ' The sweep strips the bullets from the topic texts.
        Assert.Equal({"A", "B"}, {ts(0).Text, ts(1).Text})
        ' Sweeping with only C selected clears every kind from all four topics.
        Assert.All(ts, Sub(x) Assert.Empty(Kinds.Where(Function(k) Has(x, k))))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SweepOfSeveralTopicsTakesOnlyTheChosenKinds()
        Dim ts = SweepMap("• A", "D")
        Using f As New Controls.UcMapSweepFrm()
            ' The form is disposed at once, yet the unticked Notes choice must still govern the
            ' sweep below.
            f.cbMsNotes.Checked = False
        End Using
        Connect.cMaspSweepMain_Click()
        ' Expected: A's icons gone and its notes kept, unselected B's icons kept, unselected C's
        ' notes kept, and selected D's icon gone.
        Assert.Equal({False, True, True, True, False}, {Has(ts(0), "Icons"), Has(ts(0), "Notes"), Has(ts(1), "Icons"), Has(ts(2), "Notes"), Has(ts(3), "Icons")})
    End Sub

    Public Shared ReadOnly Property KindData As IEnumerable(Of Object()) = Kinds.Select(Function(k) New Object() {k})
    <Theory, MemberData(NameOf(KindData))>
    Public Sub EachSweepCommandRemovesItsKind(kind As String)
        Dim ts = SweepMap()
        Dim sel As DocumentObject = ts(0)
        ' The callout and boundary commands act on the selected callout or boundary object rather
        ' than on the topic itself.
        If kind = "CallOuts" Then sel = ts(0).CalloutTopics()(1) Else If kind = "Boundary" Then sel = ts(0).Boundary
        Host.ActiveDocument.Selection.Add(sel)
        Click("MapSweep" & kind)
        Assert.False(Has(ts(0), kind))
        ' Only the swept kind leaves A. Another kind on A (Icons when Notes is swept) survives,
        ' and the unselected B keeps the swept kind.
        Assert.True(Has(ts(0), If(kind = "Notes", "Icons", "Notes")) AndAlso Has(ts(1), kind))
    End Sub
End Class
