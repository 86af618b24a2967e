Imports System.Drawing
Imports MAPforMindManager.Forms

''' <summary>Linking, math and map tools J41-J51, each run from its command on a map written here.</summary>
Public Class LinkingTests
    Inherits HostTest

    Private Function Sel(doc As Document, ParamArray texts As String()) As Topic
        doc.Selection.RemoveAll()
        For Each s In texts
            doc.Selection.Add(FindTopic(doc.CentralTopic, s))
        Next
        Return doc.Selection.PrimaryTopic
    End Function

    Private Shared Function Addresses(t As Topic) As String()
        Return t.Hyperlinks.Select(Function(h) h.Address).ToArray()
    End Function

    Private Function AttachedText(t As Topic, i As Integer) As String
        Dim p = Path.Combine(Folder, "read-" & Guid.NewGuid().ToString("N"))
        t.Attachments.Item(i).SaveAs(p)
        Return File.ReadAllText(p)
    End Function

    <Fact>
    Public Sub SplitterMakesASubTopicPerLinkAndAttachmentAndRollUpBringsThemBack()
        Directory.CreateDirectory(Connect.str_GeneralTempFolder)
        WriteFile("doc.txt", "hello")
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><link address=""http://h.example/x"" title=""X""/><link address=""/srv/b.txt"" title=""B""/><attach path=""doc.txt""/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        Answer(Of F_LinkSplitter)(Sub(f)
                                      f.cbxAttachments.Checked = True : f.cbxRemoveOriginals.Checked = True
                                      f.btnSplit.PerformClick()
                                  End Sub)
        Connect.cmd_LinkSplitter = New Command() : Connect.cmd_LinkSplitter.DoClick()
        Assert.Equal({"X", "B", "doc.txt"}, a.SubTopics.Select(Function(t) t.Text))
        Assert.Equal({"/srv/b.txt"}, Addresses(a.SubTopics.Item(2)))
        Assert.Equal("hello", AttachedText(a.SubTopics.Item(3), 1))
        Assert.Equal(0, a.Hyperlinks.Count + a.Attachments.Count)
        Answer(Of F_LinkRollUp)(Sub(f)
                                    Assert.False(f.cbxAttachments.Checked)
                                    f.cbxAttachments.Checked = True : f.cbxRemoveOriginals.Checked = True
                                    f.btnRollUp.PerformClick()
                                End Sub)
        Connect.cmd_LinkRollUp = New Command() : Connect.cmd_LinkRollUp.DoClick()
        Assert.Equal({"http://h.example/x", "/srv/b.txt"}, Addresses(a))
        Assert.Equal("X", a.Hyperlinks.Item(1).Title)
        Assert.Equal("hello", AttachedText(a, 1))
        Assert.All(a.SubTopics, Sub(t) Assert.Equal(0, t.Hyperlinks.Count + t.Attachments.Count))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub HyperlinkToAttachmentAttachesTheLinkedFileAndDropsTheLink()
        Dim p = WriteFile("notes.txt", "n1")
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><link address=""" & p & """/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        MessageAnswer = DialogResult.No
        Connect.cmd_MapHyperlinksToAttachments = New Command() : Connect.cmd_MapHyperlinksToAttachments.DoClick()
        Assert.Equal("notes.txt", a.Attachments.Item(1).FileName)
        Assert.Equal("n1", AttachedText(a, 1))
        Assert.Equal(0, a.Hyperlinks.Count)
    End Sub

    <Theory>
    <InlineData("http://h.example/f.txt", "You must select a local file")>
    <InlineData("/nowhere/f.txt", "The file cannot be found")>
    Public Sub HyperlinkToAttachmentStopsAtAWebLinkOrAMissingFile(address As String, message As String)
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><link address=""" & address & """/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        Connect.cmd_MapHyperlinksToAttachments = New Command() : Connect.cmd_MapHyperlinksToAttachments.DoClick()
        Assert.Contains(Messages, Function(m) m.StartsWith(message))
        Assert.Equal({0, 1}, {a.Attachments.Count, a.Hyperlinks.Count})
    End Sub

    <Fact>
    Public Sub LinkedMapRollUpAttachesEveryLinkedMapAndRestoresTheSubMaps()
        Dim leaf = WriteFile("Leaf.mmap", "<map><topic text=""Leaf""/></map>")
        Dim subMap = WriteFile("Sub.mmap", "<map><topic text=""S""><topic text=""S1""><link address=""" & leaf & """/></topic></topic></map>")
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><link address=""" & subMap & """/></topic></topic></map>")
        MessageAnswer = DialogResult.Yes
        Connect.cmd_LinkedMapRollUp = New Command() : Connect.cmd_LinkedMapRollUp.DoClick()
        Assert.Contains(Messages, Function(m) m.StartsWith("The Map has now been updated"))
        Dim a = FindTopic(doc.CentralTopic, "A")
        Assert.Equal("Sub.mmap", a.Attachments.Item(1).FileName)
        Dim copy = Path.Combine(Folder, "copy", "Sub.mmap")
        Directory.CreateDirectory(Path.GetDirectoryName(copy))
        a.Attachments.Item(1).SaveAs(copy)
        Assert.Equal("Leaf.mmap", FindTopic(Host.Documents.Open(copy).CentralTopic, "S1").Attachments.Item(1).FileName)
        Assert.Equal(0, FindTopic(Host.Documents.Open(subMap).CentralTopic, "S1").Attachments.Count)
    End Sub

    <Fact>
    Public Sub MultiFileLinkerLinksAndAttachesTheChosenTypesOfTheTopicsFolder()
        Dim d = Path.Combine(Folder, "D")
        For Each n In {"a.txt", "b.pdf", "c.png"}
            WriteFile(Path.Combine("D", n), n)
        Next
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><link address=""" & d & """/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        Answer(Of FrmMultiFileLinker)(Sub(f)
                                          Assert.True(f.rbFolder.Checked)
                                          f.rbBoth.Checked = True : f.cbAllFiles.Checked = False : f.cbTxt.Checked = True : f.cbPdf.Checked = True
                                          f.btnLinkFiles.PerformClick()
                                      End Sub)
        Connect.cmd_MultiFileLinker = New Command() : Connect.cmd_MultiFileLinker.DoClick()
        Assert.Equal({"a.txt", "b.pdf"}, a.Attachments.Select(Function(x) x.FileName).OrderBy(Function(s) s))
        Assert.Contains(Addresses(a).Single(), {Path.Combine("D", "a.txt"), Path.Combine("D", "b.pdf")})
    End Sub

    <Fact>
    Public Sub MultiFileLinkerOverwritesAnAttachmentOfTheSameName()
        Dim d = Path.Combine(Folder, "D")
        WriteFile("a.txt", "old") : WriteFile(Path.Combine("D", "a.txt"), "new") : WriteFile(Path.Combine("D", "b.txt"), "b")
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><link address=""" & d & """/><attach path=""a.txt""/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        Answer(Of FrmMultiFileLinker)(Sub(f)
                                          f.rbAttachment.Checked = True : f.cbOverwriteExisting.Checked = True
                                          f.btnLinkFiles.PerformClick()
                                      End Sub)
        Connect.cmd_MultiFileLinker = New Command() : Connect.cmd_MultiFileLinker.DoClick()
        Assert.Equal({"a.txt", "b.txt"}, a.Attachments.Select(Function(x) x.FileName).OrderBy(Function(s) s))
        Assert.Equal("new", AttachedText(a, a.Attachments.ToList().FindIndex(Function(x) x.FileName = "a.txt") + 1))
    End Sub

    <Theory>
    <InlineData("C:\Docs\a.pdf", 3, "file:///C:/Docs/a.pdf#page=3")>
    <InlineData("C:\Docs\a.pdf", 0, "file:///C:/Docs/a.pdf")>
    <InlineData("https://h.example/x.PDF", 0, "https://h.example/x.PDF#page=0")>
    Public Sub LinkToPdfPageAddsALinkThatOpensThePage(pdf As String, page As Integer, expected As String)
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/></topic></map>")
        Dim a = Sel(doc, "A")
        Answer(Of Capabilities.PdfLinkToPage.F_PdfLinkToPage)(Sub(f)
                                                                  f.txtPdfPath.Text = pdf : f.NumericUpDown1.Value = page
                                                                  f.btnLink.PerformClick()
                                                              End Sub)
        Connect.cmd_PdfLinkToPage = New Command() : Connect.cmd_PdfLinkToPage.DoClick()
        Assert.Equal({expected}, Addresses(a))
    End Sub

    Private Function MarkedMap(xml As String) As Document
        Connect.str_LinkedMapIconSignature = Host.Utilities.GetCustomIconSignature(Connect.str_MapAppPath & "\Images\MAP_LinkedMap_32.png")
        Return OpenMap(xml.Replace("MARK", "<icon custom=""" & Connect.str_LinkedMapIconSignature & """/>"))
    End Function

    <Fact>
    Public Sub SendToLinkedMapsMovesEachMarkedBranchIntoAMapSavedBesideTheSource()
        Dim doc = MarkedMap("<map><topic text=""C""><topic text=""A/1"">MARK<topic text=""A1""/><topic text=""A2""/></topic><topic text=""B""/></topic></map>")
        Answer(Of frmOptions)(Sub(f)
                                  Assert.Contains("(1)", f.Label1.Text)
                                  f.rbCentralTopic.Checked = True : f.cbCreateLink.Checked = True : f.cbDeleteTopics.Checked = True
                                  f.btnSendTo.PerformClick()
                              End Sub)
        Connect.cmd_MapSendToLinkedMaps = New Command() : Connect.cmd_MapSendToLinkedMaps.DoClick()
        Dim a = FindTopic(doc.CentralTopic, "A/1")
        Dim target = Path.Combine(Folder, "A1.mmap")
        Assert.Equal(0, a.SubTopics.Count + a.Icons.Count)
        Assert.Equal(Folder & "\A1.mmap", a.Hyperlinks.Item(1).Address)
        Host.Documents.Cast(Of Document).First(Function(x) x.FullName = target).Close()
        Dim linked = Host.Documents.Open(target).CentralTopic
        Assert.Equal({"A/1", "A1", "A2"}, {linked.Text, linked.SubTopics.Item(1).Text, linked.SubTopics.Item(2).Text})
        Assert.Equal(Folder & "\Test.mmap", linked.Hyperlinks.Item(1).Address)
        Assert.Equal({"end"}, Messages)
    End Sub

    <Theory>
    <InlineData("<topic text=""A"">MARK<topic text=""A1"">MARK</topic></topic>", "One of the selected topics contains a sub topic")>
    <InlineData("<topic text=""A""/>", "This map has no Topics marked")>
    Public Sub SendToLinkedMapsRefusesNestedOrMissingMarkers(branch As String, message As String)
        MarkedMap("<map><topic text=""C"">" & branch & "</topic></map>")
        Connect.cmd_MapSendToLinkedMaps = New Command() : Connect.cmd_MapSendToLinkedMaps.DoClick()
        Assert.StartsWith(message, Messages.Single())
        Assert.Equal({"Test.mmap"}, Directory.GetFiles(Folder, "*.mmap").Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub TopicLinkerLinksTwoSelectedTopicsToEachOther()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/><topic text=""B""/></topic></map>")
        Sel(doc, "A", "B")
        Connect.cmd_MapTopicLinker = New Command() : Connect.cmd_MapTopicLinker.DoClick()
        Dim a = FindTopic(doc.CentralTopic, "A"), b = FindTopic(doc.CentralTopic, "B")
        Assert.Equal(b.Guid, a.Hyperlinks.Single().TopicBookmarkGuid)
        Assert.Equal(a.Guid, b.Hyperlinks.Single().TopicBookmarkGuid)
    End Sub

    <Fact>
    Public Sub SumOfTopicsShowsTheTotalAndAddsItAsAFloatingTopic()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""10""/><topic text=""2.5""/><topic text=""7.25""/></topic></map>")
        Sel(doc, "10", "2.5", "7.25")
        Answer(Of frmTT)(Sub(f)
                             Assert.Equal("19.75", f.Label2.Text)
                             f.RadioButton2.Checked = True : f.btnOK.PerformClick()
                         End Sub)
        Connect.cmd_MapSumOfTopics = New Command() : Connect.cmd_MapSumOfTopics.DoClick()
        Assert.Empty(Messages)
        Assert.Equal("The total for all selected Topics is:19.75", doc.FloatingTopics.Single().Text)
    End Sub

    <Theory>
    <InlineData("10", "", "You must select at least two")>
    <InlineData("10", "abc", "One of the selected Topics contains non-numerical")>
    Public Sub SumOfTopicsRefusesTooFewOrNonNumericTopics(first As String, second As String, message As String)
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""10""/><topic text=""abc""/></topic></map>")
        Sel(doc, {first, second}.Where(Function(s) s <> "").ToArray())
        Connect.cmd_MapSumOfTopics = New Command() : Connect.cmd_MapSumOfTopics.DoClick()
        Assert.StartsWith(message, Messages.Single())
        Assert.Equal(0, doc.FloatingTopics.Count)
    End Sub

    <Fact>
    Public Sub TopicCalculatorInsertsTheResultAsASubTopic()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""16""/></topic></map>")
        Dim t = Sel(doc, "16")
        Answer(Of frmTcalc)(Sub(f)
                                f.TextBox1.Text = "4" : f.ComboBox1.SelectedIndex = 2
                                f.RadioButton4.Checked = True : f.btnInsert.PerformClick()
                            End Sub)
        Connect.cmd_MapTopicCalculator = New Command() : Connect.cmd_MapTopicCalculator.DoClick()
        Assert.Equal("64.00", t.SubTopics.Single().Text)
    End Sub

    <Fact>
    Public Sub TopicCalculatorConvertsUnitsIntoACallout()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""10""/></topic></map>")
        Dim t = Sel(doc, "10")
        Answer(Of frmTcalc)(Sub(f)
                                f.RadioButton2.Checked = True : f.ComboBox2.SelectedIndex = 3
                                Assert.Equal("10 ft = 3.0480 m", f.Label4.Text)
                                f.RadioButton5.Checked = True : f.btnInsert.PerformClick()
                            End Sub)
        Connect.cmd_MapTopicCalculator = New Command() : Connect.cmd_MapTopicCalculator.DoClick()
        Assert.Equal("3.0480 m", t.CalloutTopics.Single().Text)
    End Sub

    ''' <summary>Mono starts a program named without a folder (the stand-ins on PATH) only from the working directory.</summary>
    Private Shared Sub InTools(run As Action)
        Dim cwd = Environment.CurrentDirectory
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("PATH").Split(":"c).First(Function(p) File.Exists(Path.Combine(p, "charmap.exe")))
        Try
            run()
        Finally
            Environment.CurrentDirectory = cwd
        End Try
    End Sub

    ''' <summary>This test process's children started after before was taken, once each has run program exe.</summary>
    Private Shared Function Started(before As List(Of Integer), exe As String) As List(Of Process)
        Dim me_ = Process.GetCurrentProcess().Id.ToString()
        Dim kids = Process.GetProcesses().Where(Function(p) Not before.Contains(p.Id) AndAlso File.Exists("/proc/" & p.Id & "/stat") AndAlso File.ReadAllText("/proc/" & p.Id & "/stat").Split(")"c).Last().Split(" "c)(2) = me_).ToList()
        Threading.SpinWait.SpinUntil(Function() kids.All(Function(p) p.HasExited OrElse File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(exe)), 3000)
        Return kids
    End Function

    <Fact>
    Public Sub CharacterMapStartsCharmap()
        Dim before = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        OpenMap("<map><topic text=""C""/></map>")
        InTools(Sub()
                    Connect.cmd_CharacterMap = New Command() : Connect.cmd_CharacterMap.DoClick()
                End Sub)
        Dim cm = Started(before, "charmap.exe")
        Dim runs = cm.Count(Function(p) Not p.HasExited AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("charmap.exe"))
        For Each p In cm
            p.Kill() : p.WaitForExit(1000)
        Next
        Assert.Equal({1, 1}, {cm.Count, runs})
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ImageExtractorSavesTopicImagesAndIconsAndOpensTheFolder()
        Using b As New Bitmap(20, 10)
            b.Save(Path.Combine(Folder, "pic.png"), Imaging.ImageFormat.Png)
        End Using
        Dim outDir = Path.Combine(Folder, "out")
        Directory.CreateDirectory(outDir)
        Settings.SettImgExtractorPath = outDir
        OpenMap("<map><topic text=""C""><topic text=""A""><image path=""pic.png""/></topic><topic text=""B""><icon stock=""mmStockIconPadlockLocked""/><icon custom=""sig""/></topic></topic></map>")
        Answer(Of Capabilities.ImageExtractor.F_ImageExtractor)(Sub(f)
                                                                    f.rbBoth.Checked = True : f.cbxOpenOnExtraction.Checked = True
                                                                    f.btnExtract.PerformClick()
                                                                End Sub)
        Dim before = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        InTools(Sub()
                    Connect.cmd_ImageExtractor = New Command() : Connect.cmd_ImageExtractor.DoClick()
                End Sub)
        For Each p In Started(before, "xdg-open")
            p.WaitForExit(5000)
        Next
        Dim images = Directory.GetFiles(Path.Combine(outDir, "ImageExtractor", "Images"))
        Using img = Drawing.Image.FromFile(images.Single())
            Assert.Equal(New Size(20, 10), img.Size)
        End Using
        Assert.Equal(2, Directory.GetFiles(Path.Combine(outDir, "ImageExtractor", "Icons")).Length)
        Assert.Equal({"Extraction complete!"}, Messages)
        Assert.EndsWith("ImageExtractor", File.ReadAllLines(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")).Last())
    End Sub
End Class
