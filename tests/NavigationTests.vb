Imports System.Reflection
Imports MAPforMindManager.Controls
Imports MAPforMindManager.Forms

''' <summary>Navigation jobs: Collection Access, Home Topic, MAP Favourites, map-sharing sites.</summary>
Public Class NavigationTests
    Inherits HostTest

    Private Const HomeMap = "<map><topic text=""C""><topic text=""A""/><topic text=""Home"" guid=""{H1}""/><topic text=""B""/></topic></map>"

    ''' <summary>Waits (bounded) until the xdg-open stand-in has logged a line holding text.</summary>
    Friend Shared Function Opened(text As String) As Boolean
        ' The log path is fixed under HOME, and Opened only reads it. Any earlier line holding the
        ' text also counts, so callers either delete the file first or search for a fresh guid
        ' tag.
        Dim log = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        ' Polls every 50 ms for up to 20 s, because the opener writes its line from another
        ' process after the call returns. A match returns at once; a timeout returns False, so the
        ' caller's Assert.True fails instead of hanging.
        Dim until = Now.AddSeconds(20)
        Do
            ' File.Exists covers the first polls, before the opener has created the log.
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains(text) Then Return True
            Threading.Thread.Sleep(50)
        Loop While Now < until
        Return False
    End Function

    ' A new stand-in command in Connect's (WithEvents) field of that name, as the host's Commands.Add would give.
    Friend Shared Function Cmd(name As String, Optional target As Connect = Nothing) As Command
        Dim c As New Command()
        ' In VB a WithEvents field is reached through a property whose setter hooks the Handles
        ' methods to the new object. Setting it this way wires Connect's click handler to this
        ' Command, so DoClick reaches the handler. The static and instance flags both apply, so a
        ' Nothing target serves shared commands and a Connect instance serves per-instance ones.
        GetType(Connect).GetProperty(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance).SetValue(target, c)
        Return c
    End Function

    Private Shared Sub Commit(c As ComboBox, index As Integer)
        ' Setting SelectedIndex raises only SelectedIndexChanged. SelectionChangeCommitted is
        ' raised by WinForms only on user input, so the protected method is invoked by reflection
        ' to run the form's user-choice handlers.
        c.SelectedIndex = index
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The browser form is handed to the host as its one "MAP Favourites" window (Mono's WebBrowser has no engine,
    ' so the address it is given can't be read back).
    Private Sub AssertBrowserWindow()
        ' Single() fails if a second window was added rather than the one browser form being
        ' reused.
        Dim w = Host.CustomMdiWindows.Single()
        Assert.Equal("MAP Favourites", w.Title)
        ' The window is matched by the browser form's handle as Int32, the form in which the host
        ' keeps custom window handles.
        Assert.Equal(Connect.brw_MapBrowser.Handle.ToInt32, w.Handle)
        Assert.True(w.IsActive)
    End Sub

    <Fact>
    Public Sub CollectionAccessOpensTheCollectionsMapsMarksBrokenShortcutsAndClosesThem()
        Dim good = WriteFile("Plan.mmap", "<map><topic text=""Plan""/></map>")
        Dim col As New MapShortcutCollection With {.Name = "Work"}
        col.Add(good, "Plan")
        col.Add(Path.Combine(Folder, "Gone.mmap"), "Gone")
        ' The collection is appended through the non-public list field L of the host's Coll, so
        ' the form lists it with one good shortcut and one missing file.
        DirectCast(GetType(Coll(Of MapShortcutCollection)).GetField("L", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Host.MapShortcutCollections), List(Of MapShortcutCollection)).Add(col)
        ' Assigning a new Command wires the handler, and DoClick then opens FrmMapCollections for
        ' the assertions below.
        Connect.cmd_MapCollectionAccess = New Command()
        Connect.cmd_MapCollectionAccess.DoClick()
        Dim f = System.Windows.Forms.Application.OpenForms.OfType(Of FrmMapCollections)().Single()
        Dim item = f.ListView1.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal({"Work", "2"}, {item.Text, CStr(item.ImageIndex)})
        ' Checked so the form is still open for the second click on the Close item.
        f.cbxKeepOpen.Checked = True
        Dim click = Sub(i As ListViewItem)
                        Dim r = i.Bounds
                        ' The click is made by calling the form's private MouseDown handler with a
                        ' point 2 px inside the item's bounds, so the handler finds the item from
                        ' the coordinates.
                        f.GetType().GetMethod("ListView1_MouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.ListView1, New MouseEventArgs(MouseButtons.Left, 1, r.X + 2, r.Y + 2, 0)})
                    End Sub
        click(item)
        Assert.Equal(good, Host.ActiveDocument.FullName)
        ' Opening the collection reports the missing map in one message and renames that shortcut
        ' in place with the broken-link suffix.
        Assert.Contains("Gone, appears to be broken", Messages.Single())
        Assert.Equal({"Plan", "Gone - ***-Link Broken-***"}, col.Select(Function(s) s.Name).ToArray())
        ' After opening, the list holds an item tagged "Close" that carries the collection's name.
        ' Clicking it closes every open document.
        Dim closeItem = f.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) CStr(i.Tag) = "Close")
        Assert.Equal("Work", closeItem.Text)
        click(closeItem)
        Assert.Equal(0, Host.Documents(False).Count)
        ' Closing must leave no MapCollectionUri marker written into the saved map.
        Assert.DoesNotContain("MapCollectionUri", File.ReadAllText(good))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub HomeTopicIsSetThenReachedFromAnotherMapThenCleared()
        Dim home = OpenMap(HomeMap, "Home.mmap")
        FindTopic(home.CentralTopic, "Home").SelectOnly()
        ' Setting the home stores four values from the selected topic: the full path, the guid,
        ' the file name and the topic text.
        Cmd("cmd_MapHomeTopicSet").DoClick()
        Assert.Equal({home.FullName, "{H1}", "Home.mmap", "Home"}, {Settings.settTopicHomeMapPath, Settings.settTopicHomeTopicGUID, Settings.settTopicHomeMapName, Settings.settTopicHomeTopicText})
        ' Closed so that the main command has to reopen Home.mmap from the stored path.
        home.Close()
        OpenMap("<map><topic text=""Other""/></map>", "Other.mmap")
        Connect.cmd_MapHomeTopicMain = New Command()
        Connect.cmd_MapHomeTopicMain.DoClick()
        Assert.Equal(Path.Combine(Folder, "Home.mmap"), Host.ActiveDocument.FullName)
        Assert.Equal("Home", Host.ActiveDocument.Selection.PrimaryTopic.Text)
        ' Once the home topic is deleted, no other topic is taken for it.
        FindTopic(Host.ActiveDocument.CentralTopic, "Home").Delete()
        ' The central topic is selected first, so the assertion shows that once the guid is gone
        ' the click leaves the selection where it was.
        Host.ActiveDocument.CentralTopic.SelectOnly()
        Connect.cmd_MapHomeTopicMain.DoClick()
        Assert.Equal("C", Host.ActiveDocument.Selection.PrimaryTopic.Text)
        Cmd("cmd_MapHomeTopicClear").DoClick()
        Assert.False(Settings.settTopicHomeSet)
        ' Joining the two settings checks in one assert that both are emptied.
        Assert.Equal("", Settings.settTopicHomeMapPath & Settings.settTopicHomeTopicGUID)
    End Sub

    <Fact>
    Public Sub HomeTopicMainSetsTheHomeOnlyOnASavedMap()
        ' Clears any home left by earlier tests, so settTopicHomeSet starts out False.
        Connect.cMapHomeTopicClear_Click()
        ' With no map open this only reports "There is no Map open!". The next click, on a new
        ' unsaved document, reports that it must be saved. Neither click sets a home.
        Connect.cMapHomeTopicMain_Click()
        Host.Documents.Add()
        Connect.cMapHomeTopicMain_Click()
        Assert.Equal({"There is no Map open!", "This Map needs to be saved!"}, Messages.ToArray())
        Assert.False(Settings.settTopicHomeSet)
        Dim d = OpenMap(HomeMap)
        FindTopic(d.CentralTopic, "B").SelectOnly()
        ' With a saved map active and no home set, the main command makes the selected topic ("B")
        ' the home.
        Connect.cMapHomeTopicMain_Click()
        Assert.True(Settings.settTopicHomeSet)
        Assert.Equal("B", Settings.settTopicHomeTopicText)
        ' Cleared again so later tests do not see a home topic.
        Connect.cMapHomeTopicClear_Click()
    End Sub

    <Fact>
    Public Sub FavouriteConfiguredAsDefaultUrlOpensInTheBrowserWindow()
        ' cmd_MyLink1 must exist before the dialog saves, because saving favourite 1 also updates
        ' this command's caption.
        Connect.cmd_MyLink1 = New Command()
        ' Answer runs this callback when the form is shown. It fills favourite slot 0 as type
        ' index 3, which the settings then hold as "url".
        Answer(Of UcMapFavouritesFrm)(Sub(f)
                                          Commit(f.cboFavourite, 0)
                                          Commit(f.cboType, 3)
                                          f.txtFavouriteCaption.Text = "Docs"
                                          f.txtFavouriteTarget.Text = "http://127.0.0.1:9/docs"
                                          f.cbDefaultFavourite.Checked = True
                                          f.cbExternalBrowser.Checked = False
                                          f.btnUpdate.PerformClick()
                                      End Sub)
        Connect.cmd_MyLinksConfig = New Command()
        Connect.cmd_MyLinksConfig.DoClick()
        Assert.Equal({"url", "Docs", "http://127.0.0.1:9/docs"}, {Settings.MyLink1Type, Settings.MyLink1Caption, Settings.MyLink1Target})
        Assert.Equal("Docs", Connect.cmd_MyLink1.Caption)
        Assert.Equal("Docs", MAPforMindManager.Modules.MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Text)
        Dim shown As String = Nothing
        Answer(Of UcMapFavouritesFrm)(Sub(f)
                                          Commit(f.cboFavourite, 0)
                                          ' Reselecting slot 0 reloads the saved target, type
                                          ' index and icon into the form. These are collected into
                                          ' one string and compared after the dialog closes.
                                          shown = f.txtFavouriteTarget.Text & " " & f.cboType.SelectedIndex & " " & (f.pbIcon.Image IsNot Nothing)
                                          f.btnClose.PerformClick()
                                      End Sub)
        Connect.cmd_MyLinksConfig.DoClick()
        Assert.Equal("http://127.0.0.1:9/docs 3 True", shown)
        Assert.Empty(Messages)
        ' Favourite 1 is the default and is not sent to an external browser, so the main
        ' favourites command shows it in the browser window.
        Connect.cmd_MapFavsMain = New Command()
        Connect.cmd_MapFavsMain.DoClick()
        AssertBrowserWindow()
    End Sub

    <Fact>
    Public Sub FavouriteLinksHandFilesToTheOpenerMapsToTheHostAndMacrosToRunMacro()
        ' The guid goes into both the file name and the URL, so Opened matches this run's calls
        ' and not lines left in the log by earlier runs.
        Dim tag = Guid.NewGuid().ToString("N")
        Dim doc = WriteFile(tag & ".txt", "x"), map = WriteFile("Fav.mmap", "<map><topic text=""Fav""/></map>"), mac = WriteFile("m.mmbas", "")
        Settings.MyLink2Type = "file" : Settings.MyLink2Target = doc
        Settings.MyLink3Type = "map" : Settings.MyLink3Target = map
        Settings.MyLink4Type = "macro" : Settings.MyLink4Target = mac
        ' Marked external, so this URL goes to the opener rather than to the browser window.
        Settings.MyLink5Type = "url" : Settings.MyLink5External = True : Settings.MyLink5Target = "http://127.0.0.1:9/" & tag
        Connect._cmdMyLink2_Click()
        ' Waiting for the file's line before the URL link starts keeps two opener calls from
        ' writing to the log at the same time.
        Assert.True(Opened(doc))
        Connect._cmdMyLink3_Click()
        Connect._cmdMyLink4_Click()
        ' One opener at a time: the stand-in's log appends of two at once can overwrite each other.
        Connect._cmdMyLink5_Click()
        Assert.True(Opened("http://127.0.0.1:9/" & tag))
        Assert.Equal("Fav", Host.ActiveDocument.CentralTopic.Text)
        ' The macro link is handed to the host's RunMacro with its exact path.
        Assert.Equal({mac}, Host.RanMacros.ToArray())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FavouritesMainRunsOnlyTheFirstDefaultLink()
        Dim a = WriteFile("a.mmbas", ""), b = WriteFile("b.mmbas", "")
        Settings.MyLink1Default = False : Settings.MyLink2Default = False
        ' Slots 3 and 4 are both defaults with different macros. Only slot 3's macro "a" may run,
        ' because the first default wins.
        Settings.MyLink3Default = True : Settings.MyLink3Type = "macro" : Settings.MyLink3Target = a
        Settings.MyLink4Default = True : Settings.MyLink4Type = "macro" : Settings.MyLink4Target = b
        Connect._cmdMapFavsMain_Click()
        ' With every default off, the second click runs nothing, so RanMacros still holds a single
        ' entry.
        Settings.MyLink3Default = False : Settings.MyLink4Default = False : Settings.MyLink5Default = False
        Connect._cmdMapFavsMain_Click()
        Assert.Equal({a}, Host.RanMacros.ToArray())
    End Sub

    <Fact>
    Public Sub BiggerplateUploadSavesTheMapPutsItsPathOnTheClipboardAndShowsTheUploadDialog()
        ' The site window opened here has to be the same window the upload shows, because
        ' AssertBrowserWindow demands a single one.
        Connect._cmdMapsForThatWeb_Click()
        ' A new document has no saved path. The upload saves it, puts that path on the clipboard
        ' and then shows the upload dialog, which Answer closes.
        Dim d = Host.Documents.Add()
        d.CentralTopic.Text = "Shared"
        Answer(Of frmMftUpload)(Sub(f) f.btnClose.PerformClick())
        Connect.cmd_BiggerplateUpload = New Command()
        Connect.cmd_BiggerplateUpload.DoClick()
        Assert.Equal(d.FullName, Clipboard.GetText())
        ' The file's content shows that a real save happened before the path was copied.
        Assert.Contains("Shared", File.ReadAllText(d.FullName))
        Assert.Empty(Messages)
        AssertBrowserWindow()
        ' A second upload while the favourites window is the active window stops at the warning.
        Connect._cmdMapsForThatUpload_Click()
        Assert.Contains("Make sure you have a Map Window active", Messages.Single())
    End Sub

    <Fact>
    Public Sub SharingSiteLinkOpensTheSiteInTheOneBrowserWindow()
        Connect.cmd_MapsForThatWeb = New Command()
        Connect.cmd_MapsForThatWeb.DoClick()
        ' A second site link after MapsForThatWeb must still leave exactly one browser window, and
        ' it must be active.
        Connect._cmdBiggerplateTwitter_Click()
        AssertBrowserWindow()
        Assert.Empty(Messages)
    End Sub
End Class
