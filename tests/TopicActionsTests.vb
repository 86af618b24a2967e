Imports System.Reflection
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Capabilities.TopicCount
Imports MAPforMindManager.Capabilities.TopicDuplicator

''' <summary>Topic actions, each run from its command as the host would click it.</summary>
Public Class TopicActionsTests
    Inherits HostTest

    ''' <summary>
    ''' Finds the Connect property by name, whether public or not, stores a new Command in it and
    ''' clicks it. The Command is returned so its update state can be checked afterwards.
    ''' </summary>
    Private Shared Function Click(name As String) As Command
        Dim c As New Command()
        GetType(Connect).GetProperty(name, BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Nothing, c)
        c.DoClick()
        Return c
    End Function

    Private Shared Function Tp(doc As Document, text As String) As Topic
        Return FindTopic(doc.CentralTopic, text)
    End Function

    Private Shared Function Branch(doc As Document, text As String) As String
        Return String.Join(",", Tp(doc, text).SubTopics.Cast(Of Topic).Select(Function(t) t.Text))
    End Function

    <Fact>
    Public Sub AudioNoteEncodesTheTempWavWithLameAndAttachesIt()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""Idea""/></topic></map>")
        Tp(doc, "Idea").SelectOnly()
        ' The temp folder is read before the click, with backslashes turned into forward slashes,
        ' and is where the test later puts the recording.
        Dim dir = Connect.str_AudioTempFolder.Replace("\", "/")
        Click("cmd_TopicAudioNote")
        Dim f = System.Windows.Forms.Application.OpenForms.OfType(Of F_TopicAudioNote1).Single()
        f.btnRecord.PerformClick()
        f.btnStop.PerformClick()
        ' The WAV is written after Stop and before Insert, so Insert finds a file at the name the
        ' form expects.
        Using w As New BinaryWriter(File.Create(Path.Combine(dir, "TempAudioFile.wav")))
            Dim n = 22050
            ' RIFF size is 36 plus the data bytes. The fmt chunk is 16 bytes: PCM (1), mono (1),
            ' 11025 Hz, byte rate 22050 (11025 × 2), block align 2 and 16 bits.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + n * 2) : w.Write("WAVEfmt ".ToCharArray()) : w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1))
            w.Write(11025) : w.Write(22050) : w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(n * 2)
            ' n = 22050 samples at 11025 Hz is two seconds of a sine wave with amplitude 8000,
            ' enough for the encoder to produce real MP3 frames.
            For i = 0 To n - 1 : w.Write(CShort(8000 * Math.Sin(i / 4.0))) : Next
        End Using
        f.txtDescription.Text = "Memo one"
        f.btnInsert.PerformClick()
        Dim a = Tp(doc, "Idea").Attachments(1), mp3 = Path.Combine(Folder, "n.mp3")
        Assert.Equal("Memo one.mp3", a.FileName)
        a.SaveAs(mp3)
        Dim b = File.ReadAllBytes(mp3)
        ' An MP3 file starts either with an 0xFF frame sync byte or with "I" from an ID3 tag; more
        ' than 1000 bytes rules out an empty encode.
        Assert.True(b.Length > 1000 AndAlso (b(0) = &HFF OrElse b(0) = AscW("I"c)))
        ' After inserting, the temp folder must be left empty.
        Assert.Empty(Directory.GetFiles(dir))
    End Sub

    <Fact>
    Public Sub TopicPrefixAddsNumberedSubTopicsFromTheDialog()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""Plan""/></topic></map>")
        Tp(doc, "Plan").SelectOnly()
        ' "%%" marks where the number goes. Style 3 with 10 topics is expected to give ".1" to
        ' ".9" and then "1" for the tenth.
        Answer(Of F_TopicPrefix)(Sub(f)
            f.txtPrefix.Text = "Step %%" : f.cboPrefixStyle.SelectedIndex = 3 : f.nupNumberOfTopics.Value = 10 : f.btnFilter.PerformClick()
        End Sub)
        Click("cmd_TopicPrefix")
        Assert.Equal("Step .1,Step .2,Step .3,Step .4,Step .5,Step .6,Step .7,Step .8,Step .9,Step 1", Branch(doc, "Plan"))
    End Sub

    <Theory>
    <InlineData(0, "A-x,B-y,C-z")>
    <InlineData(1, "a-x,b-y,c-z")>
    <InlineData(2, "1-x,2-y,3-z")>
    <InlineData(3, ".1-x,.2-y,.3-z")>
    <InlineData(4, ".01-x,.02-y,.03-z")>
    <InlineData(5, "i-x,ii-y,iii-z")>
    <InlineData(6, "I-x,II-y,III-z")>
    Public Sub TopicPrefixStylesPrefixEachSelectedTopicInTurn(style As Integer, expected As String)
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""x""/><topic text=""y""/><topic text=""z""/></topic></map>")
        doc.Selection.RemoveAll()
        For Each t As Topic In doc.CentralTopic.SubTopics : doc.Selection.Add(t) : Next
        ' Called directly rather than through the dialog: prefix "%%-", the style under test, a
        ' count of 5 and a checked state. With three topics selected, only the first three numbers
        ' appear.
        M_TopicPrefix.InitiateTopicPrefix("%%-", style, 5, CheckState.Checked)
        Assert.Equal(expected, Branch(doc, "C"))
    End Sub

    <Fact>
    Public Sub SelectByLevelSelectsOnlyTopicsAtThatLevel()
        ' The central topic counts as level 0, so level 2 holds A1, A2 and B1. A2a is one level
        ' deeper.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""/><topic text=""A2""><topic text=""A2a""/></topic></topic><topic text=""B""><topic text=""B1""/></topic></topic></map>")
        doc.CentralTopic.SelectOnly()
        Answer(Of F_SelectTopicByLevel)(Sub(f)
            ' With Clear selection ticked, C is dropped from the selection and only the level-2
            ' topics remain.
            f.nLevel.Value = 2 : f.cbxClearSelection.Checked = True : f.btnCreate.PerformClick()
        End Sub)
        Click("cmd_SelectTopicByLevel")
        Assert.Equal("A1,A2,B1", String.Join(",", doc.Selection.Cast(Of Topic).Select(Function(t) t.Text)))
    End Sub

    <Fact>
    Public Sub DuplicatorAddsCopiesOfTheTopicBesideIt()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><notes text=""n""/><topic text=""A1""/></topic><topic text=""B""/></topic></map>")
        Tp(doc, "A").SelectOnly()
        Answer(Of f_TopicDuplicator)(Sub(f)
            ' Two copies of A are added. The expected order A,B,A,A shows they go after the last
            ' sibling, not directly after A.
            f.nNumberOfCopies.Value = 2 : f.btnCreate.PerformClick()
        End Sub)
        Click("cmd_MultiTopicCopy")
        Assert.Equal("A,B,A,A", Branch(doc, "C"))
        ' SubTopics is 1-based, so index 4 is the last copy. It carries A's notes and A's subtopic
        ' A1.
        Dim copy = doc.CentralTopic.SubTopics()(4)
        Assert.Equal("n", copy.Notes.Text)
        Assert.Equal("A1", copy.SubTopics()(1).Text)
    End Sub

    <Theory>
    <InlineData("cmd_MapCombineTopicsMain", "P", "A B C", "x" & vbCrLf & "-->" & vbCrLf & "y" & vbCrLf & "-->", "A1,B1")>
    <InlineData("cmd_MapCombineTopicsStacked", "P", "A" & vbLf & "B" & vbLf & "C", "x" & vbCrLf & vbCrLf & "y", "A1,B1")>
    <InlineData("cmd_MapCombineSubTopicsRollUp", "A", "A" & vbLf & "B" & vbLf & "C", "x" & vbCrLf & vbCrLf & "y", "A1,B1")>
    Public Sub CombineMergesTheSubTopicsIntoOneTopic(cmd As String, target As String, text As String, notes As String, kids As String)
        WriteFile("f.txt", "data")
        ' The add-in's directories are created before combining, and f.txt is written first so B's
        ' attachment has a file to copy.
        Call New Connect().CheckRequiredDirectoriesExist()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""P""><topic text=""A""><notes text=""x""/><link address=""http://a/""/><label name=""L""/><task resources=""Ann Lee""/><topic text=""A1""/></topic>" &
            "<topic text=""B""><notes text=""y""/><task resources=""Ann""/><attach path=""f.txt""/><topic text=""B1""/></topic><topic text=""C""><link address=""http://h/""/></topic></topic></topic></map>")
        ' Main and Stacked merge P's children into P itself. Roll-up merges into P's first child,
        ' A, which keeps its own text first.
        Dim p = Tp(doc, "P"), t = If(target = "P", p, p.SubTopics()(1))
        p.SelectOnly()
        Click(cmd)
        Assert.Equal(text, t.Text)
        ' Main joins texts with spaces and puts a "-->" line after each note. Stacked and roll-up
        ' join texts with line feeds and notes with a blank line. C has no notes, so it adds none.
        Assert.Equal(notes, t.Notes.Text)
        Assert.Equal(kids, String.Join(",", t.SubTopics.Cast(Of Topic).Select(Function(k) k.Text)))
        ' Each resource list is followed by ", ", so "Ann Lee" and "Ann" give a trailing comma and
        ' space.
        Assert.Equal("Ann Lee, Ann, ", t.Task.Resources)
        Assert.Equal("f.txt", t.Attachments(1).FileName)
        ' Links are collected from A and C in order, and the label from A; attachments, labels,
        ' links and grandchildren all move to the target.
        Assert.Equal({"http://a/", "http://h/"}, t.Hyperlinks.Cast(Of Hyperlink).Select(Function(h) h.Address))
        Assert.Equal({"L"}, t.TextLabels.Cast(Of TextLabel).Select(Function(l) l.Name))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FixedWidthSetsTheSpacerThenACustomWidthThenDeletesIt()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""T""/><topic text=""U""/></topic></map>")
        Dim t = Tp(doc, "T")
        t.SelectOnly()
        ' With margin adjust off, the spacer width is just the chosen width times 0.265, as
        ' checked below.
        Settings.settFixedWidthMarginAdjust = False
        Click("cmd_MapTopicLength100")
        ' The spacer is stored as the topic's image, and the topic's XML then has a TopicLayout
        ' entry.
        Assert.Equal(100 * 0.265, t.Image.Width, 2)
        Assert.Contains("TopicLayout", t.Xml)
        Answer(Of FrmCustomFixedWidth)(Sub(f)
            f.numUpDownPixels.Value = 180 : f.btnClose.PerformClick()
        End Sub)
        Click("cmd_MapTopicLengthMain")
        Assert.Equal(180 * 0.265, t.Image.Width, 2)
        ' U has no image and is added to the selection to check that delete skips it without a
        ' message.
        doc.Selection.Add(Tp(doc, "U")) ' a topic without an image is passed over
        Click("cmd_MapDeleteFixedTopicWidthImage")
        Assert.False(t.HasImage)
    End Sub

    <Fact>
    Public Sub FixedWidthTakesMarkersOffTheSpacerOrRefusesWhenTheyFillIt()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""T""><task priority=""2""/><notes text=""n""/><link address=""http://h/""/></topic></topic></map>")
        Dim t = Tp(doc, "T")
        t.SelectOnly()
        Click("cmd_MapTopicLength100")
        ' The topic has a priority, notes and a link, and the spacer is 100 − 28 − 24 − 21 = 27
        ' units wide.
        Assert.Equal((100 - 28 - 24 - 21) * 0.265, t.Image.Width, 2)
        t.Image.Delete()
        ' The same markers take 73 units, which is more than 50. The command refuses with a "too
        ' wide" message and adds no image.
        Click("cmd_MapTopicLength50")
        Assert.False(t.HasImage)
        Assert.Contains("too wide", Messages.Single())
    End Sub

    <Fact>
    Public Sub MoveStartDateShiftsTheBranchButNotMilestones()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""P""><task startDate=""2024-05-06""/><topic text=""A""><task startDate=""2024-05-07""/></topic>" &
            "<topic text=""M""><task startDate=""2024-05-08"" milestone=""true""/></topic><topic text=""B""/></topic></topic></map>")
        Tp(doc, "P").SelectOnly()
        Answer(Of FrmTaskStartDateShift)(Sub(f)
            ' Milestones are left out of the move. M keeps 8 May, and B, which has no start date,
            ' stays without one.
            f.dTP1.Value = #5/11/2024# : f.cbxMoveMilestones.Checked = False : f.btnMove.PerformClick()
        End Sub)
        Click("cmd_TaskDateShift")
        ' Both P (6 May) and A (7 May) are expected to end up on 10 May after choosing 11 May.
        Assert.Equal(#5/10/2024#, Tp(doc, "P").Task.StartDate)
        Assert.Equal(#5/10/2024#, Tp(doc, "A").Task.StartDate)
        Assert.Equal(#5/8/2024#, Tp(doc, "M").Task.StartDate)
        Assert.False(Tp(doc, "B").Task.HasStartDate)
    End Sub

    <Fact>
    Public Sub TopicCountShowsTheCountsInAMessage()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""/></topic><topic text=""B""/></topic></map>")
        doc.CentralTopic.SelectOnly()
        ' Counts are shown in a message box only, with descendants including children.
        Settings.SettTopicCountDefaultOn = True : Settings.SettTopicCountDisplayMessage = True : Settings.SettTopicCountDisplayProperties = False : Settings.SettTopicCountDescIncChild = True
        Click("cmd_TopicCount")
        ' C has 2 children and 3 descendants (A, A1, B); the message is matched against both
        ' numbers.
        Assert.Matches("\(2\) \| .*\(3\)", Messages.Single())
    End Sub

    <Fact>
    Public Sub TopicCountOptionsAddACallOutAndPropertiesToASubTopic()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""P""><callout text=""old""/><callout text=""Kids (1) | All(1)""/><topic text=""A""><topic text=""A1""/><topic text=""A2""/></topic><topic text=""B""/></topic></topic></map>")
        Dim p = Tp(doc, "P")
        p.SelectOnly()
        Settings.SettTopicCountDefaultOn = False
        Answer(Of f_TopicCountOptions)(Sub(f)
            ' Descendants exclude children here. P has children A and B, and below them A1 and A2,
            ' so both counts are 2.
            f.txtChildren.Text = "Kids" : f.txtDescendants.Text = "All" : f.cbxCallOut.CheckState = CheckState.Checked : f.cbxProperties.CheckState = CheckState.Checked : f.cbxDisplayMsgBox.CheckState = CheckState.Unchecked : f.cbxDescendantsIncChild.CheckState = CheckState.Unchecked : f.btnCount.PerformClick()
        End Sub)
        Click("cmd_TopicCount")
        Assert.Empty(Messages)
        ' The existing count callout, recognised by its "Kids"/"All" text, is rewritten in place.
        ' The unrelated "old" callout is kept, and no new callout is added.
        Assert.Equal({"old", "Kids (2) | All(2)"}, p.CalloutTopics.Cast(Of Topic).Select(Function(c) c.Text))
        Dim props = p.DataContainer.CustomProperties.CustomPropertyCollection.Cast(Of CustomProperty)
        ' The same two counts are also stored as custom properties named after the two labels.
        Assert.Equal("Kids=2,All=2", String.Join(",", props.Select(Function(c) c.CustomPropertyName & "=" & c.Value)))
    End Sub

    <Fact>
    Public Sub LockTopicTextLocksForTheOwnerAndOnlyTheOwnerUnlocks()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/><topic text=""B""/></topic></map>")
        Dim a = Tp(doc, "A"), b = Tp(doc, "B")
        ' The host's user name at the time of locking becomes the owner, stored on each topic as
        ' an attribute.
        doc.Selection.Add(a) : doc.Selection.Add(b) : Host.Options.UserName = "ann"
        Click("cmd_MapTopicLock")
        Assert.True(a.Title.ReadOnly AndAlso b.Title.ReadOnly)
        Assert.Equal("ann", b("http://www.zenlezo.uk/MAP/Username").GetAttributeValue("MAPUserName"))
        Assert.True(b.Icons.HasStockIcon(MmStockIcon.mmStockIconPadlockLocked))
        b.SelectOnly() : Host.Options.UserName = "bob"
        ' Bob is not the owner, so B stays read-only and the refusal mentions protection.
        Click("cmd_MapTopicLock")
        Assert.True(b.Title.ReadOnly)
        Assert.Contains("protected", Messages.Single())
        Host.Options.UserName = "ann"
        ' Ann is the owner again, so the click unlocks B and removes the padlock icon.
        Click("cmd_MapTopicLock")
        Assert.False(b.Title.ReadOnly)
        Assert.False(b.Icons.HasStockIcon(MmStockIcon.mmStockIconPadlockLocked))
    End Sub

    <Theory>
    <InlineData("cmd_MapQuickSortTopicText", "Topic Text", "a,b,c,d")>
    <InlineData("cmd_MapQuickSortPriority", "Priority", "c,d,a,b")>
    <InlineData("cmd_MapQuickSortProgress", "Progress", "b,d,c,a")>
    <InlineData("cmd_MapQuickSortStartDate", "Start Date", "b,c,d,a")>
    <InlineData("cmd_MapQuickSortDueDate", "Due Date", "d,a,c,b")>
    <InlineData("cmd_MapQuickSortDuration", "Duration", "b,a,d,c")>
    <InlineData("cmd_MapQuickSortEffort", "Effort", "a,d,c,b")>
    Public Sub QuickSortOrdersTheSubTopicsAndTheMainButtonRepeatsIt(cmd As String, caption As String, expected As String)
        ' Each line gives text, priority, complete, start day, due day, duration and effort.
        ' Sorting ascending by priority 2,4,3,1 for d,b,a,c gives c,d,a,b; by effort 30,90,10,60
        ' gives a,d,c,b.
        Dim kids = String.Concat({"d 2 10 3 1 240 30", "b 4 0 1 4 60 90", "a 3 75 4 2 120 10", "c 1 50 2 3 480 60"}.Select(Function(k) k.Split(" "c)).Select(Function(v) _
            $"<topic text=""{v(0)}""><task priority=""{v(1)}"" complete=""{v(2)}"" startDate=""2024-05-0{v(3)}"" dueDate=""2024-06-0{v(4)}"" duration=""{v(5)}"" effort=""{v(6)}""/></topic>"))
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""P"">" & kids & "</topic><topic text=""Q"">" & kids & "</topic></topic></map>")
        ' Main is set before the sort command runs, so the caption it gets is written onto a
        ' Command the test can read and click.
        Connect.cmd_MapQuickSortMain = New Command()
        Tp(doc, "P").SelectOnly()
        Dim sortBy = Click(cmd)
        Assert.Equal(expected, Branch(doc, "P"))
        Assert.Equal("Quick Sort " & caption, Connect.cmd_MapQuickSortMain.Caption)
        Tp(doc, "Q").SelectOnly()
        ' Clicking the main button sorts Q, a second copy of the same children, the same way.
        Connect.cmd_MapQuickSortMain.DoClick()
        Assert.Equal(expected, Branch(doc, "Q"))
        ' With nothing selected both buttons are disabled.
        doc.Selection.RemoveAll()
        Dim subEnabled = True, mainEnabled = True
        ' DoUpdateState sets the enabled flag by reference. Both flags start True, so only a
        ' command that disables itself makes them False.
        sortBy.DoUpdateState(subEnabled, False)
        Connect.cmd_MapQuickSortMain.DoUpdateState(mainEnabled, False)
        Assert.False(subEnabled OrElse mainEnabled)
    End Sub
End Class
