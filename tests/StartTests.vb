Imports System.Drawing
Imports System.Reflection
Imports Extensibility
Imports MAPforMindManager.Capabilities.TopicCount
Imports MAPforMindManager.Capabilities.TopicTrackerLE
Imports MAPforMindManager.Modules

''' <summary>The start (OnConnection behind the licence), the joined names and the Mono mends of the dialogs.</summary>
Public Class StartTests
    Inherits HostTest

    ''' <summary>
    ''' Empty array passed as the custom argument of every add-in lifecycle call.
    ''' </summary>
    Private ReadOnly Custom As Array = New Object() {}

    ''' <summary>Connects the add-in as the host does, answering the splash; returns the licence status it showed.</summary>
    Private Function StartAddin(addin As Connect) As String
        Dim status As String = Nothing
        Settings.settCheckForUpdates = False
        ' The splash is shown during OnConnection. The callback captures its licence label and
        ' presses Continue so the start can go on.
        Answer(Of F_Splash)(Sub(f)
                                status = f.lblLicenseStatus.Text
                                f.btnContinue.PerformClick()
                            End Sub)
        ' Connects as a host startup would, with no add-in instance object.
        addin.OnConnection(Host, ext_ConnectMode.ext_cm_Startup, Nothing, Custom)
        Return status
    End Function

    <Fact>
    Public Sub TheStartShowsTheLicenceStatusAndStopsAtTheRefusedCheck()
        OpenMap("<map><topic text=""C""/></map>")
        Dim addin As New Connect()
        Assert.Equal("No licence key entered", StartAddin(addin))
        ' With no key the licence check refuses, so OnConnection stops before any command or
        ' ribbon tab is made. The later lifecycle calls must still run without showing messages.
        Assert.Empty(Host.Commands)
        Assert.Empty(Host.Ribbon.Tabs)
        addin.OnStartupComplete(Custom)
        addin.OnBeginShutdown(Custom)
        addin.OnDisconnection(ext_DisconnectMode.ext_dm_HostShutdown, Custom)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AnEmptyHostUserNameIsAskedForAtStartupComplete()
        ' An empty host user name makes OnStartupComplete show the user-settings form, whose
        ' answer is written back to the host options.
        Host.Options.UserName = ""
        Dim addin As New Connect()
        StartAddin(addin)
        Answer(Of FrmMindManagerUserSettings)(Sub(f)
                                                  f.txbName.Text = "Ann Example"
                                                  f.btnOK.PerformClick()
                                              End Sub)
        addin.OnStartupComplete(Custom)
        Assert.Equal("Ann Example", Host.Options.UserName)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub TheAboutCommandShowsTheSplashAsAboutWithTheStatus()
        ' A fresh ClsOptions, so the about splash reports the status for no key.
        Commons.oOptions = New ClsOptions()
        Dim addin As New Connect(), cmd As New Command(), seen As String = Nothing
        ' cmd_MapAbout is a non-public instance property, so it is set on this add-in object
        ' rather than through Cmd with a Nothing target.
        GetType(Connect).GetProperty("cmd_MapAbout", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(addin, cmd)
        Answer(Of F_Splash)(Sub(f)
                                ' In about mode Continue reads "&OK" and the enter-key button is
                                ' visible. Help is pressed so the help map is opened.
                                seen = f.btnContinue.Text & "|" & f.lblLicenseStatus.Text & "|" & f.btnEnter.Visible
                                f.btnHelp.PerformClick()
                            End Sub)
        ' Log deleted so Opened can match only the line written by this click.
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log"))
        cmd.DoClick()
        Assert.Equal("&OK|No licence key entered|True", seen)
        Assert.True(NavigationTests.Opened("/Resources/MAP for MindManager.mmap"))
    End Sub

    <Fact>
    Public Sub FormatFillsNumberedMarkersOnceAndLineBreaks()
        ' Worked: %1% gives "a", %9% gives "z" and %n% gives CRLF. %2% has no argument and stays
        ' literal, %lf% gives LF and %1% again gives "a".
        Assert.Equal("a-z" & vbCrLf & "%2%" & vbLf & "a", f_Format("%1%-%9%%n%%2%%lf%%1%", "a", p9:="z"))
        ' The "%2%" put in for %1% is not replaced again, giving "%2%b" and not "bb".
        Assert.Equal("%2%b", f_Format("%1%%2%", "%2%", "b"))
        Assert.Equal("", f_Format(Nothing))
    End Sub

    <Fact>
    Public Sub NoKeyIsMissingAnyKeyIsInvalidAndNeitherPasses()
        Dim lic As New ClsLicense()
        ' The key is stored outside this object (a new ClsOptions reads it back), so Finally
        ' empties it to keep it from reaching later tests.
        Try
            lic.KeyText = ""
            Assert.Equal(ClsLicense.EnumLicenseKeyStatus.LksKeyMissing, lic.LicenseStatus)
            Assert.False(lic(-1))
            ' The spaces are trimmed when the key is stored, as opts.License shows. A well-formed
            ' but wrong key is Invalid, fails check -1 and forces the splash.
            lic.KeyText = " ABCD-1234-EFGH-5678 "
            Assert.Equal(ClsLicense.EnumLicenseKeyStatus.LksInvalid, lic.LicenseStatus)
            Assert.Equal("The licence key is not valid", lic.LicenseStatusAsString)
            Dim opts As New ClsOptions()
            Assert.Equal("ABCD-1234-EFGH-5678", opts.License.KeyText)
            Assert.False(opts.License(-1))
            Assert.True(opts.ForceSplash)
        Finally
            lic.KeyText = ""
        End Try
    End Sub

    <Fact>
    Public Sub WhatTheStartWritesIsWhereTheJobsReadIt()
        StartAddin(New Connect())
        ' Folders that OnConnection must create, including TEMP under the user documents path.
        For Each d In {Connect.str_GeneralTempFolder, Connect.str_QuickPDFTempFolder, Connect.str_ImageExportPath, MtMVariables.mMUserDocsPath & "\TEMP"}
            Assert.True(Directory.Exists(d), d)
        Next
        ' The Map Tracker catalogue holds the category images read from the install folder.
        Using db As New System.Data.SQLite.SQLiteConnection("Data Source=" & Settings.mtDefaultDatabasePath.Replace("\", "/")), c = db.CreateCommand()
            db.Open()
            c.CommandText = "SELECT CategoryImage FROM MapCategories WHERE CategoryName = 'All Maps'"
            Assert.Equal(File.ReadAllBytes((Connect.str_MapAppPath & "Resources\Images\All_Maps.png").Replace("\", "/")), CType(c.ExecuteScalar(), Byte()))
        End Using
        ' The task-pane keys OnConnection created are the ones MMapSettings writes and reads.
        Dim pane = Host.TaskPanes.Add(0, "", "Pane", "Pane " & Guid.NewGuid().ToString("N"))
        pane.TabVisible = False
        ' The keys record TabVisible as False. Setting it to True and calling InitializeTaskPanes
        ' restores False, which shows that writing and reading use the same keys.
        MMapSettings.CreateTaskPaneRegistryKeys()
        pane.TabVisible = True
        MMapSettings.InitializeTaskPanes()
        Assert.False(pane.TabVisible)
        ' My.Settings keeps a saved value across a reload.
        Settings.settTopicHomeMapName = "Saved.mmap" : Settings.Save()
        Settings.settTopicHomeMapName = "Unsaved.mmap" : Settings.Reload()
        Assert.Equal("Saved.mmap", Settings.settTopicHomeMapName)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NewFormScreenPositionPlacesByTheSettings()
        ' Host window at (20,10), size 500x400: right edge 520, centre (270,210). The dialog's
        ' actual size is read into w and h.
        Using win As New Form With {.StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(20, 10, 500, 400)}, dlg As New Form With {.Size = New Size(200, 100)}
            Dim w = dlg.Width, h = dlg.Height
            Host.hWnd = win.Handle.ToInt32()
            Try
                Settings.settUseSmartForms = False : Settings.settDisplayFormsCenterScreen = True
                Assert.Equal(New Point(270 - CInt(w / 2), 210 - CInt(h / 2)), Connect.NewFormScreenPosition(dlg))
                Settings.settDisplayFormsCenterScreen = False
                ' Not centred: the dialog sits at the host's top right, 10 px in from the right
                ' edge, at top + 10 = 20.
                Assert.Equal(New Point(520 - (w + 10), 20), Connect.NewFormScreenPosition(dlg))
                Host.Options.LeftHandedUserInterface = True
                ' Left-handed: the host's top left plus 10 px on each axis, giving (30,20).
                Assert.Equal(New Point(30, 20), Connect.NewFormScreenPosition(dlg))
                Settings.settUseSmartForms = True
                Cursor.Position = New Point(450, 350)
                ' Smart forms follow the cursor. Near the bottom right the dialog goes up and to
                ' the left, with a 5 px gap; for a 200x100 dialog at (450,350) that is (245,245).
                Assert.Equal(New Point(450 - (w + 5), 350 - (h + 5)), Connect.NewFormScreenPosition(dlg))
                Cursor.Position = New Point(100, 60)
                ' With room to spare, the dialog sits 5 px right of and below the cursor.
                Assert.Equal(New Point(105, 65), Connect.NewFormScreenPosition(dlg))
                Host.hWnd = 0 : Settings.settUseSmartForms = False
                Dim wa = Screen.PrimaryScreen.WorkingArea
                ' With no host window it falls back to 10 px inside the primary screen's working
                ' area.
                Assert.Equal(New Point(wa.Left + 10, wa.Top + 10), Connect.NewFormScreenPosition(dlg))
            Finally
                ' Restores the placement settings other tests expect.
                Settings.settUseSmartForms = False : Settings.settDisplayFormsCenterScreen = True
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TopicCountOptionsOpensAnimatedInPlaceOnScreenAndCloses()
        OpenMap("<map><topic text=""C""><topic text=""A""/></topic></map>").CentralTopic.SelectOnly()
        ' With the count not on by default, the command opens the options form.
        Settings.SettTopicCountDefaultOn = False
        Dim shown As Rectangle, size As Size
        Answer(Of f_TopicCountOptions)(Sub(f)
                                           shown = f.Bounds : size = f.Size
                                           f.btnClose.PerformClick()
                                       End Sub)
        Connect.cmd_TopicCount = New Command()
        Connect.cmd_TopicCount.DoClick()
        Dim wa = Screen.PrimaryScreen.WorkingArea
        ' Expected spot: half the working area's Right and Bottom, less half the form's size.
        Assert.Equal(New Point(CInt(wa.Right / 2) - CInt(size.Width / 2), CInt(wa.Bottom / 2) - CInt(size.Height / 2)), shown.Location)
        Assert.True(Screen.PrimaryScreen.Bounds.IntersectsWith(shown))
        ' Once closed, no options form may stay visible.
        Assert.DoesNotContain(System.Windows.Forms.Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is f_TopicCountOptions AndAlso f.Visible)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub TopicTrackerLEControlStripsRegisterAndUnregister()
        M_TopicTrackeLEControlStrips.InitialiseTopicTrackerLEControlStrips()
        Assert.Equal("Topic TrackerLE: Refresh Topic", Host.ControlStripTypeRegistry.Types("cs_RefreshTrackedTopic").FriendlyName)
        ' The disconnected type carries five context-menu entries.
        Assert.Equal(5, Host.ControlStripTypeRegistry.Types("cs_RefreshTrackedTopicDisconnected").ContextMenu.Count)
        M_TopicTrackeLEControlStrips.DeInintialiseTopicTrackerLEControlStrips()
        ' Deinitialising removes every type it registered.
        Assert.Empty(Host.ControlStripTypeRegistry.Types)
        Assert.Empty(Messages)
    End Sub
End Class
