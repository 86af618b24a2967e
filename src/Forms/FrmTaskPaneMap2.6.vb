' Event handlers for the task pane's tool buttons and their context menus, covering Map Snap, Map
' Sweep, Map Tracker, Media Player, Move Task Start Date and Multi-File Linker. A left mouse-down
' on a tool button runs the tool through a shared routine on Connect, after checking for an open
' map and, for some tools, a selected topic. A right mouse-down opens that tool's context menu
' beside the button, on the side set by MindManager's left-handed option. Each menu has a
' ribbon-visibility toggle and a favorite toggle. These flip a Boolean in My.Settings, restyle the
' menu item and the pane button to match, and save the settings at once. All handlers share the
' MindManager application object Connect.OMapMm and the ribbon command objects held on Connect.
Imports MAPforMindManager.Controls
Imports MAPforMindManager.Modules
Imports Mindjet.MindManager.Interop.MmDocumentObjectType

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "Map Snap"

    ''' <summary>
    ''' Opens the Map Snap editor only when a map is active and its central topic carries attributes
    ''' in the Map Snap namespace. AndAlso short-circuits, so CentralTopic is never read when
    ''' ActiveDocument is Nothing.
    ''' </summary>
    Private Sub EditMapSnapToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditMapSnapToolStripMenuItem.Click

        'Check if the Central Topic contains Map Snap attributes
        If Connect.OMapMm.ActiveDocument IsNot Nothing AndAlso Connect.OMapMm.ActiveDocument.CentralTopic.ContainsAttributesNamespace("http://OlympicMapSnap") = True Then
            'Edit map snap settings
            MAPforMindManager.Connect.cMapSnapEdit_Click()
        Else
            ' The same message covers both failed checks: no active document, or an active
            ' document whose central topic lacks the Map Snap namespace.
            MsgBox("The current Map has no Map Snap settings. Please set up Map Snap for this Map.", MsgBoxStyle.Information, "Map Snap Information")
        End If

    End Sub

    ''' <summary>
    ''' Forwards straight to Connect with no check for an open map, so the folder can be opened even
    ''' when no map is loaded.
    ''' </summary>
    Private Sub OpenMapSnapFolderToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenMapSnapFolderToolStripMenuItem.Click
        'Open the Map Snap folder in Explorer
        MAPforMindManager.Connect.cMapSnapOpenSnapFolder_Click()
    End Sub

#End Region

#Region "Map Sweep"

    ''' <summary>
    ''' Computes the popup position first, then branches on the mouse button. Left runs the main Map
    ''' Sweep dialog and right shows cmsMapSweep. Other buttons, such as middle, fall through both
    ''' branches and do nothing.
    ''' </summary>
    Private Sub btnMapSweep_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMapSweep.MouseDown
        'get the location of the Ribbon Button in reference to the screen to use as the position of the menu that will be poped-up
        'Check if the user is right handed or left handed (In File -> MindManager Options -> User Interface) 
        Dim pnt As System.Drawing.Point
        ' Right-handed layout uses an X offset of minus the menu width, so the menu's right edge
        ' meets the button's left edge. For example, with a 200-pixel menu and the button's left
        ' edge at screen X 1500, the menu opens at X 1300. Left-handed layout offsets by the
        ' button width minus 3, so the menu opens just inside the button's right edge. The button
        ' is read from the form instance held in MTaskPaneMap2, not from Me.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMapSweep.PointToScreen(New System.Drawing.Point(0 - cmsMapSweep.Width, 0)) Else pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMapSweep.PointToScreen(New System.Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMapSweep.Width - 3, 0))

        ' pnt is computed for every mouse button but is only used in the right-click branch.
        If e.Button = MouseButtons.Left Then
            'Launches the Main DockingPanel dialog box
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' The guard counts all open documents rather than testing ActiveDocument, so any
                ' open map lets the dialog launch.
                Connect.cMaspSweepMain_Click()
            Else
                MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            ' Shows the context menu at the screen point computed above, so it sits beside the
            ' pane button rather than under the cursor.
            Me.cmsMapSweep.Show(pnt)
        End If
    End Sub

    ''' <summary>
    ''' Keeps four things in step: the MapSweepEnabled setting, this item's flag image and caption,
    ''' the pane button's border colour, and whether the Map Sweep ribbon command is visible. The
    ''' branch taken depends on the current setting, so each click flips the state.
    ''' </summary>
    Private Sub MapSweepEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles MapSweepEnabledInRibbon.Click
        'Toggle the visibility of this option in the Ribbon Menu
        If (My.Settings.MapSweepEnabled = True) Then
            My.Settings.MapSweepEnabled = False
            MapSweepEnabledInRibbon.Image = My.Resources.flag_red
            MapSweepEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            ' A red border marks a tool hidden from the ribbon. The olive border in the other
            ' branch marks it as shown. Both states use a 2-pixel width, so only the colour
            ' changes.
            btnMapSweep.FlatAppearance.BorderColor = Drawing.Color.Red
            btnMapSweep.FlatAppearance.BorderSize = 2

            ' Hides the ribbon command itself. The pane button stays usable, so the tool can still
            ' be run from here.
            Connect.cmd_MaspSweepMain.VisibleInRibbon = False
        Else
            My.Settings.MapSweepEnabled = True
            MapSweepEnabledInRibbon.Image = My.Resources.flag_green
            MapSweepEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapSweep.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnMapSweep.FlatAppearance.BorderSize = 2

            Connect.cmd_MaspSweepMain.VisibleInRibbon = True
        End If

        ' Settings are saved on every toggle, so the new ribbon state persists without relying on
        ' a later save.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Flips the settMapSweepFav setting and restyles both the menu item and the pane button to
    ''' match. Red pin and "Add" mean the tool is not a favorite. Green pin and "Remove" mean it is.
    ''' </summary>
    Private Sub MapSweepFavorite_Click(sender As System.Object, e As System.EventArgs) Handles MapSweepFavorite.Click
        'Toggle the favorite Map Sweep option
        If My.Settings.settMapSweepFav = True Then
            My.Settings.settMapSweepFav = False
            MapSweepFavorite.Image = My.Resources.pin_red
            MapSweepFavorite.Text = "Add to My Favorites"
            ' The Tag holds the button's category, "Map Actions", with a trailing asterisk only
            ' while the tool is a favorite. Both branches must keep the same base text.
            btnMapSweep.Tag = "Map Actions"
            ' Favorites are drawn in RoyalBlue. Non-favorites return to the system control-text
            ' colour, so they follow the Windows theme.
            btnMapSweep.ForeColor = Drawing.SystemColors.ControlText
        ElseIf My.Settings.settMapSweepFav = False Then
            My.Settings.settMapSweepFav = True
            MapSweepFavorite.Image = My.Resources.pin_green
            MapSweepFavorite.Text = "Remove from My Favorites"
            btnMapSweep.Tag = "Map Actions*"
            btnMapSweep.ForeColor = Drawing.Color.RoyalBlue
        End If
        ' Saved straight away, like the ribbon toggle, so the favorite flag survives a restart.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Shows UcMapSweepFrm modally at the position Connect.NewFormScreenPosition gives for it.
    ''' Nothing is read back from the dialog here.
    ''' </summary>
    Private Sub MapSweepSettings_Click(sender As System.Object, e As System.EventArgs) Handles MapSweepSettings.Click
        'Open the Map Sweep Settings dialog
        Dim cGmSet As New UcMapSweepFrm
        'Set the screen position of the dialog boxes
        cGmSet.Location = Connect.NewFormScreenPosition(cGmSet)
        'Execute the dialog
        If cGmSet.ShowDialog = DialogResult.Cancel Then
            ' The dialog is closed and disposed whatever ShowDialog returns. The Cancel branch
            ' differs only by leaving the method early.
            cGmSet.Close()
            cGmSet.Dispose()
            Exit Sub
        Else
            cGmSet.Close()
            cGmSet.Dispose()
        End If
    End Sub

    ' Menu strip buttons
    Private Sub CleanAttachmentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanAttachmentsToolStripMenuItem.Click
        ' Each cleanup item below follows the same pattern: when at least one map is open it
        ' forwards to its Connect routine, and otherwise it shows the shared "no map open"
        ' message. Only the Connect routine named in each handler differs.
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            ' Forwards to the attachment cleanup. Which map it acts on is decided by the Connect
            ' routine, since this handler only checks that some map is open.
            Connect.cMapSweepAttachments_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanBoundariesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanBoundariesToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepBoundary_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanBulletsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanBulletsToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepBullets_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanCalloutsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanCalloutsToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepCallOuts_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanFormulasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanFormulasToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepFormulas_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanHyperlinksToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanHyperlinksToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepHyperlinks_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanIconsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanIconsToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepIcons_click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanImagesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanImagesToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepImages_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanNotesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanNotesToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepNotes_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanPropertiesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanPropertiesToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepProperties_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanRelationshipsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanRelationshipsToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepRelationships_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanResourcesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanResourcesToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepResources_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    Private Sub CleanReviewCommentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanReviewCommentsToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepReviews_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' This is the last cleanup item. It follows the same guard, and the task cleanup is the only
    ''' part specific to it.
    ''' </summary>
    Private Sub CleanTasksToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanTasksToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            Connect.cMapSweepTasks_Click()
        Else
            MsgBox("There is no Map open!", vbInformation, "Map Sweep - No Map Open")
        End If
    End Sub

#End Region

#Region "Map Tracker"

    ''' <summary>
    ''' Same layout as the Map Sweep button. Left click opens the Map Manager and right click shows
    ''' cmsMapTracker beside the button.
    ''' </summary>
    Private Sub btnMapTracker_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMapTracker.MouseDown
        'get the location of the Ribbon Button in reference to the screen to use as the position of the menu that will be poped-up
        'Check if the user is right handed or left handed (In File -> MindManager Options -> User Interface) 
        Dim pnt As System.Drawing.Point
        ' In left-handed mode, with a 120-pixel-wide button whose left edge is at screen X 40, the
        ' menu opens at X 40 + 120 - 3 = 157, overlapping the button by 3 pixels.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMapTracker.PointToScreen(New System.Drawing.Point(0 - cmsMapTracker.Width, 0)) Else pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMapTracker.PointToScreen(New System.Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMapTracker.Width - 3, 0))

        ' Unlike Map Sweep, no open-map check is made before opening the Map Manager.
        If e.Button = MouseButtons.Left Then
            'Open Map Manager
            MAPforMindManager.Connect._cMtOpenMapManager_Click()
        ElseIf e.Button = MouseButtons.Right Then
            Me.cmsMapTracker.Show(pnt)
        End If
    End Sub

    ''' <summary>
    ''' Calls the same Connect routine as the ribbon's add-current-map button, with no open-map
    ''' check of its own.
    ''' </summary>
    Private Sub AddCurrentMapToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddCurrentMapToolStripMenuItem.Click
        'Reroute to the button in the ribbon
        MAPforMindManager.Connect._cMtAddCurrentMapToMapManager_click()
    End Sub

    ''' <summary>
    ''' Each click forwards to the ribbon's auto-mode toggle, so the on/off state is kept by
    ''' Connect, not by this form.
    ''' </summary>
    Private Sub AutoModeOnOffToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AutoModeOnOffToolStripMenuItem.Click
        'Reroute to the button in the ribbon
        MAPforMindManager.Connect._cMtAutoToggle_click()
    End Sub

    ''' <summary>
    ''' Same four-part toggle, driven by MapTrackerEnabled. Its ribbon target is the
    ''' CMtOpenCloseMapManager command.
    ''' </summary>
    Private Sub MapTrackerEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles MapTrackerEnabledInRibbon.Click
        If (My.Settings.MapTrackerEnabled = True) Then
            My.Settings.MapTrackerEnabled = False
            MapTrackerEnabledInRibbon.Image = My.Resources.flag_red
            MapTrackerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapTracker.FlatAppearance.BorderColor = Drawing.Color.Red
            btnMapTracker.FlatAppearance.BorderSize = 2

            ' Only the ribbon command is hidden. btnMapTracker still opens the Map Manager on a
            ' left click.
            Connect.CMtOpenCloseMapManager.VisibleInRibbon = False
        Else
            My.Settings.MapTrackerEnabled = True
            MapTrackerEnabledInRibbon.Image = My.Resources.flag_green
            MapTrackerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapTracker.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnMapTracker.FlatAppearance.BorderSize = 2

            Connect.CMtOpenCloseMapManager.VisibleInRibbon = True
        End If

        ' Persists the new MapTrackerEnabled value immediately.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The favorite flag for Map Tracker is stored in SettMapTrackerQL.
    ''' </summary>
    Private Sub MapTrackerFavorite_Click(sender As System.Object, e As System.EventArgs) Handles MapTrackerFavorite.Click
        'Toggle the favorite map tracker option
        If My.Settings.SettMapTrackerQL = True Then
            My.Settings.SettMapTrackerQL = False
            MapTrackerFavorite.Image = My.Resources.pin_red
            MapTrackerFavorite.Text = "Add to My Favorites"
            ' The base category here is "Navigation". The favorite branch appends the asterisk to
            ' the same text.
            btnMapTracker.Tag = "Navigation"
            btnMapTracker.ForeColor = Drawing.SystemColors.ControlText
        ElseIf My.Settings.SettMapTrackerQL = False Then
            My.Settings.SettMapTrackerQL = True
            MapTrackerFavorite.Image = My.Resources.pin_green
            MapTrackerFavorite.Text = "Remove from My Favorites"
            btnMapTracker.Tag = "Navigation*"
            btnMapTracker.ForeColor = Drawing.Color.RoyalBlue
        End If
        ' Persists the favorite flag immediately.
        My.Settings.Save()
    End Sub

#End Region

#Region "Media Player"

    ''' <summary>
    ''' A left click creates a media player topic through Connect. A right click shows
    ''' cmsMediaPlayer at the handedness-dependent point.
    ''' </summary>
    Private Sub btnMediaPlayer_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMediaPlayer.MouseDown
        'get the location of the Ribbon Button in reference to the screen to use as the position of the menu that will be poped-up
        'Check if the user is right handed or left handed (In File -> MindManager Options -> User Interface) 
        Dim pnt As System.Drawing.Point
        ' The same offsets as the other tool buttons: minus the menu width for right-handed users,
        ' or the button width minus 3 for left-handed users.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.PointToScreen(New System.Drawing.Point(0 - cmsMediaPlayer.Width, 0)) Else pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.PointToScreen(New System.Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMediaPlayer.Width - 3, 0))
        'Select what will be done with the Left or With the Right Mouse button
        If e.Button = MouseButtons.Left Then
            ' No map or selection check is made here, so any such requirement is left to the
            ' Connect routine.
            Connect.cmd_MediaPlayerTopic_Click()
        ElseIf e.Button = MouseButtons.Right Then
            Me.cmsMediaPlayer.Show(pnt)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same routine as a left click on btnMediaPlayer.
    ''' </summary>
    Private Sub CreateNewMediaPlayerTopicToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CreateNewMediaPlayerTopicToolStripMenuItem.Click
        'Reroute Click to the main Media Player ribbon button
        MAPforMindManager.Connect.cmd_MediaPlayerTopic_Click()
    End Sub

    Private Sub TsMediaPlayerSettings_Click(sender As System.Object, e As System.EventArgs) Handles TsMediaPlayerSettings.Click
    End Sub

    ''' <summary>
    ''' Driven by settMediaPlayerIsEnabledInRibbon. The ribbon target is cmd_MediaPlayerTopic, the
    ''' same command a left click on the pane button runs.
    ''' </summary>
    Private Sub TsMediaPlayerIsEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles TsMediaPlayerIsEnabledInRibbon.Click
        'Toggle the visibility of this option in the Ribbon Menu
        If (My.Settings.settMediaPlayerIsEnabledInRibbon = True) Then
            My.Settings.settMediaPlayerIsEnabledInRibbon = False
            TsMediaPlayerIsEnabledInRibbon.Image = My.Resources.flag_red
            TsMediaPlayerIsEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMediaPlayer.FlatAppearance.BorderColor = Drawing.Color.Red
            btnMediaPlayer.FlatAppearance.BorderSize = 2

            ' Hides only the ribbon entry. The pane button and the context menu item still create
            ' media player topics.
            Connect.cmd_MediaPlayerTopic.VisibleInRibbon = False
        Else
            My.Settings.settMediaPlayerIsEnabledInRibbon = True
            TsMediaPlayerIsEnabledInRibbon.Image = My.Resources.flag_green
            TsMediaPlayerIsEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMediaPlayer.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnMediaPlayer.FlatAppearance.BorderSize = 2

            Connect.cmd_MediaPlayerTopic.VisibleInRibbon = True
        End If

        ' Persists the new visibility setting immediately.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Driven by settMediaPlayerIsFavorite. The button's category is "Topic Actions".
    ''' </summary>
    Private Sub TsMediaPlayerIsFavorite_Click(sender As System.Object, e As System.EventArgs) Handles TsMediaPlayerIsFavorite.Click
        'Toggle the favorite Media Player topic
        If My.Settings.settMediaPlayerIsFavorite = True Then
            My.Settings.settMediaPlayerIsFavorite = False
            TsMediaPlayerIsFavorite.Image = My.Resources.pin_red
            TsMediaPlayerIsFavorite.Text = "Add to My Favorites"
            ' The category text must match the favorite branch's "Topic Actions*" apart from the
            ' asterisk.
            btnMediaPlayer.Tag = "Topic Actions"
            btnMediaPlayer.ForeColor = Drawing.SystemColors.ControlText
        ElseIf My.Settings.settMediaPlayerIsFavorite = False Then
            My.Settings.settMediaPlayerIsFavorite = True
            TsMediaPlayerIsFavorite.Image = My.Resources.pin_green
            TsMediaPlayerIsFavorite.Text = "Remove from My Favorites"
            btnMediaPlayer.Tag = "Topic Actions*"
            btnMediaPlayer.ForeColor = Drawing.Color.RoyalBlue
        End If
        ' Persists the favorite flag immediately.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Runs the Insert YouTube Reader Topic command's handler.
    ''' </summary>
    Private Sub InsertYouTubeReaderTopicToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InsertYouTubeReaderTopicToolStripMenuItem.Click
        'Reroute Click to the Insert YouTube Reader Topic ribbon button
        MAPforMindManager.Connect.cmd_MediaPlayerInsertReaderTopic_Click()
    End Sub

#End Region

#Region "Move Task Start Date"

    ' Move Task Start Date (Date Shift)
    Private Sub btnMoveTaskStartDate_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMoveTaskStartDate.MouseDown
        'get the location of the Ribbon Button in reference to the screen to use as the position of the menu that will be poped-up
        'Check if the user is right handed or left handed (In File -> MindManager Options -> User Interface) 
        Dim pnt As System.Drawing.Point
        ' Same popup placement as the other buttons, using cmsMoveTaskStartDate's width for the
        ' right-handed offset.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMoveTaskStartDate.PointToScreen(New System.Drawing.Point(0 - cmsMoveTaskStartDate.Width, 0)) Else pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMoveTaskStartDate.PointToScreen(New System.Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMoveTaskStartDate.Width - 3, 0))

        ' The checks run in a fixed order: a map is open, the selection is not empty, the primary
        ' object is a topic, and that topic's task has a start date. Each check makes the next
        ' one's member access meaningful.
        If e.Button = MouseButtons.Left Then
            'Check that there is a Map open
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                'Check that a Topic is selected in the Task Pane
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    ' The type test must come before PrimaryTopic is used. When the primary object
                    ' is, for example, a boundary or relationship, there is no primary topic whose
                    ' Task could be read.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = mmDocumentObjectTypeTopic Then
                        'Check that the selected Topic has a Start Date (otherwise an error message will be showing)
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasStartDate = True Then
                            'Start moving the Task Start Date
                            MAPforMindManager.Connect._cTaskDateShift_Click()
                        Else
                            ' Only the primary topic's start date is checked. Other selected
                            ' topics are not examined before the date shift starts.
                            MsgBox("The selected Topic does not contain a Start Date!", vbInformation, "Move Task Start Date - No Start Date Detected")
                        End If
                    Else
                        ' The same text is shown when the primary selected object is not a topic.
                        MsgBox("There is no Topic(s) selected!", vbInformation, "Move Task Start Date - No Topic Selected")
                    End If
                Else
                    ' The same text is shown when nothing is selected at all.
                    MsgBox("There is no Topic(s) selected!", vbInformation, "Move Task Start Date - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", vbInformation, "Move Task Start Date - No Map Open")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            ' Shows the context menu beside the button at the point computed above.
            Me.cmsMoveTaskStartDate.Show(pnt)
        End If
    End Sub

    ''' <summary>
    ''' Same four-part toggle, driven by SettMoveStartDateEnabled. Its ribbon target is
    ''' cmd_TaskDateShift.
    ''' </summary>
    Private Sub MoveTaskStartDateEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles MoveTaskStartDateEnabledInRibbon.Click
        'Toggle the visibility of this option in the Ribbon Menu
        If (My.Settings.SettMoveStartDateEnabled = True) Then
            My.Settings.SettMoveStartDateEnabled = False
            MoveTaskStartDateEnabledInRibbon.Image = My.Resources.flag_red
            MoveTaskStartDateEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMoveTaskStartDate.FlatAppearance.BorderColor = Drawing.Color.Red
            btnMoveTaskStartDate.FlatAppearance.BorderSize = 2

            ' Hides the date-shift ribbon command. The pane button keeps all of its selection
            ' checks and still works.
            Connect.cmd_TaskDateShift.VisibleInRibbon = False
        Else
            My.Settings.SettMoveStartDateEnabled = True
            MoveTaskStartDateEnabledInRibbon.Image = My.Resources.flag_green
            MoveTaskStartDateEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMoveTaskStartDate.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnMoveTaskStartDate.FlatAppearance.BorderSize = 2

            Connect.cmd_TaskDateShift.VisibleInRibbon = True
        End If

        ' Persists the new visibility setting immediately.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Driven by SettcbMoveStartDateFav. The button's category is "Topic Actions", shared with the
    ''' Media Player button.
    ''' </summary>
    Private Sub MoveTaskStartDateFavorite_Click(sender As System.Object, e As System.EventArgs) Handles MoveTaskStartDateFavorite.Click
        'Toggle the favorite Move Task Start Date option
        If My.Settings.SettcbMoveStartDateFav = True Then
            My.Settings.SettcbMoveStartDateFav = False
            MoveTaskStartDateFavorite.Image = My.Resources.pin_red
            MoveTaskStartDateFavorite.Text = "Add to My Favorites"
            ' Since the Media Player button uses the same category text, the two buttons carry
            ' identical Tag values when both are in the same favorite state.
            btnMoveTaskStartDate.Tag = "Topic Actions"
            btnMoveTaskStartDate.ForeColor = Drawing.SystemColors.ControlText
        ElseIf My.Settings.SettcbMoveStartDateFav = False Then
            My.Settings.SettcbMoveStartDateFav = True
            MoveTaskStartDateFavorite.Image = My.Resources.pin_green
            MoveTaskStartDateFavorite.Text = "Remove from My Favorites"
            btnMoveTaskStartDate.Tag = "Topic Actions*"
            btnMoveTaskStartDate.ForeColor = Drawing.Color.RoyalBlue
        End If
        ' Persists the favorite flag immediately.
        My.Settings.Save()
    End Sub

#End Region

#Region "Multi-File Linker"

    ' Multi-File Linker (MultiLink, Multiply, Multi-Link)

    Private Sub btnMultiFileLinker_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMultiFileLinker.MouseDown
        'get the location of the Ribbon Button in reference to the screen to use as the position of the menu that will be poped-up
        'Check if the user is right handed or left handed (In File -> MindManager Options -> User Interface) 
        Dim pnt As System.Drawing.Point
        ' Placement uses cmsMultiFileLinker's width. As with the others, the point is taken from
        ' the button on the MTaskPaneMap2 form instance.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMultiFileLinker.PointToScreen(New System.Drawing.Point(0 - cmsMultiFileLinker.Width, 0)) Else pnt = MTaskPaneMap2.FrmTaskPaneMap2.btnMultiFileLinker.PointToScreen(New System.Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMultiFileLinker.Width - 3, 0))

        ' Needs an open map and a topic as the primary selection. Unlike the date shift, no task
        ' data on the topic is required.
        If e.Button = MouseButtons.Left Then
            'Check that there is a Map open
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                'Check that a Topic is selected in the Task Pane
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    ' The selected topic is the starting point for the linking that the Connect
                    ' routine performs.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = mmDocumentObjectTypeTopic Then
                        'start the linking process (Home Topic launch point
                        MAPforMindManager.Connect._cMultiFileLinker_Click()
                    Else
                        ' Shown when something is selected but the primary object is not a topic.
                        MsgBox("There is no Topic(s) selected!", vbInformation, "Multi-File Linker - No Topic Selected")
                    End If
                Else
                    ' Shown when the selection is empty. The text is identical to the non-topic
                    ' case.
                    MsgBox("There is no Topic(s) selected!", vbInformation, "Multi-File Linker - No Topic Selected")
                End If
            Else
                ' Shown when no map is open at all, before any selection is inspected.
                MsgBox("There is no Map open!", vbInformation, "Multi-File Linker - No Map Open")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            'show the context menu
            Me.cmsMultiFileLinker.Show(pnt)
        End If
    End Sub

    ''' <summary>
    ''' Same four-way toggle, driving the cmd_MultiFileLinker ribbon command.
    ''' </summary>
    Private Sub MultiFileLinkerEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles MultiFileLinkerEnabledInRibbon.Click
        'Toggle the visibility of this option in the Ribbon Menu
        If (My.Settings.SettMultiFileLinkerEnabled = True) Then
            ' Hiding: the setting turns False, the item shows the red flag and "Disabled", the
            ' button border turns red, and the ribbon command is hidden.
            My.Settings.SettMultiFileLinkerEnabled = False
            MultiFileLinkerEnabledInRibbon.Image = My.Resources.flag_red
            MultiFileLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMultiFileLinker.FlatAppearance.BorderColor = Drawing.Color.Red
            btnMultiFileLinker.FlatAppearance.BorderSize = 2

            ' The pane button still starts the linker after this, because its left-click path does
            ' not read this setting.
            Connect.cmd_MultiFileLinker.VisibleInRibbon = False
        Else
            My.Settings.SettMultiFileLinkerEnabled = True
            MultiFileLinkerEnabledInRibbon.Image = My.Resources.flag_green
            MultiFileLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMultiFileLinker.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnMultiFileLinker.FlatAppearance.BorderSize = 2

            Connect.cmd_MultiFileLinker.VisibleInRibbon = True
        End If

        ' Persists the new visibility setting immediately.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Driven by SettMultiFileLinkerFav. The button's category is "Linking".
    ''' </summary>
    Private Sub MultiFileLinkerFavorite_Click(sender As System.Object, e As System.EventArgs) Handles MultiFileLinkerFavorite.Click
        'Toggle the favorite Multi-File Linker option
        If My.Settings.SettMultiFileLinkerFav = True Then
            My.Settings.SettMultiFileLinkerFav = False
            MultiFileLinkerFavorite.Image = My.Resources.pin_red
            MultiFileLinkerFavorite.Text = "Add to My Favorites"
            ' The non-favorite Tag is "Linking". The favorite branch sets "Linking*", so only the
            ' asterisk tells the two states apart.
            btnMultiFileLinker.Tag = "Linking"
            btnMultiFileLinker.ForeColor = Drawing.SystemColors.ControlText
        ElseIf My.Settings.SettMultiFileLinkerFav = False Then
            My.Settings.SettMultiFileLinkerFav = True
            MultiFileLinkerFavorite.Image = My.Resources.pin_green
            MultiFileLinkerFavorite.Text = "Remove from My Favorites"
            btnMultiFileLinker.Tag = "Linking*"
            btnMultiFileLinker.ForeColor = Drawing.Color.RoyalBlue
        End If
        ' Persists the favorite flag immediately, as every toggle in this file does.
        My.Settings.Save()
    End Sub

#End Region

End Class
End Namespace
