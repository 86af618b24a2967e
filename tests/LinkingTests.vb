Imports System.Drawing
Imports MAPforMindManager.Forms

''' <summary>Linking, math and map tools, each run from its command on a map written here.</summary>
Public Class LinkingTests
    Inherits HostTest

    ''' <summary>Opens a map whose central topic C holds topics; selects the topics named.</summary>
    Private Function Map(topics As String, ParamArray sel As String()) As Document
        ' C wraps the given XML; the selection is cleared first so only the named topics end up
        ' selected, in the order given.
        Dim doc = OpenMap("<map><topic text=""C"">" & topics & "</topic></map>")
        doc.Selection.RemoveAll()
        For Each s In sel
            doc.Selection.Add(FindTopic(doc.CentralTopic, s))
        Next
        Return doc
    End Function

    Private Function MapA(topics As String) As Topic
        ' For maps where A is the single selected topic; returns A.
        Return Map(topics, "A").Selection.PrimaryTopic
    End Function

    Private Shared Function Links(t As Topic) As String()
        Return t.Hyperlinks.Select(Function(h) h.Address).ToArray()
    End Function

    Private Shared Function Attached(t As Topic) As String()
        ' Sorted so comparisons ignore attachment order.
        Return t.Attachments.Select(Function(x) x.FileName).OrderBy(Function(s) s).ToArray()
    End Function

    Private Function AttachedText(t As Topic, name As String) As String
        ' A fresh file name per call, so two reads in one test never collide.
        Dim p = Path.Combine(Folder, "read-" & Guid.NewGuid().ToString("N"))
        t.Attachments.First(Function(x) x.FileName = name).SaveAs(p)
        Return File.ReadAllText(p)
    End Function

    <Fact>
    Public Sub SplitterMakesASubTopicPerLinkAndAttachmentAndRollUpBringsThemBack()
        Directory.CreateDirectory(Connect.str_GeneralTempFolder)
        WriteFile("doc.txt", "hello")
        ' A has a web link, a file link and one attachment.
        Dim a = MapA("<topic text=""A""><link address=""http://h.example/x"" title=""X""/><link address=""/srv/b.txt"" title=""B""/><attach path=""doc.txt""/></topic>")
        Answer(Of F_LinkSplitter)(Sub(f)
            ' With attachments included and originals removed, each link and attachment gets its
            ' own sub topic and leaves A.
            f.cbxAttachments.Checked = True : f.cbxRemoveOriginals.Checked = True : f.btnSplit.PerformClick()
        End Sub)
        Connect.cmd_LinkSplitter = New Command() : Connect.cmd_LinkSplitter.DoClick()
        ' Sub topics follow source order: the two links by title, then the attachment by file
        ' name.
        Assert.Equal({"X", "B", "doc.txt"}, a.SubTopics.Select(Function(t) t.Text))
        ' Item is 1-based, so Item(3) is the doc.txt topic; its attachment keeps the content.
        Assert.Equal("hello", AttachedText(a.SubTopics.Item(3), "doc.txt"))
        Assert.Equal(0, a.Hyperlinks.Count + a.Attachments.Count)
        Answer(Of F_LinkRollUp)(Sub(f)
            ' Roll-up opens with attachments unchecked, so the test turns it on.
            Assert.False(f.cbxAttachments.Checked)
            f.cbxAttachments.Checked = True : f.cbxRemoveOriginals.Checked = True : f.btnRollUp.PerformClick()
        End Sub)
        Connect.cmd_LinkRollUp = New Command() : Connect.cmd_LinkRollUp.DoClick()
        ' The links return to A in their first order, and the attachment content survives the
        ' round trip.
        Assert.Equal({"http://h.example/x", "/srv/b.txt"}, Links(a))
        Assert.Equal("hello", AttachedText(a, "doc.txt"))
        Assert.All(a.SubTopics, Sub(t) Assert.Equal(0, t.Hyperlinks.Count + t.Attachments.Count))
        Assert.Empty(Messages)
    End Sub

    <Theory>
    <InlineData("notes.txt", "Would you like to keep")>
    <InlineData("http://h.example/f.txt", "You must select a local file")>
    <InlineData("/nowhere/f.txt", "The file cannot be found")>
    Public Sub HyperlinkToAttachmentAttachesLocalFilesOnly(address As String, message As String)
        ' Only this case makes a real file; WriteFile gives its full path, which becomes the link.
        If address = "notes.txt" Then address = WriteFile(address, "n1")
        Dim a = MapA("<topic text=""A""><link address=""" & address & """/></topic>")
        ' No answers the keep question, so the link goes once the file is attached.
        MessageAnswer = DialogResult.No
        Connect.cmd_MapHyperlinksToAttachments = New Command() : Connect.cmd_MapHyperlinksToAttachments.DoClick()
        Assert.StartsWith(message, Messages.Last())
        ' Only an existing local file is attached; a web address or missing file leaves A with no
        ' attachment and its link.
        Assert.Equal(If(message.StartsWith("Would"), {"notes.txt"}, {}), Attached(a))
        Assert.Equal(If(message.StartsWith("Would"), 0, 1), a.Hyperlinks.Count)
    End Sub

    <Fact>
    Public Sub LinkedMapRollUpAttachesEveryLinkedMapAndRestoresTheSubMaps()
        Dim leaf = WriteFile("Leaf.mmap", "<map><topic text=""Leaf""/></map>")
        ' Sub.mmap links to Leaf.mmap from S1, so the roll-up must go two levels deep.
        Dim subMap = WriteFile("Sub.mmap", "<map><topic text=""S""><topic text=""S1""><link address=""" & leaf & """/></topic></topic></map>")
        Dim doc = Map("<topic text=""A""><link address=""" & subMap & """/></topic>")
        ' Yes answers the roll-up's question; the last message then confirms the update.
        MessageAnswer = DialogResult.Yes
        Connect.cmd_LinkedMapRollUp = New Command() : Connect.cmd_LinkedMapRollUp.DoClick()
        Assert.StartsWith("The Map has now been updated", Messages.Last())
        Dim a = FindTopic(doc.CentralTopic, "A"), copy = Path.Combine(Folder, "copy", "Sub.mmap")
        Directory.CreateDirectory(Path.GetDirectoryName(copy))
        ' The attachment saved out is the rolled-up Sub.mmap, whose S1 now carries Leaf.mmap.
        a.Attachments.Single().SaveAs(copy)
        Assert.Equal({"Leaf.mmap"}, Attached(FindTopic(Host.Documents.Open(copy).CentralTopic, "S1")))
        ' The Sub.mmap on disk keeps S1 without attachments.
        Assert.Empty(Attached(FindTopic(Host.Documents.Open(subMap).CentralTopic, "S1")))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub MultiFileLinkerLinksTheTopicsFolderAndOverwritesSameNames(overwrite As Boolean)
        ' a.txt with content old is already attached to A, so D/a.txt clashes with it by name.
        WriteFile("a.txt", "old")
        For Each n In {"a.txt", "b.pdf", "c.png"}
            ' Each file in D holds its own name as content.
            WriteFile(Path.Combine("D", n), n)
        Next
        Dim a = MapA("<topic text=""A""><link address=""" & Path.Combine(Folder, "D") & """/><attach path=""a.txt""/></topic>")
        Answer(Of FrmMultiFileLinker)(Sub(f)
            Assert.True(f.rbFolder.Checked)
            ' Links and attachments, .txt and .pdf only, so c.png is skipped.
            f.rbBoth.Checked = True : f.cbAllFiles.Checked = False : f.cbTxt.Checked = True : f.cbPdf.Checked = True : f.cbOverwriteExisting.Checked = overwrite
            f.btnLinkFiles.PerformClick()
        End Sub)
        Connect.cmd_MultiFileLinker = New Command() : Connect.cmd_MultiFileLinker.DoClick()
        ' Without overwrite the folder link stays first; either way the file links follow as b.pdf
        ' then a.txt, as relative paths.
        Assert.Equal(If(overwrite, New String() {}, {Path.Combine(Folder, "D")}).Concat({Path.Combine("D", "b.pdf"), Path.Combine("D", "a.txt")}), Links(a))
        Assert.Equal(If(overwrite, {"a.txt", "b.pdf"}, {"a.txt", "a.txt", "b.pdf"}), Attached(a))
        ' AttachedText reads the first a.txt, which still holds old when both copies are kept.
        Assert.Equal(If(overwrite, "a.txt", "old"), AttachedText(a, "a.txt"))
    End Sub

    <Theory>
    <InlineData("C:\Docs\a.pdf", 3, "file:///C:/Docs/a.pdf#page=3")>
    <InlineData("C:\Docs\a.pdf", 0, "file:///C:/Docs/a.pdf")>
    <InlineData("https://h.example/x.PDF", 0, "https://h.example/x.PDF#page=0")>
    Public Sub LinkToPdfPageAddsALinkThatOpensThePage(pdf As String, page As Integer, expected As String)
        Dim a = MapA("<topic text=""A""/>")
        Answer(Of Capabilities.PdfLinkToPage.F_PdfLinkToPage)(Sub(f)
            f.txtPdfPath.Text = pdf : f.NumericUpDown1.Value = page : f.btnLink.PerformClick()
        End Sub)
        Connect.cmd_PdfLinkToPage = New Command() : Connect.cmd_PdfLinkToPage.DoClick()
        Assert.Equal({expected}, Links(a))
    End Sub

    Private Function Marked(topics As String) As Document
        ' The linked-map icon's signature is stored on Connect first; MARK in the XML becomes that
        ' icon, marking the topic to send.
        Connect.str_LinkedMapIconSignature = Host.Utilities.GetCustomIconSignature(Connect.str_MapAppPath & "\Images\MAP_LinkedMap_32.png")
        Dim doc = Map(topics.Replace("MARK", "<icon custom=""" & Connect.str_LinkedMapIconSignature & """/>"))
        Connect.cmd_MapSendToLinkedMaps = New Command() : Connect.cmd_MapSendToLinkedMaps.DoClick()
        Return doc
    End Function

    <Fact>
    Public Sub SendToLinkedMapsMovesEachMarkedBranchIntoAMapSavedBesideTheSource()
        Answer(Of frmOptions)(Sub(f)
            ' The form shows (1) with one topic marked.
            Assert.Contains("(1)", f.Label1.Text)
            f.rbCentralTopic.Checked = True : f.cbCreateLink.Checked = True : f.cbDeleteTopics.Checked = True : f.btnSendTo.PerformClick()
        End Sub)
        ' A1.mmap already exists, so "A/1", which loses its slash to give A1, is saved as A1
        ' (2).mmap instead; the kept file stays untouched.
        Dim kept = WriteFile("A1.mmap", "<map><topic text=""Kept""/></map>")
        Dim a = FindTopic(Marked("<topic text=""A/1"">MARK<topic text=""A1""/><topic text=""A2""/></topic><topic text=""B""/>").CentralTopic, "A/1")
        Dim target = Path.Combine(Folder, "A1 (2).mmap")
        ' The sub topics and the marker icon both leave A.
        Assert.Equal(0, a.SubTopics.Count + a.Icons.Count)
        ' The expected link joins Folder and the name with a backslash, as the add-in writes it.
        Assert.Equal({Folder & "\A1 (2).mmap"}, Links(a))
        Assert.Contains("Kept", File.ReadAllText(kept))
        ' The new map is still open in the host, so it is closed and reopened from disk to check
        ' what was saved.
        Host.Documents.First(Function(x) x.FullName = target).Close()
        Dim linked = Host.Documents.Open(target).CentralTopic
        Assert.Equal({"A/1", "A1", "A2"}, {linked.Text, linked.SubTopics.Item(1).Text, linked.SubTopics.Item(2).Text})
        ' The linked map links back to the source map Test.mmap.
        Assert.Equal({Folder & "\Test.mmap"}, Links(linked))
        Assert.Equal({"end"}, Messages)
    End Sub

    <Theory>
    <InlineData("<topic text=""A"">MARK<topic text=""A1"">MARK</topic></topic>", "One of the selected topics contains a sub topic")>
    <InlineData("<topic text=""A""/>", "This map has no Topics marked")>
    Public Sub SendToLinkedMapsRefusesNestedOrMissingMarkers(topics As String, message As String)
        Marked(topics)
        Assert.StartsWith(message, Messages.Single())
        ' Either refusal writes no map: Test.mmap stays the only .mmap in the folder.
        Assert.Equal({Path.Combine(Folder, "Test.mmap")}, Directory.GetFiles(Folder, "*.mmap"))
    End Sub

    <Fact>
    Public Sub TopicLinkerLinksTwoSelectedTopicsToEachOther()
        ' Both topics are selected, A first.
        Dim doc = Map("<topic text=""A""/><topic text=""B""/>", "A", "B")
        Connect.cmd_MapTopicLinker = New Command() : Connect.cmd_MapTopicLinker.DoClick()
        Dim a = FindTopic(doc.CentralTopic, "A"), b = FindTopic(doc.CentralTopic, "B")
        ' Each topic links to the other through a bookmark holding its guid.
        Assert.Equal({b.Guid, a.Guid}, {a.Hyperlinks.Single().TopicBookmarkGuid, b.Hyperlinks.Single().TopicBookmarkGuid})
    End Sub

    <Theory>
    <InlineData("10|2.5|7.25", "")>
    <InlineData("10", "You must select at least two")>
    <InlineData("10|abc", "One of the selected Topics contains non-numerical")>
    Public Sub SumOfTopicsAddsTheTotalAsAFloatingTopicOrRefuses(sel As String, message As String)
        ' sel names the selected topics; the valid case sums 10 + 2.5 + 7.25 = 19.75.
        Dim doc = Map("<topic text=""10""/><topic text=""2.5""/><topic text=""7.25""/><topic text=""abc""/>", sel.Split("|"c))
        Answer(Of frmTT)(Sub(f)
            Assert.Equal("19.75", f.Label2.Text)
            ' RadioButton2 makes the total a floating topic.
            f.RadioButton2.Checked = True : f.btnOK.PerformClick()
        End Sub)
        Connect.cmd_MapSumOfTopics = New Command() : Connect.cmd_MapSumOfTopics.DoClick()
        ' StartsWith with an empty expected text passes for any messages, so the valid case rests
        ' on the floating-topic check below.
        Assert.StartsWith(message, String.Join("", Messages))
        Assert.Equal(If(message = "", {"The total for all selected Topics is:19.75"}, {}), doc.FloatingTopics.Select(Function(t) t.Text))
    End Sub

    <Theory>
    <InlineData("16", 0, 2, "64.00", False)>
    <InlineData("10", 1, 3, "3.0480 m", True)>
    Public Sub TopicCalculatorInsertsTheResultAsASubTopicOrCallout(value As String, mode As Integer, op As Integer, expected As String, callout As Boolean)
        ' The one selected topic, holding value, is the operand.
        Dim t = Map("<topic text=""" & value & """/>", value).Selection.PrimaryTopic
        Answer(Of frmTcalc)(Sub(f)
            f.TextBox1.Text = "4"
            ' mode 0 picks from ComboBox1; otherwise RadioButton2 switches to ComboBox2. E.g. 16
            ' with index 2 of ComboBox1 and 4 gives 64.00.
            If mode = 0 Then f.ComboBox1.SelectedIndex = op Else f.RadioButton2.Checked = True : f.ComboBox2.SelectedIndex = op
            If callout Then f.RadioButton5.Checked = True Else f.RadioButton4.Checked = True
            f.btnInsert.PerformClick()
        End Sub)
        Connect.cmd_MapTopicCalculator = New Command() : Connect.cmd_MapTopicCalculator.DoClick()
        Assert.Equal(expected, If(callout, t.CalloutTopics, t.SubTopics).Single().Text)
    End Sub

    ''' <summary>Clicks cmd; gives the child processes started, once each runs exe.</summary>
    Private Shared Function ChildProcessesOf(cmd As Command, exe As String) As List(Of Process)
        ' Ids before the click, so only processes that appear afterwards count.
        Dim before = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        cmd.DoClick()
        Dim id = Process.GetCurrentProcess().Id.ToString()
        ' After the last ')' of /proc/<id>/stat come the state and the parent id, e.g. "1234
        ' (mono) S 987 ..." gives " S 987 ...", which splits to "", "S", "987", so index 2 is the
        ' parent; splitting on ')' skips names that hold spaces.
        Dim kids = Process.GetProcesses().Where(Function(p) Not before.Contains(p.Id) AndAlso File.Exists("/proc/" & p.Id & "/stat") AndAlso File.ReadAllText("/proc/" & p.Id & "/stat").Split(")"c).Last().Split(" "c)(2) = id).ToList()
        ' Waits up to 3 s until each child has exited or its command line names exe, since a newly
        ' forked child may still show its parent's command line.
        Threading.SpinWait.SpinUntil(Function() kids.All(Function(p) p.HasExited OrElse File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(exe)), 3000)
        ' Returned even after a timeout; callers check the command line themselves.
        Return kids
    End Function

    <Fact>
    Public Sub CharacterMapStartsCharmap()
        Map("")
        Connect.cmd_CharacterMap = New Command()
        ' Single also checks that exactly one child is started.
        Dim p = ChildProcessesOf(Connect.cmd_CharacterMap, "charmap.exe").Single()
        Dim line = File.ReadAllText("/proc/" & p.Id & "/cmdline")
        ' Killed before the asserts so a failing assert does not leave it running.
        p.Kill() : p.WaitForExit(1000)
        Assert.Contains("charmap.exe", line)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ImageExtractorSavesTopicImagesAndIconsAndOpensTheFolder()
        Using b As New Bitmap(20, 10)
            b.Save(Path.Combine(Folder, "pic.png"), Imaging.ImageFormat.Png)
        End Using
        Dim outDir = Path.Combine(Folder, "out")
        Directory.CreateDirectory(outDir)
        ' The output root comes from this setting; results go under out/ImageExtractor.
        Settings.SettImgExtractorPath = outDir
        ' One topic image and two icons, one stock and one custom, to extract.
        Map("<topic text=""A""><image path=""pic.png""/></topic><topic text=""B""><icon stock=""mmStockIconPadlockLocked""/><icon custom=""sig""/></topic>")
        Answer(Of Capabilities.ImageExtractor.F_ImageExtractor)(Sub(f)
            f.rbBoth.Checked = True : f.cbxOpenOnExtraction.Checked = True : f.btnExtract.PerformClick()
        End Sub)
        Connect.cmd_ImageExtractor = New Command()
        ' Waiting for the opener runs lets the log be read once they have written it.
        For Each p In ChildProcessesOf(Connect.cmd_ImageExtractor, "xdg-open")
            p.WaitForExit(30000)
        Next
        Using img = Drawing.Image.FromFile(Directory.GetFiles(Path.Combine(outDir, "ImageExtractor", "Images")).Single())
            Assert.Equal(New Size(20, 10), img.Size)
        End Using
        Assert.Equal(2, Directory.GetFiles(Path.Combine(outDir, "ImageExtractor", "Icons")).Length)
        Assert.Equal({"Extraction complete!"}, Messages)
        ' The last logged line is the folder that was opened.
        Assert.Equal(Path.Combine(outDir, "ImageExtractor"), File.ReadAllLines(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")).Last())
        ' A second extraction adds another image file beside the first rather than replacing it.
        Capabilities.ImageExtractor.M_ImageExtractor.sub_Extraction()
        Assert.Equal(2, Directory.GetFiles(Path.Combine(outDir, "ImageExtractor", "Images")).Length)
    End Sub
End Class
