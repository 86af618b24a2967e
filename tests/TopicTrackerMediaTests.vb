Imports System.Reflection
Imports MAPforMindManager.Capabilities.TopicTrackerLE
Imports MAPforMindManager.Capabilities.MediaPlayer

Public Class TopicTrackerMediaTests
    Inherits HostTest

    ''' <summary>
    ''' Namespace of the attributes that tie a dashboard topic to the topic it tracks in a source
    ''' map.
    ''' </summary>
    Private Const Ttle = "http://OlympicTopicTrackerLE"
    ''' <summary>
    ''' Budget ({B1}) has the subtopic Q1, and Staff is {S1}.
    ''' </summary>
    Private Const SourceXml = "<map><topic text=""Plan""><topic text=""Budget"" guid=""{B1}""><topic text=""Q1""/></topic><topic text=""Staff"" guid=""{S1}""/></topic></map>"

    ' A dashboard map with one topic tracking guid g of the map file src (subtopics tracked or not).
    Private Function Dashboard(src As String, g As String, Optional subs As Boolean = False) As Document
        ' a builds one tracking attribute element for a name and value.
        Dim a = Function(n As String, v As String) "<attr ns=""" & Ttle & """ name=""" & n & """ value=""" & v & """/>"
        ' Old has a stale text and child, so a refresh can be seen replacing both. The map is
        ' opened as Dash.mmap.
        Return OpenMap("<map><topic text=""Dash""><topic text=""Old"">" & a("TTLESourceTopicGUID", g) & a("TTLESourceMapPath", src) &
                       a("TTLEMapPartPath", "Dash") & a("TTLETrackSourceSubTopics", subs.ToString()) & "<topic text=""stale""/></topic></topic></map>", "Dash.mmap")
    End Function

    <Fact>
    Public Sub TrackTopicPublishesAMapPartThatNamesItsSource()
        ' Giving a file name makes the map saved, which tracking requires, as the refusal test
        ' below shows.
        Dim doc = OpenMap(SourceXml, "Source.mmap")
        FindTopic(doc.CentralTopic, "Budget").SelectOnly()
        ' The folder typed here decides where the part goes: MapParts, then Dash, then a file
        ' named after the topic.
        Answer(Of F_TopicTrackerLETrackTopic)(Sub(f)
                                                  f.TextBox1.Text = "Dash"
                                                  f.btnTrack.PerformClick()
                                              End Sub)
        Connect.cmd_TopicTrackerLEMain = New Command() : Connect.cmd_TopicTrackerLEMain.DoClick()
        ' Opens the published part to check what the command wrote.
        Dim part = Host.Documents.Open(Path.Combine(Host.Path(MmDirectory.mmDirectoryMapParts), "Dash", "Budget.mmmp"))
        Dim t = FindTopic(part.CentralTopic, "Budget")
        Assert.Equal("{B1}", t(Ttle).GetAttributeValue("TTLESourceTopicGUID"))
        Assert.Equal(doc.FullName, t(Ttle).GetAttributeValue("TTLESourceMapPath"))
        ' Index 1 is the first subtopic, so Q1 was published under Budget.
        Assert.Equal("Q1", t.SubTopics(False)(1).Text)
        Assert.True(t.ContainsControlStripType("cs_RefreshTrackedTopic"))
        ' The chosen folder is kept in settings.
        Assert.Equal("Dash", Settings.SettTopicTrackerLEFolder)
    End Sub

    <Fact>
    Public Sub TrackingIsRefusedForATrackedTopicAndAnUnsavedMap()
        ' No map is open yet and nothing is selected, which gives the first message.
        Connect.CTopicTrackerLEMain_Click()
        Dim dash = Dashboard("x.mmap", "{B1}")
        FindTopic(dash.CentralTopic, "Old").SelectOnly()
        ' Old already carries tracking attributes, so it is refused.
        Connect.CTopicTrackerLEMain_Click()
        ' A new map has never been saved. Calling Sub_TrackTopic directly with folder Dash gives
        ' the third message.
        Host.Documents.Add().CentralTopic.SelectOnly()
        M_TopicTrackerLE.Sub_TrackTopic(True, "Dash")
        Assert.Equal({"There is no Topic selected!", "The selected Topic is already a tracked Topic!", "You must save the Map before you can track a Topic!"}, Messages)
    End Sub

    <Fact>
    Public Sub UpdateMapRefreshesEveryTrackedTopicFromItsSource()
        ' The source is only written to disk, not opened. The update must read it and must not
        ' leave it open, as the last assertion checks.
        Dim src = WriteFile("Source.mmap", SourceXml)
        Dim dash = Dashboard(src, "{B1}")
        Dim gone = FindTopic(dash.CentralTopic, "Dash").AddSubTopic("Gone")
        ' Gone copies Old's tracking attributes but points at {XX}, which the source lacks, so its
        ' refresh finds no topic.
        gone.Xml = FindTopic(dash.CentralTopic, "Old").Xml.Replace("{B1}", "{XX}")
        Connect.cmd_TopicTrackerLEUpdateMap = New Command() : Connect.cmd_TopicTrackerLEUpdateMap.DoClick()
        ' Old is replaced by Budget. With subtopic tracking off, the stale child goes and Q1 is
        ' not brought in.
        Dim t = dash.CentralTopic.SubTopics(False)(1)
        Assert.Equal("Budget", t.Text)
        Assert.Equal(0, t.SubTopics(False).Count)
        Assert.True(t.ContainsControlStripType("cs_RefreshTrackedTopic"))
        Assert.True(gone.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected"))
        Assert.DoesNotContain(Host.AllDocuments.Cast(Of Document), Function(d) d.FullName = src)
        ' The refresh progress form, shown on its own, closes with OK.
        Using refresh As New F_TopicTrackerLERefresh
            Assert.Equal(DialogResult.OK, refresh.ShowDialog())
        End Using
    End Sub

    <Fact>
    Public Sub AMapPartInsertedIntoAMapIsRefreshedFromItsSource()
        Dim src = WriteFile("Source.mmap", SourceXml)
        ' Tracks Staff with subtopic tracking on.
        Dim dash = Dashboard(src, "{S1}", True)
        E_TopicTrackerLEMapPartAdded.EventInit()
        Dim t = dash.CentralTopic.SubTopics(False)(1)
        ' Calls the host's non-public Raise through reflection to fire the event for t, as
        ' inserting a part would.
        Host.GetType().GetMethod("Raise", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Host, {1, False, t})
        Assert.Equal("Staff", t.Text)
        Assert.Equal(src, t(Ttle).GetAttributeValue("TTLESourceMapPath"))
        ' The dashboard stays the active document although the source was read.
        Assert.Same(dash, Host.ActiveDocument)
    End Sub

    <Fact>
    Public Sub ControlStripCommandsUpdateOpenAndClearATrackedTopic()
        Dim src = WriteFile("Source.mmap", SourceXml)
        Dim dash = Dashboard(src, "{B1}", True)
        M_TopicTrackeLEControlStrips.InitialiseTopicTrackerLEControlStrips()
        ' Registering the strips adds the disconnected type as well.
        Assert.True(Host.ControlStripTypeRegistry.Types.ContainsKey("cs_RefreshTrackedTopicDisconnected"))
        Dim t = dash.CentralTopic.SubTopics(False)(1)
        t.SelectOnly()
        ' With subtopics tracked, the refresh brings Q1 under the topic.
        M_TopicTrackeLEControlStrips.cmd_UpdateMap.DoClick()
        Assert.Equal("Q1", t.SubTopics(False)(1).Text)
        ' The source title changes, and the context update picks up "Budget: v2".
        WriteFile("Source.mmap", SourceXml.Replace("Budget", "Budget: v2"))
        M_TopicTrackeLEControlStrips.cmd_UpdateContext.DoClick()
        Assert.Equal("Budget: v2", t.Text)
        M_TopicTrackeLEControlStrips.cmd_OpenSourceMap.DoClick()
        Assert.Equal(src, Host.ActiveDocument.FullName)
        dash.Activate()
        ' The part's file name has ":" replaced by "-", so "Budget: v2" gives "Budget- v2.mmmp".
        ' Clearing deletes that file and removes the topic.
        Dim part = WriteFile(Path.Combine(Host.Path(MmDirectory.mmDirectoryMapParts), "Dash", "Budget- v2.mmmp"), "<map/>")
        M_TopicTrackeLEControlStrips.cmd_ClearTrackedTopic.DoClick()
        Assert.False(File.Exists(part))
        Assert.Equal(0, dash.CentralTopic.SubTopics(False).Count)
    End Sub

    <Fact>
    Public Sub UpdatingATopicWhoseSourceIsGoneMarksItDisconnected()
        ' The path points at a file that is never written.
        Dim dash = Dashboard(Path.Combine(Folder, "missing.mmap"), "{B1}")
        Dim t = dash.CentralTopic.SubTopics(False)(1)
        ' The text stays Old, and the strip changes from refresh to disconnected.
        M_TopicTrackerLE.sub_UpdateTrackedTopics(t)
        Assert.Equal("Old", t.Text)
        Assert.True(t.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected"))
        Assert.False(t.ContainsControlStripType("cs_RefreshTrackedTopic"))
    End Sub

    <Fact>
    Public Sub NewVideoTopicTagsTheTopicAndEditReadsItBack()
        Dim doc = OpenMap("<map><topic text=""Talks""><topic text=""Keynote""/></topic></map>")
        Dim t = FindTopic(doc.CentralTopic, "Keynote")
        t.SelectOnly()
        ' Choosing the URL option records YouTubeTopicNotes as False and keeps the info URL.
        Answer(Of F_MediaPlayerNewTopic)(Sub(f)
                                             f.txtVideoID.Text = "abc123XYZ"
                                             f.rbDisplayUrl.Checked = True
                                             f.txtUrl.Text = "http://127.0.0.1/info"
                                             f.btnInsert.PerformClick()
                                         End Sub)
        Connect.cmd_MediaPlayerTopic = New Command() : Connect.cmd_MediaPlayerTopic.DoClick()
        Assert.Equal("abc123XYZ", t(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeVideoID"))
        Assert.Equal("False", t(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicNotes"))
        Assert.True(t.ContainsControlStripType("cs_MediaPlayer"))
        ' The task pane and control strips are set up before their commands are clicked.
        M_MediaPlayerTaskPane.InitialiseMediaPlayerTaskPane()
        M_MediaPlayerControlStrips.InitialiseMediaPlayerControlStrips()
        M_MediaPlayerControlStrips.cmd_MediaPlayerPlay.DoClick()
        ' Play builds the watch URL from the stored ID with autoplay=1.
        Assert.EndsWith("?v=abc123XYZ&autoplay=1", M_MediaPlayerTaskPane.s_MediaPlayerUrl)
        Assert.Equal("http://127.0.0.1/info", M_MediaPlayerTaskPane.s_MediaPlayerInfoUrl)
        Dim seen As String() = Nothing
        ' Edit reopens the same dialog filled from the topic, with the button reading Update. The
        ' handler records what it sees and closes it.
        Answer(Of F_MediaPlayerNewTopic)(Sub(f)
                                             ' The And gives True only when the URL option is
                                             ' checked and its box is enabled.
                                             seen = {f.txtVideoID.Text, f.txtUrl.Text, f.btnInsert.Text, CStr(f.rbDisplayUrl.Checked And f.txtUrl.Enabled)}
                                             f.btnClose.PerformClick()
                                         End Sub)
        M_MediaPlayerControlStrips.cmd_MediaPlayerEdit.DoClick()
        Assert.Equal({"abc123XYZ", "http://127.0.0.1/info", "Update", "True"}, seen)
    End Sub

    <Fact>
    Public Sub WithAutoViewOnSelectingAVideoTopicPlaysIt()
        Dim doc = OpenMap("<map><topic text=""Talks""><topic text=""Keynote""><notes text=""Slides at 5""/>" &
                          "<attr ns=""" & Connect.uri_MediaPlayer & """ name=""YouTubeVideoID"" value=""abc123XYZ""/>" &
                          "<attr ns=""" & Connect.uri_MediaPlayer & """ name=""AutoPlay"" value=""True""/></topic><topic text=""Plain""/></topic></map>")
        Settings.settMediaPlayerEnabled = False
        ' The auto-view command turns the setting from False to True.
        Connect.cmd_MediaPlayerAutoViewEnabled = New Command() : Connect.cmd_MediaPlayerAutoViewEnabled.DoClick()
        Assert.True(Settings.settMediaPlayerEnabled)
        M_MediaPlayerTaskPane.InitialiseMediaPlayerTaskPane()
        E_MediaPlayerTopicSelected.EventInitMediaPLayerTopicSelected()
        ' The URL is cleared so the test can tell whether a selection set it.
        M_MediaPlayerTaskPane.s_MediaPlayerUrl = ""
        ' The resource path sits under the test folder and ends with a separator.
        M_MediaPlayerTaskPane.s_MediaPlayerResourcePath = Path.Combine(Folder, "MediaPlayer") & Path.DirectorySeparatorChar
        ' Plain has no video attributes, so selecting it leaves the URL empty.
        FindTopic(doc.CentralTopic, "Plain").SelectOnly()
        Assert.Equal("", M_MediaPlayerTaskPane.s_MediaPlayerUrl)
        ' Keynote carries AutoPlay True, so selecting it plays at once and shows the pane. The
        ' handler is removed right after.
        FindTopic(doc.CentralTopic, "Keynote").SelectOnly()
        E_MediaPlayerTopicSelected.EventDeInitMediaPLayerTopicSelected()
        Assert.Equal(Connect.url_YouTubeVideoTopicBrowser2DefaultUrl & "?v=abc123XYZ&autoplay=1", M_MediaPlayerTaskPane.s_MediaPlayerUrl)
        Assert.True(M_MediaPlayerTaskPane.tp_MediaPlayerTaskPane.Visible)
        ' The info URL is a file written into the resource path that holds the topic's notes.
        Assert.Contains("Slides at 5", File.ReadAllText(M_MediaPlayerTaskPane.s_MediaPlayerInfoUrl))
        ' Clearing empties the resource folder of files.
        M_MediaPlayerTaskPane.sub_ClearResourceDirectory()
        Assert.Empty(Directory.GetFiles(M_MediaPlayerTaskPane.s_MediaPlayerResourcePath))
    End Sub

    <Fact>
    Public Sub InsertViewerLinksAddsTheDownloadTopics()
        Dim doc = OpenMap("<map><topic text=""Talks""/></map>")
        doc.CentralTopic.SelectOnly()
        ' Adds under the selected central topic a collapsed topic holding 9 download links.
        Connect.cmd_MediaPlayerInsertReaderTopic = New Command() : Connect.cmd_MediaPlayerInsertReaderTopic.DoClick()
        Dim links = doc.CentralTopic.SubTopics(False)(1)
        Assert.True(links.Collapsed)
        Assert.Equal(9, links.SubTopics(False).Count)
        ' The first link's address ends with the x86 archive name.
        Assert.EndsWith("x86_MM2018.zip", links.SubTopics(False)(1).Hyperlinks(1).Address)
    End Sub
End Class
