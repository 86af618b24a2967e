Imports MAPforMindManager.Forms
Imports Microsoft.Win32

''' <summary>About group jobs: User Guide, Unpack Resources, Settings, website, update check.</summary>
Public Class AboutGroupTests
    Inherits HostTest

    ''' <summary>
    ''' One Connect per test object, handed to NavigationTests.Cmd so the commands looked up act
    ''' through this instance.
    ''' </summary>
    Private ReadOnly AddIn As New Connect()
    ''' <summary>
    ''' The xdg-open program under stubs appends each call's arguments to this file, so a line in it
    ''' shows what was handed to the opener.
    ''' </summary>
    Private Shared ReadOnly OpenerLog As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")

    ' The update site on loopback, serving Folder\site; the check is pointed at it.
    Private Function UpdateSite(ParamArray versionFiles As String()) As WebServer.LoopbackServer
        ' Made up front so that a call with no version names still serves an existing but empty
        ' folder, where any version file request gets 404.
        Directory.CreateDirectory(Path.Combine(Folder, "site"))
        For Each v In versionFiles
            ' Each name v becomes site/addin_updates/MAP.<v>.txt under the served folder, e.g.
            ' "999.0" is served at <base>/addin_updates/MAP.999.0.txt.
            WriteFile(Path.Combine("site", "addin_updates", "MAP." & v & ".txt"), "current")
        Next
        Dim s As New WebServer.LoopbackServer(Path.Combine(Folder, "site"))
        Settings.settUpdateSiteUrl = s.Start().TrimEnd("/"c)
        ' Callers stop the returned server themselves; stopping it before a later check, as the
        ' week test does, makes that check find the site unreachable.
        Return s
    End Function

    Private Shared ReadOnly Property ThisVersion As String
        Get
            Dim v = FileVersionInfo.GetVersionInfo(GetType(Connect).Assembly.Location)
            Return v.FileMajorPart & "." & v.FileMinorPart
        End Get
    End Property

    Private Function UpdateCommandShown() As Boolean
        Dim c = NavigationTests.Cmd("cmd_MapCheckForUpdates", AddIn)
        ' Called first so the visibility and caption read next reflect the settings as they stand
        ' after the check.
        c.DoUpdateState(False, False)
        ' Both must hold: a visible command with any other caption does not count as the update
        ' offer.
        Return c.VisibleInRibbon AndAlso c.Caption = "MAP update available!"
    End Function

    <Fact>
    Public Sub UserGuideOpensTheInstalledGuideMapInTheHost()
        NavigationTests.Cmd("cmd_MapUserGuide", AddIn).DoClick()
        ' The expected full name is the guide map under the install folder's Resources; an empty
        ' Messages means the open showed no message box.
        Assert.Equal("/SampleSoft/MAP for MindManager/Resources/MAP for MindManager.mmap", Host.ActiveDocument.FullName)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub UnpackResourcesUnpacksThePackageIntoTheHostLibraryAndRecordsTheDate()
        Dim libDir = Path.Combine(Folder, "Library")
        ' The host's library setting points into the test folder so the unpacked files land where
        ' the test can look; Finally deletes the key again.
        Registry.CurrentUser.CreateSubKey(Commons.MmSettingsKey).SetValue("LocalLibraryDirectory", libDir)
        Try
            ' An old unpack date with the last update one day ago; the unpack must stamp today
            ' over the old date.
            Settings.settResourcesUnpackedDate = #1/1/2001#
            Settings.settLastUpdateDate = Date.Today.AddDays(-1)
            AddIn.cmd_ExtractMapPackResources = New Command()
            AddIn.cmd_ExtractMapPackResources.DoClick()
            Assert.Empty(Messages)
            ' Blank.png under Library/Images/MAP shows the package went into the library folder
            ' set above.
            Assert.True(File.Exists(Path.Combine(libDir, "Images", "MAP", "Blank.png")))
            Assert.Equal(Date.Today, Settings.settResourcesUnpackedDate)
            ' Unpacked today with the last update one day earlier, so the command hides.
            AddIn.cmd_ExtractMapPackResources.DoUpdateState(False, False)
            Assert.False(AddIn.cmd_ExtractMapPackResources.VisibleInRibbon)
            ' Shown again when the last update is not older than the unpack, or the images folder is gone.
            Settings.settLastUpdateDate = Date.Today
            ' Last update today equals the unpack date, which counts as not older, so the command
            ' shows.
            AddIn.cmd_ExtractMapPackResources.DoUpdateState(False, False)
            Assert.True(AddIn.cmd_ExtractMapPackResources.VisibleInRibbon)
            ' The update date goes back to yesterday so that only the deleted Images folder can
            ' explain the command showing again.
            Settings.settLastUpdateDate = Date.Today.AddDays(-1)
            Directory.Delete(Path.Combine(libDir, "Images"), True)
            AddIn.cmd_ExtractMapPackResources.DoUpdateState(False, False)
            Assert.True(AddIn.cmd_ExtractMapPackResources.VisibleInRibbon)
        Finally
            ' Runs even when an assert fails, so the library setting never outlives this test.
            Registry.CurrentUser.DeleteSubKey(Commons.MmSettingsKey)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsSaveTheOptionsAndGiveNameAndEmailToTheHost()
        Dim d = OpenMap("<map><topic text=""C""/></map>")
        ' Starts False so that True after Reload proves the form's check box was saved.
        Settings.settDualRibbonEnabled = False
        ' The handler is set before the click, since the click is what shows FrmMapOptions.
        Answer(Of FrmMapOptions)(Sub(f)
                                     f.TextBox1.Text = "Ann Example"
                                     f.TextBox2.Text = "ann@example.org"
                                     f.cbUseUsernameForCurrentMap.Checked = True
                                     f.cbEnableDualRibbons.Checked = True
                                     ' btnUpdate applies the values; in the next test btnClose
                                     ' leaves the host name as it was.
                                     f.btnUpdate.PerformClick()
                                 End Sub)
        NavigationTests.Cmd("cmd_MapSettings", AddIn).DoClick()
        ' The host options and the open map d both get the same name and e-mail.
        Assert.Equal({"Ann Example", "ann@example.org"}, {Host.Options.UserName, Host.Options.UserEmail})
        Assert.Equal({"Ann Example", "ann@example.org"}, {d.Properties.AuthorName, d.Properties.EmailAddress})
        ' Reload rereads the stored settings, so True here means the value was saved, not only set
        ' in memory.
        Settings.Reload()
        Assert.True(Settings.settDualRibbonEnabled)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SettingsCloseKeepsTheHostNameAndSmartDialogsAndCentredFormsExcludeEachOther()
        Answer(Of FrmMapOptions)(Sub(f)
                                     f.TextBox1.Text = "Bob"
                                     f.cbxSmartForms.Checked = True
                                     f.btnClose.PerformClick()
                                 End Sub)
        AddIn.cMapSettings_Click()
        ' The typed name does not reach the host through Close, but the check boxes still take
        ' effect.
        Assert.NotEqual("Bob", Host.Options.UserName)
        ' Checking smart forms leaves centred forms off.
        Assert.Equal({True, False}, {Settings.settUseSmartForms, Settings.settDisplayFormsCenterScreen})
        Answer(Of FrmMapOptions)(Sub(f)
                                     f.cbDisplayFormsInCenterScreen.Checked = True
                                     f.btnClose.PerformClick()
                                 End Sub)
        AddIn.cMapSettings_Click()
        ' Checking centred forms in turn clears smart forms, so in both runs only one of the pair
        ' is True.
        Assert.Equal({False, True}, {Settings.settUseSmartForms, Settings.settDisplayFormsCenterScreen})
        ' Restored and saved so the stored setting does not carry into later tests.
        Settings.settDisplayFormsCenterScreen = False
        Settings.Save()
    End Sub

    <Fact>
    Public Sub WebsiteLinkHandsTheAddressToTheOpener()
        ' Deleted first so that a match in the log can only come from this click.
        File.Delete(OpenerLog)
        NavigationTests.Cmd("cmd_MapWebsiteLink", AddIn).DoClick()
        Assert.True(NavigationTests.Opened(MAPforMindManager.My.Resources.Web_URL))
    End Sub

    <Fact>
    Public Sub StartUpCheckThreadFindsNoUpdateWhileTheSiteListsThisVersion()
        ' The site lists only this build's version, so the thread must find nothing newer.
        Dim site = UpdateSite(ThisVersion)
        ' Starts True so that False afterwards proves the check ran and cleared it.
        Settings.settUpdateAvailable = True
        ' Eight days back is past the weekly wait, so the check is due.
        Settings.settLastUpdateDate = Date.UtcNow.AddDays(-8)
        ' Join waits at most 20 s; True means the thread finished, so a stuck thread fails the
        ' test instead of hanging it.
        Assert.True(M_CheckForUpdates.UpdateThread().Join(20000))
        site.Stop()
        Assert.False(Settings.settUpdateAvailable)
        ' The last update date is restamped to within the past minute of UTC now.
        Assert.True(Settings.settLastUpdateDate > Date.UtcNow.AddMinutes(-1))
        Assert.False(UpdateCommandShown())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NewerVersionOnTheSiteSetsUpdateAvailableAndShowsTheUpdateCommand()
        ' 999.0 is newer than this build's major.minor, so an update must be found.
        Dim site = UpdateSite("999.0")
        Settings.settLastUpdateDate = Date.UtcNow.AddDays(-8)
        ' No answers the update prompt; that prompt is still recorded as the single message
        ' checked below.
        MessageAnswer = DialogResult.No
        MFirstInstallOrUpdate.CheckForMapUpdate()
        site.Stop()
        Assert.True(Settings.settUpdateAvailable)
        ' Single also fails if any other message was shown.
        Assert.Contains("update available", Messages.Single())
        Assert.True(UpdateCommandShown())
        ' Deleted so that the match below comes from the update command's click.
        File.Delete(OpenerLog)
        NavigationTests.Cmd("cmd_MapCheckForUpdates", AddIn).DoClick()
        Assert.True(NavigationTests.Opened(MAPforMindManager.My.Resources.Download_URL))
    End Sub

    <Fact>
    Public Sub UpdateCheckWaitsAWeekAndTakesAnUnreachableSiteForNoUpdate()
        Dim site = UpdateSite()
        ' Exactly seven days ago: the check is not yet due, so neither setting changes.
        Dim last = Date.UtcNow.AddDays(-7)
        Settings.settUpdateAvailable = True
        Settings.settLastUpdateDate = last
        MFirstInstallOrUpdate.CheckForMapUpdate()
        Assert.Equal({True, True}, {Settings.settUpdateAvailable, Settings.settLastUpdateDate = last})
        ' Stopped so that the next check cannot reach the site.
        site.Stop()
        ' One more day back makes the check due; the unreachable site then counts as no update,
        ' clearing the flag and stamping a new date.
        Settings.settLastUpdateDate = last.AddDays(-1)
        MFirstInstallOrUpdate.CheckForMapUpdate()
        Assert.False(Settings.settUpdateAvailable)
        Assert.True(Settings.settLastUpdateDate > last)
        Assert.Empty(Messages)
    End Sub
End Class
