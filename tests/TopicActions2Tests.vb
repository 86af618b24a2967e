Imports System.Drawing
Imports MAPforMindManager.Capabilities.MultiDependency

''' <summary>Topic actions, each run from its command on a map written here.</summary>
Public Class TopicActions2Tests
    Inherits HostTest

    ''' <summary>
    ''' Clears the selection before adding the topics, so only the named topics end up selected. If
    ''' a text is not found, FindTopic returns Nothing and that Nothing is what gets passed to Add.
    ''' The first topic added is expected to become PrimaryTopic, which is what callers use.
    ''' </summary>
    Private Function Sel(doc As Document, ParamArray texts As String()) As Topic
        doc.Selection.RemoveAll()
        For Each s In texts
            doc.Selection.Add(FindTopic(doc.CentralTopic, s))
        Next
        Return doc.Selection.PrimaryTopic
    End Function

    <Fact>
    Public Sub QuickTaskAddsASubTopicWithTheSettingsFromTheTaskPaneDialog()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/></topic></map>")
        With Settings
            ' Start date "Week" with 2 gives the Date.Today.AddDays(14) checked below. Effort 3
            ' with "Hour(s)" gives the 3 hours read back with mmDurationUnitHour.
            .settQtStartDateDuration = "Week" : .settQtStartDateInteger = 2 : .settQtEffortDuration = 3 : .settQtEffortDurrationUnit = "Hour(s)"
            .settQtResources = "Ann" : .settQtMilestone = True
        End With
        Sel(doc, "A")
        ' The answer is queued before the task-pane button is clicked, because that click opens
        ' UcQuickTaskFrm modally and the host's timer must find the answer waiting.
        Answer(Of Controls.UcQuickTaskFrm)(Sub(f)
                                               f.ComboBox1.SelectedIndex = 3 : f.ComboBox3.SelectedIndex = 5
                                               f.NumericUpDown1.Value = 2 : f.ComboBox2.SelectedIndex = 2
                                               f.btnClose.PerformClick()
                                           End Sub)
        Modules.MTaskPaneMap2.FrmTaskPaneMap2.QuickTaskSettings.PerformClick()
        ' A fresh Command is stored in the Connect field and clicked at once. Every command test
        ' in these files uses this pattern.
        Connect.cmd_MapQuickTaskSubTopicMain = New Command() : Connect.cmd_MapQuickTaskSubTopicMain.DoClick()
        Dim t = FindTopic(doc.CentralTopic, "Quick_Task")
        Assert.Same(FindTopic(doc.CentralTopic, "A"), t.ParentTopic)
        ' In VB, CInt(True) is -1, so negating it turns Milestone into 1. That puts a Boolean into
        ' the same Double array as the numbers. Priority 3, 50 percent complete and 2 days are
        ' taken from the dialog's selections; effort and milestone come from Settings.
        Assert.Equal(New Double() {3, 50, 2, 3, 1}, New Double() {t.Task.Priority, t.Task.Complete, t.Task.GetDuration(MmDurationUnit.mmDurationUnitDay), t.Task.GetEffort(MmDurationUnit.mmDurationUnitHour), -CInt(t.Task.Milestone)})
        Assert.Equal(Date.Today.AddDays(14), t.Task.StartDate)
        Assert.Equal("Ann", t.Task.Resources)
    End Sub

    <Fact>
    Public Sub QuickTaskFromTheHostTabAppliesToEverySelectedTopicAndSkipsStartDateWithoutDuration()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/><topic text=""B""><task resources=""Bob""/></topic></topic></map>")
        With Settings
            ' Duration 0 together with a one-day start date is the case where the start date must
            ' be skipped. An empty resources setting is expected to leave existing resources
            ' alone.
            .settQtPriority = 9 : .settQtProgress = 9 : .settQtDuration = 0 : .settQtStartDateDuration = "Day" : .settQtStartDateInteger = 1 : .settQtResources = ""
        End With
        Sel(doc, "A", "B")
        Connect.cmd_MapQuickTaskHome = New Command() : Connect.cmd_MapQuickTaskHome.DoClick()
        For Each t In doc.CentralTopic.SubTopics
            ' The expected values are priority 9, complete 100 and HasStartDate False; as above,
            ' -CInt(False) is 0.
            Assert.Equal(New Integer() {9, 100, 0}, New Integer() {t.Task.Priority, t.Task.Complete, -CInt(t.Task.HasStartDate)})
        Next
        ' B already had "Bob" before the command ran, so with empty settQtResources its resources
        ' are kept.
        Assert.Equal("Bob", FindTopic(doc.CentralTopic, "B").Task.Resources)
        ' With A and B both still selected, the sub-topic command is expected to give B exactly
        ' one new subtopic.
        Connect.cmd_MapQuickTaskSubTopicHome = New Command() : Connect.cmd_MapQuickTaskSubTopicHome.DoClick()
        Assert.Equal(1, FindTopic(doc.CentralTopic, "B").SubTopics.Count)
    End Sub

    <Theory>
    <InlineData(False, False, 400, 50)>
    <InlineData(False, True, 400, 200)>
    <InlineData(True, True, 100, 50)>
    Public Sub ResizeTopicImagesFollowsTheLockedSide(heightLocked As Boolean, widthLocked As Boolean, w As Single, h As Single)
        ' A 200×100 bitmap, with width twice the height, so that a locked side shows up as a kept
        ' aspect ratio.
        Using b As New Bitmap(200, 100)
            b.Save(Path.Combine(Folder, "pic.png"), Imaging.ImageFormat.Png)
        End Using
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><image path=""pic.png""/></topic><topic text=""B""/></topic></map>")
        Settings.settImageResizeHeightLocked = heightLocked : Settings.settImageResizeWidthLocked = widthLocked
        ' Target 400×50. With neither side locked both values are applied as given (400, 50). With
        ' the width locked the width is 400 and the height follows the ratio (400/2 = 200). With
        ' both locked the height 50 wins and the width follows (50×2 = 100).
        Settings.ResizeImageWidth = 400 : Settings.ResizeImageHeight = 50
        Sel(doc, "A", "B")
        Connect.cmd_MapResizeImages = New Command() : Connect.cmd_MapResizeImages.DoClick()
        Dim img = FindTopic(doc.CentralTopic, "A").Image
        ' The expected size is the pixel figure times 0.265, compared to 2 decimal places. B,
        ' which has no image, is selected as well, and it must produce no message.
        Assert.Equal(w * 0.265, img.Width, 2)
        Assert.Equal(h * 0.265, img.Height, 2)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SplitTopicMakesSiblingsAtCaretAndChildrenAtTilde()
        ' "C" follows its delimiter with no line break, and the last piece has no delimiter.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A^&#10;B~C~&#10;D^&#10;E""/></topic></map>")
        ' The text is matched exactly, with plain line feeds, as written in the map attribute.
        Sel(doc, "A^" & vbLf & "B~C~" & vbLf & "D^" & vbLf & "E")
        Connect.cmd_TopicSplit = New Command() : Connect.cmd_TopicSplit.DoClick()
        Dim root = doc.CentralTopic
        Assert.Equal({"A", "D", "E"}, root.SubTopics.Select(Function(t) t.Text))
        ' SubTopics.Item is 1-based, so Item(1) is A. The "~" pieces B and C become children of
        ' the "^" piece before them.
        Assert.Equal({"B", "C"}, root.SubTopics.Item(1).SubTopics.Select(Function(t) t.Text))
        ' The central topic has no parent: its later "^" sections become its subtopics.
        root.Text = "X^Y~Z"
        Sel(doc, "X^Y~Z")
        Connect.cmd_TopicSplit.DoClick()
        ' Y and Z both end up as the root's subtopics, after the existing A, D and E, rather than
        ' Z going under Y.
        Assert.Equal({"X", "A", "D", "E", "Y", "Z"}, {root.Text}.Concat(root.SubTopics.Select(Function(t) t.Text)))
    End Sub

    <Theory>
    <InlineData(True, "Finish->Start", MmDependencyType.MmDependencyFinishToStart)>
    <InlineData(False, "", MmDependencyType.MmDependencyStartToFinish)>
    Public Sub MultiDependencyLinksTheFirstSelectedTopicWithTheOthers(oneToMany As Boolean, type As String, expected As MmDependencyType)
        ' Three topics are selected, so linking the first with the others must create exactly two
        ' relationships.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/><topic text=""B""/><topic text=""D""/></topic></map>")
        Sel(doc, "A", "B", "D")
        Answer(Of F_MultiDependency)(Sub(f)
                                         f.cbxDependencyType.Text = type
                                         f.rbOneToMany.Checked = oneToMany : f.rbManyToOne.Checked = Not oneToMany
                                         f.btnSet.PerformClick()
                                     End Sub)
        Connect.cmd_MultiDependency = New Command() : Connect.cmd_MultiDependency.DoClick()
        Dim a = FindTopic(doc.CentralTopic, "A")
        Dim rels = doc.CentralTopic.AllSubTopics.SelectMany(Function(t) t.Relationships).ToList()
        Assert.Equal(2, rels.Count)
        ' For one-to-many, A is ConnectedObject1 of each link; for many-to-one, A is
        ' ConnectedObject2. In the second case an empty type text is expected to give
        ' start-to-finish.
        Assert.All(rels, Sub(r) Assert.Equal({expected, a}, {r.DependencyType, If(oneToMany, r.ConnectedObject1, r.ConnectedObject2)}))
    End Sub

    <Fact>
    Public Sub SubTopicsToMarkersBuildsOneGroupAndSkipsRepeats()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""Team""><topic text=""Ann""/><topic text=""Bob""/><topic text=""Ann""/></topic></topic></map>")
        Sel(doc, "Team")
        ' The subtopic texts of Team become the labels of a marker group named Team. The second
        ' "Ann" is dropped and reported in a message, leaving "Ann, Bob".
        Connect.cmd_MapTopicsToMapMarkers = New Command() : Connect.cmd_MapTopicsToMapMarkers.DoClick()
        Dim g = doc.MapMarkerGroups.Single()
        Assert.Equal("Team", g.Name)
        Assert.Equal({"Ann", "Bob"}, g.Select(Function(m) m.Label))
        Assert.Contains("Ann already exists", Messages(0))
        ' Running the command again on the same topic must not add a second group; it reports that
        ' the group exists.
        Connect.cmd_MapTopicsToMapMarkers.DoClick()
        Assert.Equal(1, doc.MapMarkerGroups.Count)
        Assert.Equal("This Map Marker Group already exists.", Messages.Last())
    End Sub

    <Theory>
    <InlineData(True, "Intro" & vbCrLf & "1  - A" & vbCrLf & "1.1  - A1 CallOut: note" & vbCrLf & "2  - B" & vbCrLf & "b notes" & vbCrLf)>
    <InlineData(False, "Intro" & vbCrLf & "A" & vbCrLf & "A1 CallOut: note" & vbCrLf & "B" & vbCrLf & "b notes" & vbCrLf)>
    Public Sub SubTopicsToNotesWritesTheBranchIntoTheNotes(numbering As Boolean, expected As String)
        ' P's notes start as "Intro" plus CRLF. The branch text is appended after it: A1's callout
        ' follows on the same line after "CallOut:", and B's notes go on the line after B.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""P""><notes text=""Intro&#13;&#10;""/><topic text=""A""><topic text=""A1""><callout text=""note""/></topic></topic><topic text=""B""><notes text=""b notes""/></topic></topic></topic></map>")
        Settings.SettTopicToNotesNumbering = numbering
        Dim p = Sel(doc, "P")
        Connect.cmd_MapSubTopicsToNotes = New Command() : Connect.cmd_MapSubTopicsToNotes.DoClick()
        ' With numbering on, each line is prefixed with its outline number, "1", "1.1" or "2",
        ' then two spaces and a dash.
        Assert.Equal(expected, p.Notes.Text)
        Assert.Equal(0, p.SubTopics.Count)
    End Sub

    <Fact>
    Public Sub SwitchTopicToCallOutAndBackButNotAMainTopic()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""M""><topic text=""S""/><topic text=""T""/></topic></topic></map>")
        ' S is a subtopic of M, which is itself a main topic. Switching S is allowed; switching M
        ' is refused.
        Dim s = Sel(doc, "S"), m = FindTopic(doc.CentralTopic, "M")
        Connect.cmd_MapSwitchTopicToCallOut = New Command() : Connect.cmd_MapSwitchTopicToCallOut.DoClick()
        Assert.True(s.IsCalloutTopic And s.IsSelected)
        ' S becomes M's first callout and stays selected. A second click turns it back into an
        ' ordinary subtopic of M.
        Assert.Same(s, m.CalloutTopics.Item(1))
        Connect.cmd_MapSwitchTopicToCallOut.DoClick()
        Assert.False(s.IsCalloutTopic)
        Assert.Same(m, s.ParentTopic)
        Sel(doc, "M")
        Connect.cmd_MapSwitchTopicToCallOut.DoClick()
        ' Messages.Single proves that the refusal for M was the only message box during the whole
        ' test.
        Assert.Equal("You cannot select a Main Topic.", Messages.Single())
    End Sub

    <Fact>
    Public Sub TaskPainterCopiesOneTopicsTaskAndPaintsItOnTheNextSelectionOnly()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""From""><task startDate=""2024-05-01"" dueDate=""2024-05-03"" complete=""50"" priority=""3"" resources=""Ann"" duration=""960""/>" &
                          "<icon stock=""mmStockIconPadlockLocked""/><icon custom=""sig1""/></topic><topic text=""To""/><topic text=""Other""/><topic text=""Undated""><task priority=""2""/></topic></topic></map>")
        ' The painter works on selection changes, so the selection-changed handler is hooked
        ' before any Sel call and unhooked at the end.
        Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()
        ' Markers-loaded, auto relationship, auto task and extended properties are switched off;
        ' the final assertion checks that the painter did not set settMarkersLoaded back on.
        Settings.settMarkersLoaded = False : Settings.AutoRelationship = False : Settings.AutoTask = False : Settings.SettExtendedPropertiesEnabled = False
        Sel(doc, "From")
        Connect.cmd_MapTaskPainter = New Command() : Connect.cmd_MapTaskPainter.DoClick()
        ' A second click before any new selection is expected to leave nothing to paint, which the
        ' check on Other confirms.
        Connect.cmd_MapTaskPainter.DoClick()
        Sel(doc, "Other")
        Assert.True(FindTopic(doc.CentralTopic, "Other").Task.IsEmpty)
        Sel(doc, "From")
        ' Copies From's task again. The very next selection, To, receives priority 3, complete 50
        ' and a 2-day duration.
        Connect.cmd_MapTaskPainter.DoClick()
        Dim t = Sel(doc, "To")
        Assert.Equal(New Double() {3, 50, 2}, New Double() {t.Task.Priority, t.Task.Complete, t.Task.GetDuration(MmDurationUnit.mmDurationUnitDay)})
        ' A task with no dates, painted on To, leaves To's dates.
        Sel(doc, "Undated")
        ' Undated has only a priority, so painting it on To changes the priority to 2 but keeps
        ' To's dates and resources, and the icons painted earlier.
        Connect.cmd_MapTaskPainter.DoClick()
        Sel(doc, "To")
        ' The handler is unhooked before the assertions, so a failure cannot leave it attached for
        ' the next test.
        Events.MEventDocumentSelectionChanged.EventDeInitDocumentSelectionChanged()
        Assert.Equal({#5/1/2024#, #5/3/2024#}, {t.Task.StartDate, t.Task.DueDate})
        Assert.Equal(MmTaskPriority.mmTaskPriority2, t.Task.Priority)
        Assert.Equal("Ann", t.Task.Resources)
        Assert.True(t.Icons.HasStockIcon(MmStockIcon.mmStockIconPadlockLocked) And t.Icons.HasCustomIcon("sig1"))
        Assert.False(Settings.settMarkersLoaded)
    End Sub

    <Theory>
    <InlineData(True, True)>
    <InlineData(False, False)>
    Public Sub TopicsToDatesAddsOneSubTopicPerDayOrRetitlesTheTopic(range As Boolean, dayName As Boolean)
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""Week""/></topic></map>")
        Dim w = Sel(doc, "Week")
        Answer(Of frmT2Date)(Sub(f)
                                 ' Both times are 23:00 local, which in New York is already the
                                 ' following day in UTC. The expected dates are still 4, 5 and 6
                                 ' March.
                                 f.DateTimePicker1.Value = #3/4/2024 23:00# : f.DateTimePicker2.Value = #3/6/2024 23:00#
                                 f.CheckBox2.Checked = range : f.CheckBox1.Checked = dayName
                                 f.btnOK.PerformClick()
                             End Sub)
        ' Away from UTC (New York): 23:00 local is already the next day in UTC.
        Dim tz = Environment.GetEnvironmentVariable("TZ")
        ' TZ is saved and restored around the command only, and TimeZoneInfo's cache is cleared
        ' each time so the change is actually seen.
        Environment.SetEnvironmentVariable("TZ", "America/New_York") : TimeZoneInfo.ClearCachedData()
        Connect.cmd_MapTopicToDate = New Command() : Connect.cmd_MapTopicToDate.DoClick()
        Environment.SetEnvironmentVariable("TZ", tz) : TimeZoneInfo.ClearCachedData()
        ' Builds the expected text: with dayName, the long weekday name, a space and the short
        ' date; otherwise just the short date.
        Dim d = Function(x As Date) If(dayName, x.ToString("dddd") & " ", "") & x.ToString("d")
        If range Then
            ' Range mode adds one subtopic per day from the first date to the last, both included:
            ' three days.
            Assert.Equal({#3/4/2024#, #3/5/2024#, #3/6/2024#}.Select(d), w.SubTopics.Select(Function(t) t.Text))
        Else
            Assert.Equal(d(#3/4/2024#), w.Text)
        End If
    End Sub

    <Theory>
    <InlineData("2", True, "Ab", "A" & vbCrLf & vbCrLf & "b")>
    <InlineData("1", False, "xyz", "x" & vbCrLf & "y" & vbCrLf & "z")>
    Public Sub VerticalTopicTextPutsEachLetterOnItsOwnLine(feeds As String, boundary As Boolean, text As String, expected As String)
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""" & text & """/></topic></map>")
        Dim t = Sel(doc, text)
        Answer(Of frmVerticalText)(Sub(f)
                                       ' "2" line feeds put two CRLFs between letters ("A", blank
                                       ' line, "b"); "1" puts one between each.
                                       f.ComboBox1.SelectedItem = feeds : f.CheckBox1.Checked = boundary
                                       f.btnOK.PerformClick()
                                   End Sub)
        Connect.cmd_MapVerticalTopicText = New Command() : Connect.cmd_MapVerticalTopicText.DoClick()
        Assert.Equal(expected, t.Text)
        ' A boundary is expected only when the checkbox was ticked, and it must have the summary
        ' sheared-elbow shape.
        Assert.Equal(boundary, t.HasBoundary AndAlso t.Boundary.Shape = MmBoundaryShape.mmBoundaryShapeSummaryShearedElbow)
    End Sub
End Class
