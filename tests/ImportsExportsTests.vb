Imports System.Drawing
Imports System.Reflection
Imports MAPforMindManager.Capabilities.GoogleSearchPlus
Imports MAPforMindManager.Capabilities.OutMap
Imports Outlook = Microsoft.Office.Interop.Outlook

' Outlook Mail Map, Google Search Plus, Image Export (folder, Word, PowerPoint), QuickPDF.
Public Class ImportsExportsTests
    Inherits HostTest

    ''' <summary>
    ''' Central topic C with Alpha {A} and Beta {B}; the slide elements refer to those guids, so
    ''' exports give two slides named Alpha and Beta, in that order.
    ''' </summary>
    Private Const SlideMap = "<map><topic text=""C""><topic text=""Alpha"" guid=""{A}""><topic text=""A1""/></topic><topic text=""Beta"" guid=""{B}""/></topic><slide topic=""{A}""/><slide topic=""{B}""/></map>"

    ' Answers the next file or folder dialog (Mono's own dialog form) with the path, then presses its OK button.
    Private Sub AnswerDialog(target As String)
        ' Answer(Of Form) catches the dialog's own form; its private owner field leads back to the
        ' dialog object, whose private controls are then filled and clicked.
        Answer(Of Form)(Sub(f)
                            Dim bf = BindingFlags.NonPublic Or BindingFlags.Instance
                            Dim dlg = f.GetType().GetField("owner", bf).GetValue(f)
                            If TypeOf dlg Is FolderBrowserDialog Then
                                DirectCast(dlg, FolderBrowserDialog).SelectedPath = target
                                ' okButton is declared on FolderBrowserDialog, so it is read
                                ' through that type.
                                DirectCast(GetType(FolderBrowserDialog).GetField("okButton", bf).GetValue(dlg), Button).PerformClick()
                            Else
                                ' fileNameComboBox and openSaveButton are declared on FileDialog,
                                ' so reading them through GetType(FileDialog) works for both open
                                ' and save dialogs.
                                DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(dlg), ComboBox).Text = target
                                DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(dlg), Button).PerformClick()
                            End If
                        End Sub)
    End Sub

    ' The add-in's temp folders, made as the start makes them (which adds only one missing folder once Contoso exists).
    Private Shared Sub TempFolders()
        ' Call is needed in VB to run a method on a New expression; the Connect instance is
        ' dropped right after.
        Call New Connect().CheckRequiredDirectoriesExist()
        For Each d In {Connect.str_GeneralTempFolder, Connect.str_ImageExportPath}
            ' The paths use backslashes; turning them into / makes real nested folders on this
            ' Unix host, and CreateDirectory does nothing for a folder that already exists.
            Directory.CreateDirectory(d.Replace("\", "/"))
        Next
    End Sub

    ' Whether the opener stand-in (a process of its own) has logged the path.
    Private Shared Function Opened(target As String) As Boolean
        Dim log = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        ' The opener runs as its own process, so the line may appear after the click returns;
        ' SpinUntil polls for up to 30 s and gives False if the path never shows.
        Return Threading.SpinWait.SpinUntil(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains(target), 30000)
    End Function

    Private Function Mail(folder As String, name As String, from As String, subject As String, Optional attachment As String = Nothing) As String
        ' A MIME mail with a text part and, when an attachment name is given, a second part naming
        ' that file; the body's leading spaces and <b> tags let the tests check how notes are
        ' cleaned.
        Return WriteFile(Path.Combine("Mail", folder, name), "From: " & from & vbCrLf & "To: bob@example.org" & vbCrLf & "Subject: " & subject & vbCrLf &
            "Date: Mon, 6 May 2024 10:00:00 +0000" & vbCrLf & "Content-Type: multipart/mixed; boundary=""XX""" & vbCrLf & vbCrLf &
            "--XX" & vbCrLf & "Content-Type: text/plain" & vbCrLf & vbCrLf & "Hello Bob," & vbCrLf & vbCrLf & "  see the <b>figures</b>." & vbCrLf &
            If(attachment Is Nothing, "", "--XX" & vbCrLf & "Content-Type: text/plain; name=""" & attachment & """" & vbCrLf & vbCrLf & "1,2,3" & vbCrLf) & "--XX--" & vbCrLf)
    End Function

    Private Function ImportMail(all As Boolean) As Topic
        ' Mail is read from this folder; Inbox and Inbox/Archive under it become the mail folders
        ' shown in the form.
        Outlook.Application.MailFolder = Path.Combine(Folder, "Mail")
        Mail("Inbox", "a.eml", """Ann Lee"" <ann@example.org>", "Budget review", "figures.txt")
        ' A sender with no display name and a subject over forty characters, which the import cuts
        ' to 37 characters plus "...", 40 in all.
        Mail("Inbox", "b.eml", "noreply@example.org", "A subject that runs well past forty characters")
        Mail("Inbox/Archive", "c.eml", "ann@example.org", "Old news")
        TempFolders()
        Dim doc = OpenMap("<map><topic text=""Mail""/></map>")
        Answer(Of F_OutMap)(Sub(f)
                                ' Nodes(0).Nodes(0) is the first folder under the tree's root,
                                ' Inbox here.
                                Dim inbox = f.TreeView1.Nodes(0).Nodes(0)
                                f.TreeView1.SelectedNode = inbox
                                ' Setting SelectedNode raises no node click; OnNodeMouseClick is
                                ' protected, so it is invoked by reflection to run the form's
                                ' handler as a real left click would.
                                GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TreeView1, {New TreeNodeMouseClickEventArgs(inbox, MouseButtons.Left, 1, 0, 0)})
                                ' all sets every import option at once, giving the full import and
                                ' the subject-only import.
                                For Each c In {f.cbxAttachMsg, f.cbxIncludeAttachments, f.cbxIncludeReturnAddress, f.cbxIncludeTopicNotes, f.cbxRecursive, f.cbxProperties}
                                    c.Checked = all
                                Next
                                f.btnImport.PerformClick()
                            End Sub)
        Connect.cmd_OutMap = New Command() : Connect.cmd_OutMap.DoClick()
        ' The chosen folder arrives as a topic named Inbox under the central topic.
        Return FindTopic(doc.CentralTopic, "Inbox")
    End Function

    <Fact>
    Public Sub OutlookMailMapImportsTheChosenFolderAsTopics()
        Dim inbox = ImportMail(True)
        Dim a = FindTopic(inbox, "Budget review")
        ' The two Inbox mails come first, then the Archive subfolder; Old news is found further
        ' down under Archive.
        Assert.Equal({"Budget review", "A subject that runs well past forty c...", "Archive"}, inbox.SubTopics.Cast(Of Topic).Select(Function(t) t.Text))
        ' The From: property keeps only the display name, without quotes or address.
        Assert.Equal("Ann Lee", a.DataContainer.CustomProperties.CustomPropertyCollection.Cast(Of CustomProperty).First(Function(p) p.CustomPropertyName = "From:").Value)
        Assert.Equal("mailto:ann@example.org", a.Hyperlink.Address)
        ' Notes hold the subject line, then the body with leading spaces trimmed and the <b> tags
        ' gone, ending in a blank line.
        Assert.Equal("Budget review" & vbCrLf & "Hello Bob," & vbCrLf & "see the figures." & vbCrLf & vbCrLf, a.Notes.Text)
        ' The whole mail is attached as a .msg file whose name is not fixed, so only its extension
        ' is compared, then figures.txt.
        Assert.Equal({".msg", "figures.txt"}, a.Attachments.Cast(Of Attachment).Select(Function(x) If(x.FileName.EndsWith(".msg"), ".msg", x.FileName)))
        Assert.False(FindTopic(inbox, "A subject that runs well past forty c...").HasHyperlink)
        Assert.True(FindTopic(inbox, "Archive").Collapsed)
        Assert.NotNull(FindTopic(inbox, "Old news"))
        ' Nothing is left behind in the general temp folder after the import.
        Assert.Empty(Directory.GetFiles(Connect.str_GeneralTempFolder.Replace("\", "/")))
    End Sub

    <Fact>
    Public Sub OutlookMailMapWithOptionsOffImportsSubjectsOnly()
        Dim inbox = ImportMail(False)
        Dim a = FindTopic(inbox, "Budget review")
        ' Only the two Inbox mails: with the options off, Archive is not brought in.
        Assert.Equal(2, inbox.SubTopics.Count)
        Assert.False(a.HasHyperlink)
        Assert.Equal("", a.Notes.Text)
        Assert.Equal(0, a.Attachments.Count)
    End Sub

    Private Function Search(todaysDate As String, quota As Integer, Optional results As Integer = 10) As Topic
        ' The query words r&d, mind and mapping are all in a.html, b.txt and each p file; a.html
        ' scores 5 (mind three times), and so does b.txt (mapping three times, its first line
        ' counted as title and text).
        WriteFile("web/a.html", "<html><title>Mind maps</title><body>R&D: mind mapping with topics, mind maps everywhere.</body></html>")
        WriteFile("web/b.txt", "Mapping notes" & vbLf & "mind mapping tips for R&D")
        ' Each p file scores 3; equal scores keep the server's ordinal file order, so two-digit
        ' names put p01 to p10 in page order, whereas p10 would sort before p2.
        For i = 1 To 10
            WriteFile("web/p" & i.ToString("00") & ".txt", "Page " & i & vbLf & "R&D mind mapping")
        Next
        ' c.html holds none of the query words, so it is never a hit.
        WriteFile("web/c.html", "<title>Other</title>unrelated")
        Dim server As New WebServer.LoopbackServer(Path.Combine(Folder, "web"))
        ' Start ends with a slash, so this gives <base>customsearch/v1?, the path the server
        ' answers with search JSON.
        Settings.settCustomSearchUrl = server.Start() & "customsearch/v1?"
        ' Any key and engine id will do; the loopback server does not read them.
        Settings.settGoogleApiKey = "key" : Settings.settCustomSearchEngineId = "engine"
        Settings.settTodaysDate = todaysDate : Settings.settQuota = quota
        Dim doc = OpenMap("<map><topic text=""R&amp;D mind mapping""/></map>")
        doc.CentralTopic.SelectOnly()
        Answer(Of frm_GoogleWebSearch)(Sub(f)
                                           ' Checked so each hit carries the "Returned on:" label
                                           ' and the GSP marker checked in the first test.
                                           f.cbxDateResult.Checked = True
                                           f.NoOfResults.Value = results
                                           f.btnSearch.PerformClick()
                                       End Sub)
        Connect.cmd_GoogleSearchPlus = New Command() : Connect.cmd_GoogleSearchPlus.DoClick()
        ' The results are already in the map once the click returns, so the server can stop here.
        server.Stop()
        Return doc.CentralTopic
    End Function

    <Fact>
    Public Sub GoogleSearchPlusAddsTheHitsAsLinkedTopicsWithTheDatedMarker()
        ' A stale empty date with 7 used and 12 results wanted.
        Dim results = FindTopic(Search("", 7, 12), "Google Results")
        Dim label = "Returned on: " & Date.Now.ToShortDateString
        ' a.html and b.txt tie at 5 and come first in file order, then Page 1 to Page 10 at 3
        ' each.
        Assert.Equal({"Mind maps", "Mapping notes"}.Concat(Enumerable.Range(1, 10).Select(Function(i) "Page " & i)), results.SubTopics.Cast(Of Topic).Select(Function(t) t.Text))
        Dim hit = FindTopic(results, "Mind maps")
        ' Hyperlinks is 1-based; the link ends with the page's path under the served folder.
        Assert.EndsWith("/a.html", hit.Hyperlinks(1).Address)
        Assert.Contains("mind mapping with topics", hit.Notes.Text)
        ' TextLabels(1) is the first label, carrying today's short date.
        Assert.Equal(label, FindTopic(results, "Mapping notes").TextLabels(1).Name)
        Assert.Equal(label, Host.ActiveDocument.MapMarkerGroups.Cast(Of MapMarkerGroup).Single(Function(g) g.Name = "GSP").Single().Label)
        ' 12 results with a stale date leave the quota at 2, whereas the theory below ends at 1
        ' with the default 10 results.
        Assert.Equal(2, Settings.settQuota)
    End Sub

    <Theory>
    <InlineData("01/01/2000", 50, 1)>
    <InlineData(Nothing, 100, 100)>
    Public Sub GoogleSearchPlusQuotaStartsAgainEachDayAndStopsCountingAt100(day As String, quota As Integer, expected As Integer)
        ' Nothing stands for today's date, so the day has not changed since the quota was counted.
        Search(If(day, Date.Today.ToShortDateString), quota)
        ' A date from another day restarts the quota, which ends at 1; today at 100 leaves it at
        ' 100.
        Assert.Equal(expected, Settings.settQuota)
        Assert.Equal(Date.Today.ToShortDateString, Settings.settTodaysDate)
    End Sub

    <Fact>
    Public Sub ImageExportWritesEachSlideAsAnImageIntoTheChosenFolder()
        Dim target = Path.Combine(Folder, "images")
        ' The target folder must exist before the folder dialog picks it.
        Directory.CreateDirectory(target)
        TempFolders()
        OpenMap(SlideMap)
        AnswerDialog(target)
        ' Yes answers the export's question; the folder then reaches the opener, as checked at the
        ' end.
        MessageAnswer = DialogResult.Yes
        Connect.cmd_MapImageExport = New Command() : Connect.cmd_MapImageExport.DoClick()
        ' A PowerPoint export after it works in the temp folder and leaves the chosen folder's files.
        MessageAnswer = DialogResult.No
        ' The PowerPoint deck is written under this folder as Presentation1 with slides.txt.
        Microsoft.Office.Interop.PowerPoint.Application.SaveFolder = Folder
        Connect.cmd_MapImageExportPowerPoint = New Command() : Connect.cmd_MapImageExportPowerPoint.DoClick()
        Assert.True(File.Exists(Path.Combine(Folder, "Presentation1", "slides.txt")))
        ' Slide files are numbered from 101 with the topic text; the later PowerPoint run leaves
        ' only these two in target.
        Assert.Equal({"101-Alpha.bmp", "102-Beta.bmp"}, Directory.GetFiles(target).Select(AddressOf Path.GetFileName).OrderBy(Function(x) x))
        Using a = Image.FromFile(Path.Combine(target, "101-Alpha.bmp"))
            ' The folder export writes 1024 pixels wide, unlike the 384 by 288 pictures placed in
            ' Word and PowerPoint.
            Assert.Equal(1024, a.Width)
        End Using
        Assert.True(Opened(target))
    End Sub

    <Fact>
    Public Sub ImageExportIntoWordPutsEachSlideCaptionAndPictureInADocument()
        TempFolders()
        ' The Word document is written under this folder as Document1, with document.txt listing
        ' its content and the picture files beside it.
        Microsoft.Office.Interop.Word.Application.SaveFolder = Folder
        OpenMap(SlideMap)
        Connect.cmd_MapImageExportWord = New Command() : Connect.cmd_MapImageExportWord.DoClick()
        Dim doc = Path.Combine(Folder, "Document1")
        Dim lines = File.ReadAllLines(Path.Combine(doc, "document.txt"))
        ' Caption then picture for each slide, in slide order.
        Assert.Equal({"Alpha", "[picture image1.bmp 384 288]", "Beta", "[picture image2.bmp 384 288]"}, lines)
        Assert.True(New FileInfo(Path.Combine(doc, "image1.bmp")).Length > 0)
        ' The image export temp folder is emptied once the pictures are in the document.
        Assert.Empty(Directory.GetFiles(Connect.str_ImageExportPath.Replace("\", "/")))
    End Sub

    <Theory>
    <InlineData(False, "slide1-2.bmp")>
    <InlineData(True, "slide1-2.png")>
    Public Sub ImageExportIntoPowerPointMakesOneTitledSlideEachAndCanClearTheBackground(transparent As Boolean, picture As String)
        TempFolders()
        Microsoft.Office.Interop.PowerPoint.Application.SaveFolder = Folder
        ' Set before the export and reset right after, so later tests start from False.
        Settings.SettUseTransparentBackground = transparent
        OpenMap(SlideMap)
        Connect.cmd_MapImageExportPowerPoint = New Command() : Connect.cmd_MapImageExportPowerPoint.DoClick()
        Settings.SettUseTransparentBackground = False
        Dim deck = Path.Combine(Folder, "Presentation1")
        Dim lines = File.ReadAllLines(Path.Combine(deck, "slides.txt"))
        Assert.Equal("Slide 1: Alpha", lines(0))
        Assert.Equal("Slide 2: Beta", lines(2))
        ' The slide's second line is the picture name and four tab-separated numbers, the last two
        ' matching the 384 by 288 used in Word.
        Assert.Equal(picture & vbTab & "168" & vbTab & "126" & vbTab & "384" & vbTab & "288", lines(1))
        Using bmp As New Bitmap(Path.Combine(deck, picture))
            ' Pixel (1,1) is background: alpha 0 with a transparent background, 255 otherwise.
            Assert.Equal(If(transparent, 0, 255), CInt(bmp.GetPixel(1, 1).A))
        End Using
    End Sub

    <Fact>
    Public Sub QuickPdfSavesTheMapPictureAsAPdfAndOpensIt()
        Dim pdf = Path.Combine(Folder, "out.pdf")
        OpenMap("<map><topic text=""Plan""><topic text=""Step""/></topic></map>", "Plan.mmap")
        ' The save dialog receives out.pdf as the file name.
        AnswerDialog(pdf)
        Connect.cmd_QuickPDF = New Command() : Connect.cmd_QuickPDF.DoClick()
        ' Import mode opens the file for reading only; one landscape page holds the map picture.
        Using doc = PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            Assert.Equal(1, doc.PageCount)
            Assert.Equal(PdfSharp.PageOrientation.Landscape, doc.Pages(0).Orientation)
        End Using
        ' ASCII decoding is enough to find the PDF names in the raw file: an image object and the
        ' DejaVu Sans font, #20 being the PDF escape for a space in a name.
        Dim raw = System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(pdf))
        Assert.Contains("/Subtype/Image", raw)
        Assert.Contains("DejaVu#20Sans", raw)
        Assert.True(Opened(pdf))
        ' Single also checks that exactly one picture is left in the QuickPDF temp folder; its
        ' corner pixel is white.
        Using bmp As New Bitmap(Directory.GetFiles(Connect.str_QuickPDFTempFolder.Replace("\", "/")).Single())
            Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(1, 1).ToArgb())
        End Using
    End Sub
End Class
