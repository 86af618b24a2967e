Imports System.Reflection
Imports MAPforMindManager.Modules
Imports Control = System.Windows.Forms.Control
Imports MAPforMindManager.Capabilities.MyMapsPlus

Public Class TaskPaneTests
    Inherits HostTest

    ' What the user does on a control that has no Perform* for it.
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' Control's protected On* methods raise the matching events, so invoking them reaches the
        ' form's handlers as a user action would.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub
    Private Shared Sub LeftDown(c As Control)
        ' Left button, one click at (1,1). The pane's buttons are driven through MouseDown here.
        Raise(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    ' The main pane as OnConnection builds it (a fresh form, as in a new session), shown as the host shows it.
    Private Function MainPane() As Forms.FrmTaskPaneMap2
        ' Replacing the module's shared form gives each test a fresh pane. InitMap2TaskPane then
        ' adds it to the host.
        MTaskPaneMap2.FrmTaskPaneMap2 = New Forms.FrmTaskPaneMap2
        MTaskPaneMap2.InitMap2TaskPane()
        MTaskPaneMap2.FrmTaskPaneMap2.Show()
        Return MTaskPaneMap2.FrmTaskPaneMap2
    End Function

    <Fact>
    Public Sub MainPaneIsAddedAndItsButtonRunsTheRibbonHandler()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><topic text=""A1""/></topic><topic text=""B""/></topic></map>")
        Dim f = MainPane()
        ' "&&" in the caption shows a single ampersand.
        Assert.Contains(Host.TaskPanes.Cast(Of TaskPane), Function(p) p.Caption = "MAP - Commands && Settings" AndAlso p.TabVisible AndAlso p.Width = 310)
        Assert.False(f.btnConfigureTaskPanes.Visible)
        ' Three clicks follow. On C (children A and B) the message holds "(2)". On B, which has no
        ' children, the no-sub-topics message appears. With the map closed, the no-map message
        ' appears.
        Settings.SettTopicCountDefaultOn = True
        Settings.SettTopicCountDisplayMessage = True
        doc.CentralTopic.SelectOnly()
        LeftDown(f.btnTopicCount)
        FindTopic(doc.CentralTopic, "B").SelectOnly()
        LeftDown(f.btnTopicCount)
        doc.Close()
        LeftDown(f.btnSumOfTopics)
        Assert.Equal(3, Messages.Count)
        Assert.Contains("(2)", Messages(0))
        Assert.Equal("There are no Sub-Topics on this Topic.", Messages(1))
        Assert.Equal("There is no Map open!", Messages(2))
    End Sub

    <Fact>
    Public Sub RibbonFlagFavouriteGroupViewsAndHelpMapFromThePane()
        Dim doc = OpenMap("<map><topic text=""C""/></map>")
        ' Set before the pane is built, so the select-by-level button's Tag gets the "*" favourite
        ' mark.
        Settings.TopicSelectByLevelFav = True : Settings.settAutoRelationshipFav = False
        Dim f = MainPane()
        Assert.Equal("Topic Actions*", CStr(f.btnSelectByLevel.Tag))
        Connect.cmd_TopicCount = New Command()
        Connect.cmd_SelectTopicByLevel = New Command()
        Connect.cmd_MultiFileLinker = New Command()
        ' Each pass clicks both ribbon toggles once: the first pass hides both commands, the
        ' second shows them again.
        For Each vis In {False, True}
            f.tsSelectTopicByLevelEnabledInRibbon.PerformClick()
            f.MultiFileLinkerEnabledInRibbon.PerformClick()
            Assert.Equal({vis, vis}, {Connect.cmd_SelectTopicByLevel.VisibleInRibbon, Connect.cmd_MultiFileLinker.VisibleInRibbon})
        Next
        doc.CentralTopic.SelectOnly()
        f.InsertYouTubeReaderTopicToolStripMenuItem.PerformClick()
        Assert.Equal("YouTube Map" & vbLf & "Reader Downloads", doc.CentralTopic.SubTopics(False)(1).Text)
        Settings.SettTopicCountEnabled = True
        Settings.SettTopicCountQL = False
        ' Turning the count off in the ribbon both clears the enabled setting and hides the
        ' command.
        f.TopicCountEnabledInRibbon.PerformClick()
        Assert.False(Settings.SettTopicCountEnabled)
        Assert.False(Connect.cmd_TopicCount.VisibleInRibbon)
        f.TopicCountFavorite.PerformClick()
        f.QuickPdfFavorite.PerformClick()
        ' The first click marks the linker a favourite by adding * to its Tag. The second click
        ' below takes the mark off, and Favourites then shows only buttons whose Tag holds *.
        f.TopicLinkedFavorite.PerformClick()
        ' Marking QuickPdf a favourite also enables it.
        Assert.True(Settings.SettTopicCountQL AndAlso Settings.SettQuickPdfQL AndAlso Settings.SettQuickPdfEnabled)
        Assert.Equal("Topic Actions*", CStr(f.btnTopicLinker.Tag))
        f.TopicLinkedFavorite.PerformClick()
        f.tsbtnFavorites.PerformClick()
        Dim shown = f.FlowLayoutPanel1.Controls.Cast(Of Control).Where(Function(b) b.Visible).ToList()
        Assert.Contains(f.btnTopicCount, shown)
        Assert.All(shown, Sub(b) Assert.Contains("*", CStr(b.Tag)))
        f.TopicActionGroupToolStripMenuItem.PerformClick()
        Assert.False(f.btnTopicCount.Visible)
        Assert.True(f.btnTopicLinker.Visible)
        ' Whatever the duplicator's Tag is, it shows in the group view exactly when the Tag equals
        ' the group name.
        Assert.True(f.btnTopicDuplicator.Visible = (CStr(f.btnTopicDuplicator.Tag) = "Topic Actions"))
        f.tsbtnShowAll.PerformClick()
        Assert.All(f.FlowLayoutPanel1.Controls.Cast(Of Control), Sub(b) Assert.True(b.Visible))
        f.tsbtn2Cols.PerformClick()
        ' The two-column layout sets the host pane's width to 216.
        Assert.Equal(216, MTaskPaneMap2.TpMap2.Width)
        Dim log = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        File.Delete(log)
        f.MAPHelpMapFormatToolStripMenuItem.PerformClick()
        ' Waits up to 600 × 50 ms = 30 s for the log to end with a newline, meaning the opener's
        ' line is complete.
        For i = 1 To 600
            If File.Exists(log) AndAlso File.ReadAllText(log).EndsWith(vbLf) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.EndsWith("/Resources/MAP for MindManager.mmap", File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Public Sub SettingsDialogFromThePaneSavesItsFieldsAndCounts()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/></topic></map>")
        doc.CentralTopic.SelectOnly()
        Dim f = MainPane()
        Settings.SettTopicCountDisplayMessage = True
        Answer(Of Capabilities.TopicCount.f_TopicCountOptions)(Sub(d)
                                                                   ' The new label is saved to settings and used at
                                                                   ' once in the count message ("Kids (1)" for C's one
                                                                   ' child).
                                                                   d.txtChildren.Text = "Kids"
                                                                   d.btnCount.PerformClick()
                                                               End Sub)
        f.TopicCountSettings.PerformClick()
        Assert.Equal("Kids", Settings.SettTopicCountSubTopicLabel)
        Assert.StartsWith("Kids (1)", Messages.Single())
        ' A size box left empty keeps its saved size.
        Settings.ResizeImageWidth = 10
        Answer(Of Controls.UcResizeTopicImagesFrm)(Sub(d)
                                                       d.txtResizeHeight.Text = "60" : d.txtResizeWidth.Text = ""
                                                       d.btnClose.PerformClick()
                                                   End Sub)
        f.ResizeTopicImagesSettings.PerformClick()
        Assert.Equal({60.0F, 10.0F}, {Settings.ResizeImageHeight, Settings.ResizeImageWidth})
    End Sub

    ' A folder under My Maps holding a map and a text file.
    Private Function MyMapsFolder() As String
        Dim d = Path.Combine(Host.Path(MmDirectory.mmDirectoryMyMaps), "Projects")
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "Plan.mmap"), "<map><topic text=""Plan""/></map>")
        File.WriteAllText(Path.Combine(d, "notes.txt"), "x")
        Return d
    End Function

    Private Function MyMapsPane() As F_MyMapsPlusTaskPane2
        M_MyMapsPlusTaskPane.frm_MyMapsPlusTaskPane = New F_MyMapsPlusTaskPane2
        M_MyMapsPlusTaskPane.InitialiseMyMapsPlusTaskPane()
        M_MyMapsPlusTaskPane.frm_MyMapsPlusTaskPane.Show()
        Return M_MyMapsPlusTaskPane.frm_MyMapsPlusTaskPane
    End Function

    Private Shared Sub Open(f As F_MyMapsPlusTaskPane2, name As String)
        ' Items are matched by prefix and Single fails if more than one matches.
        Dim i = f.lv1.Items.Cast(Of ListViewItem).Single(Function(x) x.Text.StartsWith(name))
        ' The selection is cleared first, so the double click acts on this item alone.
        f.lv1.SelectedItems.Clear()
        i.Selected = True
        Raise(f.lv1, "OnDoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub MyMapsPlusBrowsesAFolderAndOpensAMapInTheHost()
        Dim d = MyMapsFolder()
        Settings.settMyMapsPlusEnhancedMode = False
        Dim f = MyMapsPane()
        Assert.Contains(Host.TaskPanes.Cast(Of TaskPane), Function(p) p.Caption = "MyMapsPlus")
        ' MindManager files only, so notes.txt is left out of the listing.
        f.cbMindManagerFilesOnly.Checked = True
        f.TsBtnMyMaps.PerformClick()
        Open(f, "Projects")
        Assert.Equal({"Plan.mmap"}, f.lv1.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
        Open(f, "Plan")
        Assert.Equal(Path.Combine(d, "Plan.mmap"), Host.ActiveDocument.FullName)
        Assert.Equal("Plan", Host.ActiveDocument.CentralTopic.Text)
    End Sub

    <Fact>
    Public Sub EnhancedModeOpensATimeStampedCopy()
        Dim d = MyMapsFolder()
        Settings.settMyMapsPlusNotifications1 = True
        Dim f = MyMapsPane()
        f.cbEnhancedMode.Checked = True
        ' The tree is rooted straight at the folder instead of going through the My Maps button.
        f.ExpTree1.RootItem = ExpTreeLib.CShItem.GetCShItem(d)
        ' Answers Yes to the prompt that the notifications setting allows.
        MessageAnswer = DialogResult.Yes
        Open(f, "Plan")
        ' The copy is named with " - TS(" + eight digits + "_" + six digits + ")" beside the
        ' original, and it becomes the active document.
        Assert.Matches("Plan - TS\(\d{8}_\d{6}\)\.mmap$", Host.ActiveDocument.FullName)
        Assert.True(File.Exists(Host.ActiveDocument.FullName))
        Assert.True(Settings.settMyMapsPlusEnhancedMode)
    End Sub

    <Fact>
    Public Sub TaskChangesAreLoggedAsReviewComments()
        ' Job starts with priority 3, 40% complete, a start date and no due date, plus a custom
        ' property named "Changed #TCD".
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""Job""><task priority=""3"" complete=""40"" startDate=""2024-05-01""/>" &
                          "<data type=""mmDataContainerTypeCustomProperties""/><prop uri=""u"" name=""Changed #TCD"" value=""""/></topic></topic></map>")
        Settings.settLogTopicChnageToReview = True
        Settings.SettExtendedPropertiesEnabled = False
        ' The selection event is hooked first, so the selected topic is tracked before the
        ' modified-after event reports changes.
        Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        Events.MEventDocumentModifiedAfter.EventInit()
        Dim t = FindTopic(doc.CentralTopic, "Job")
        t.SelectOnly()
        ' Four changes while logging is on give four comments. Priority 3 to 1 is an increase (▲),
        ' 100 reads as marked complete, the due date is added, and setting the start date to the
        ' empty date counts as removal.
        t.Task.Priority = MmTaskPriority.mmTaskPriority1
        t.Task.Complete = 100
        t.Task.DueDate = New Date(2024, 5, 10)
        t.Task.StartDate = #12/30/1899#
        ' Logging is off for the fifth change, so priority 5 adds no comment.
        Settings.settLogTopicChnageToReview = False
        t.Task.Priority = MmTaskPriority.mmTaskPriority5
        ' Unhooked in reverse order so later tests do not fire these handlers.
        Events.MEventDocumentModifiedAfter.EventDeInit()
        Events.MEventDocumentSelectionChanged.EventDeInitDocumentSelectionChanged()
        Dim c = t.ReviewComments.Cast(Of ReviewComment).Select(Function(x) x.Text).ToList()
        Assert.Equal(4, c.Count)
        Assert.Equal("▲ Task Priority increased to 1", c(0))
        Assert.Equal("Task Progress marked complete", c(1))
        Assert.StartsWith("+ Task Due Date was added: ", c(2))
        Assert.Equal("- Task Start Date was removed", c(3))
        ' The host user name is also recorded on the topic's attribute group.
        Assert.Equal(Host.Options.UserName, t("Norritro.Topic.Properties").GetAttributeValue("MindManagerUserName"))
    End Sub
End Class
