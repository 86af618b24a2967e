' Event handlers for the task pane's tool buttons and their right-click menus: fixed topic width,
' the GoogleSearchPlus command, home topic, hyperlink-to-attachment, image export and image
' extractor. A left mouse press on a tool button runs its command through the shared Connect
' object, usually only after checks on the open map and the current selection. A right press opens
' that tool's context menu beside the button, on the side chosen by the host's left-handed option.
' The menu items toggle persisted My.Settings flags for ribbon visibility and favorite status, and
' keep the button's border, Tag, text colour and Connect's ribbon command in step with the new
' value. Some items open a settings dialog placed on screen from Connect's shared position
' helpers.
Imports System
Imports System.Runtime.InteropServices.Marshal
Imports Mindjet.MindManager.Interop
Imports ExpTree
Imports MAPforMindManager.Modules.MTaskPaneMap2
Imports MAPforMindManager.Modules.GlobalDeclarations
Imports MAPforMindManager.Modules.MTasksQuickSearch
Imports MAPforMindManager.Modules.MAPLinkingInMindManager
Imports MAPforMindManager.Modules.MapHyperlinksToAttachments
Imports MAPforMindManager.Modules.VersionCheck
Imports MAPforMindManager.Modules.ImageExport
Imports System.Drawing.Printing
Imports MAPforMindManager.Controls
Imports MAPforMindManager.Modules.ObjectFinder
Imports MAPforMindManager.Modules.Measurements
Imports MAPforMindManager.Modules.ExportMarker
Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu item ...12 runs Connect._cMapTopicLength350_Click once the active map has a topic as
    ''' its primary selection; the item number and the routine's number differ, so match items to
    ''' routines by the call, not by the name.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem12.Click
        ' The checks run from outer to inner so each one only touches objects the previous check
        ' showed to exist: ActiveDocument only after some document is open, PrimaryObject only
        ' after the selection has at least one item. An empty selection and a non-topic selection
        ' get the same message, so the user cannot tell them apart.
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength350_Click()
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Fixed Topic Width - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Same three-step guard as the handler above; this item runs the 375 routine.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem13.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength375_Click()
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Fixed Topic Width - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Same three-step guard again; this item runs the 400 routine.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem14.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength400_Click()
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Fixed Topic Width - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Each EnabledInRibbon handler in this class follows the same pattern. It flips one Boolean
    ''' setting and then mirrors the new value in four places: the menu item's flag image and
    ''' caption, the tool button's border colour (red for disabled, olive for enabled), and the
    ''' ribbon command's VisibleInRibbon.
    ''' </summary>
    Private Sub FixedTopicWidthEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedTopicWidthEnabledInRibbon.Click
        If My.Settings.FixedWidthTopicEnabled = True Then
            My.Settings.FixedWidthTopicEnabled = False
            FixedTopicWidthEnabledInRibbon.Image = My.Resources.flag_red
            FixedTopicWidthEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnFixedTopicWidth.FlatAppearance.BorderColor = Color.Red
            ' The border size is set to 2 in both branches, so only the colour shows the state.
            btnFixedTopicWidth.FlatAppearance.BorderSize = 2
            ' Changing VisibleInRibbon here updates the ribbon right away. The settings value only
            ' takes effect on the next load once Save below has run.
            Connect.cmd_MapTopicLengthMain.VisibleInRibbon = False
        Else
            My.Settings.FixedWidthTopicEnabled = True
            FixedTopicWidthEnabledInRibbon.Image = My.Resources.flag_green
            FixedTopicWidthEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnFixedTopicWidth.FlatAppearance.BorderColor = Color.Olive
            btnFixedTopicWidth.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicLengthMain.VisibleInRibbon = True
        End If
        ' Save runs after either branch, so each click is persisted straight away rather than when
        ' the form closes.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite handlers flip a Boolean setting and mark the button by appending "*" to its Tag and
    ''' colouring its text RoyalBlue. Clearing the favorite restores the plain group Tag and
    ''' ControlText. Any code that groups or filters buttons by Tag has to accept both forms, for
    ''' example "Topic Actions" and "Topic Actions*".
    ''' </summary>
    Private Sub FixedTopicWidthFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedTopicWidthFavorite.Click
        If My.Settings.settFixedTopicWidthFav = True Then
            My.Settings.settFixedTopicWidthFav = False
            FixedTopicWidthFavorite.Image = My.Resources.pin_red
            FixedTopicWidthFavorite.Text = "Add to My Favorites"
            btnFixedTopicWidth.Tag = "Topic Actions"
            btnFixedTopicWidth.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settFixedTopicWidthFav = False Then
            My.Settings.settFixedTopicWidthFav = True
            FixedTopicWidthFavorite.Image = My.Resources.pin_green
            FixedTopicWidthFavorite.Text = "Remove from My Favorites"
            btnFixedTopicWidth.Tag = "Topic Actions*"
            btnFixedTopicWidth.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The dialog result is not used. Cancel and every other result both close and dispose the
    ''' form, so nothing else happens after the dialog returns.
    ''' </summary>
    Private Sub FixedTopicWidthSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedTopicWidthSettings.Click
        Dim tFrm As New UcFixedTopicWidthFrm
        ' The location is set before ShowDialog so the form opens at the position
        ' Connect.NewFormScreenPosition computes for it.
        tFrm.Location = Connect.NewFormScreenPosition(tFrm)
        If tFrm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            tFrm.Close()
            tFrm.Dispose()
        Else
            tFrm.Close()
            tFrm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Each *_MouseDown handler in this class works this way. It works out the context menu's
    ''' screen position first, then uses it only for a right press. A left press runs the command,
    ''' and other buttons such as the middle one do nothing.
    ''' </summary>
    Private Sub btnGoogleSearchPlus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGoogleSearchPlus.MouseDown
        Dim screenPoint As Point
        ' The controls are reached through Modules.MTaskPaneMap2.FrmTaskPaneMap2 rather than Me,
        ' so the position comes from the button on the form instance that module holds.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            ' Default layout: the point is shifted left by the menu's full width, so the menu's
            ' right edge meets the button's left edge. For a 160-pixel menu the client point is
            ' (-160, 0), which is then converted to screen coordinates.
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnGoogleSearchPlus.PointToScreen(New Point(0 - cmsGoogleSearchPlus.Width, 0))
        Else
            ' Left-handed layout: the menu opens at the button's right edge, drawn 3 pixels in so
            ' it overlaps slightly. For a 40-pixel-wide button the client point is (37, 0).
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnGoogleSearchPlus.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnGoogleSearchPlus.Width - 3, 0))
        End If
        If e.Button = MouseButtons.Left Then
            ' The left-click path runs Connect.cGoogleSearchPlus_Click without checking for an
            ' open map or a selection here.
            Connect.cGoogleSearchPlus_Click()
        ElseIf e.Button = MouseButtons.Right Then
            cmsGoogleSearchPlus.Show(screenPoint)
        End If
    End Sub

    ''' <summary>
    ''' Toggles settGoogleSearchPlusEnabled and Connect.cmd_GoogleSearchPlus.VisibleInRibbon
    ''' together, using the same flag and border scheme as the other ribbon toggles.
    ''' </summary>
    Private Sub GoogleSearchPlusEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleSearchPlusEnabledInRibbon.Click
        If My.Settings.settGoogleSearchPlusEnabled = True Then
            My.Settings.settGoogleSearchPlusEnabled = False
            GoogleSearchPlusEnabledInRibbon.Image = My.Resources.flag_red
            GoogleSearchPlusEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnGoogleSearchPlus.FlatAppearance.BorderColor = Color.Red
            btnGoogleSearchPlus.FlatAppearance.BorderSize = 2
            Connect.cmd_GoogleSearchPlus.VisibleInRibbon = False
        Else
            My.Settings.settGoogleSearchPlusEnabled = True
            GoogleSearchPlusEnabledInRibbon.Image = My.Resources.flag_green
            GoogleSearchPlusEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnGoogleSearchPlus.FlatAppearance.BorderColor = Color.Olive
            btnGoogleSearchPlus.FlatAppearance.BorderSize = 2
            Connect.cmd_GoogleSearchPlus.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The favorite Tag for this button toggles between "Linking" and "Linking*". The
    ''' hyperlink-to-attachment button below uses the same group name.
    ''' </summary>
    Private Sub GoogleSearchPlusFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleSearchPlusFavorite.Click
        If My.Settings.settGoogleSearchPlusFav = True Then
            My.Settings.settGoogleSearchPlusFav = False
            GoogleSearchPlusFavorite.Image = My.Resources.pin_red
            GoogleSearchPlusFavorite.Text = "Add to My Favorites"
            btnGoogleSearchPlus.Tag = "Linking"
            btnGoogleSearchPlus.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settGoogleSearchPlusFav = False Then
            My.Settings.settGoogleSearchPlusFav = True
            GoogleSearchPlusFavorite.Image = My.Resources.pin_green
            GoogleSearchPlusFavorite.Text = "Remove from My Favorites"
            btnGoogleSearchPlus.Tag = "Linking*"
            btnGoogleSearchPlus.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The left-click path runs the home topic command and then recolours the button from the
    ''' settings. This keeps the button's background as a visible sign of whether a home topic is
    ''' stored.
    ''' </summary>
    Private Sub btnHomeTopic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHomeTopic.MouseDown
        Dim screenPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHomeTopic.PointToScreen(New Point(0 - cmsHomeTopic.Width, 0))
        Else
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHomeTopic.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHomeTopic.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cMapHomeTopicMain_Click()
            ' The setting is read after cMapHomeTopicMain_Click returns, so the colour shows
            ' whatever state that call left behind.
            If My.Settings.settTopicHomeSet = True Then
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHomeTopic.BackColor = Color.Khaki
            ElseIf My.Settings.settTopicHomeSet = False Then
                ' Color.FromName with a system colour name gives the ControlLightLight system
                ' colour, the un-highlighted background.
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHomeTopic.BackColor = Color.FromName("ControlLightLight")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            cmsHomeTopic.Show(screenPoint)
        End If
    End Sub

    ''' <summary>
    ''' The set and clear items pass straight to Connect and do not recolour btnHomeTopic. The
    ''' button's background is only refreshed by the next left-click on it.
    ''' </summary>
    Private Sub SetHomeTopicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetHomeTopicToolStripMenuItem.Click
        Connect.cMapHomeTopicSet_Click()
    End Sub

    Private Sub ClearHomeTopicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearHomeTopicToolStripMenuItem.Click
        Connect.cMapHomeTopicClear_Click()
    End Sub

    ''' <summary>
    ''' Pairs the HomeTopicEnabled setting with Connect.cmd_MapHomeTopicMain. The flag is turned off
    ''' when it is True and turned on otherwise.
    ''' </summary>
    Private Sub HomeTopicEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeTopicEnabledInRibbon.Click
        If My.Settings.HomeTopicEnabled = True Then
            My.Settings.HomeTopicEnabled = False
            HomeTopicEnabledInRibbon.Image = My.Resources.flag_red
            HomeTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnHomeTopic.FlatAppearance.BorderColor = Color.Red
            btnHomeTopic.FlatAppearance.BorderSize = 2
            Connect.cmd_MapHomeTopicMain.VisibleInRibbon = False
        Else
            My.Settings.HomeTopicEnabled = True
            HomeTopicEnabledInRibbon.Image = My.Resources.flag_green
            HomeTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnHomeTopic.FlatAppearance.BorderColor = Color.Olive
            btnHomeTopic.FlatAppearance.BorderSize = 2
            Connect.cmd_MapHomeTopicMain.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The favorite Tag toggles between "Navigation" and "Navigation*".
    ''' </summary>
    Private Sub HomeTopicFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeTopicFavorite.Click
        If My.Settings.settHomeTopicFav = True Then
            My.Settings.settHomeTopicFav = False
            HomeTopicFavorite.Image = My.Resources.pin_red
            HomeTopicFavorite.Text = "Add to My Favorites"
            btnHomeTopic.Tag = "Navigation"
            btnHomeTopic.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settHomeTopicFav = False Then
            My.Settings.settHomeTopicFav = True
            HomeTopicFavorite.Image = My.Resources.pin_green
            HomeTopicFavorite.Text = "Remove from My Favorites"
            btnHomeTopic.Tag = "Navigation*"
            btnHomeTopic.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The left-click path adds a fourth check to the usual map and topic guards: the primary topic
    ''' must carry at least one hyperlink before cMapHyperlinksToAttachments_Click is called.
    ''' </summary>
    Private Sub btnHyperlinkToAttachment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHyperlinkToAttachment.MouseDown
        Dim screenPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHyperlinkToAttachment.PointToScreen(New Point(0 - cmsHyperlinkToAttachment.Width, 0))
        Else
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHyperlinkToAttachment.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnHyperlinkToAttachment.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        ' PrimaryTopic is used only after PrimaryObject has been confirmed to be a
                        ' topic. A topic with zero hyperlinks gets its own message instead of
                        ' calling the command.
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Hyperlinks.Count > 0 Then
                            Connect.cMapHyperlinksToAttachments_Click()
                        Else
                            MsgBox("The selected Topic does not contain any Hyperlinks!", MsgBoxStyle.Information, "Hyperlink to Attachments - No Hyperlinks on Topic")
                        End If
                    Else
                        MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Hyperlink to Attachments - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Hyperlink to Attachments - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Hyperlink to Attachments - No Map Open")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            cmsHyperlinkToAttachment.Show(screenPoint)
        End If
    End Sub

    ''' <summary>
    ''' Pairs Link2AttachmentEnabled with Connect.cmd_MapHyperlinksToAttachments, using the usual
    ''' flag, caption and border updates.
    ''' </summary>
    Private Sub HyperlinkToAttachmentEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperlinkToAttachmentEnabledInRibbon.Click
        If My.Settings.Link2AttachmentEnabled = True Then
            My.Settings.Link2AttachmentEnabled = False
            HyperlinkToAttachmentEnabledInRibbon.Image = My.Resources.flag_red
            HyperlinkToAttachmentEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnHyperlinkToAttachment.FlatAppearance.BorderColor = Color.Red
            btnHyperlinkToAttachment.FlatAppearance.BorderSize = 2
            Connect.cmd_MapHyperlinksToAttachments.VisibleInRibbon = False
        Else
            My.Settings.Link2AttachmentEnabled = True
            HyperlinkToAttachmentEnabledInRibbon.Image = My.Resources.flag_green
            HyperlinkToAttachmentEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnHyperlinkToAttachment.FlatAppearance.BorderColor = Color.Olive
            btnHyperlinkToAttachment.FlatAppearance.BorderSize = 2
            Connect.cmd_MapHyperlinksToAttachments.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite state is kept in settLink2AttachmentFav; the Tag toggles between "Linking" and
    ''' "Linking*".
    ''' </summary>
    Private Sub HyperlinkToAttachmentFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperlinkToAttachmentFavorite.Click
        If My.Settings.settLink2AttachmentFav = True Then
            My.Settings.settLink2AttachmentFav = False
            HyperlinkToAttachmentFavorite.Image = My.Resources.pin_red
            HyperlinkToAttachmentFavorite.Text = "Add to My Favorites"
            btnHyperlinkToAttachment.Tag = "Linking"
            btnHyperlinkToAttachment.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settLink2AttachmentFav = False Then
            My.Settings.settLink2AttachmentFav = True
            HyperlinkToAttachmentFavorite.Image = My.Resources.pin_green
            HyperlinkToAttachmentFavorite.Text = "Remove from My Favorites"
            btnHyperlinkToAttachment.Tag = "Linking*"
            btnHyperlinkToAttachment.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The image export command needs an open map with at least one slide. It does not check the
    ''' selection.
    ''' </summary>
    Private Sub btnImageExport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnImageExport.MouseDown
        Dim screenPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnImageExport.PointToScreen(New Point(0 - cmsImageExport.Width, 0))
        Else
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnImageExport.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnImageExport.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' A map with zero slides gets a message and the export routine is not called.
                If Connect.OMapMm.ActiveDocument.Slides.Count > 0 Then
                    Connect.cMapImageExport_Click()
                Else
                    MsgBox("There are no Slides marked in this Map!", MsgBoxStyle.Information, "Image Export - No Slide Detected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Image Export - No Map Open")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            cmsImageExport.Show(screenPoint)
        End If
    End Sub

    ''' <summary>
    ''' The Word export menu item repeats the open-map and slide-count checks itself, because
    ''' choosing it from the context menu skips the button's left-click checks.
    ''' </summary>
    Private Sub ImageExportWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExportWordToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Slides.Count > 0 Then
                Connect.cMapImageExportWord_Click()
            Else
                MsgBox("There are no Slides marked in this Map!", MsgBoxStyle.Information, "Image Export - No Slide Detected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Image Export - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' The PowerPoint export item uses the same guards and calls
    ''' Connect.cmapImageExportPowerPoint_Click.
    ''' </summary>
    Private Sub ImageExportPowerPointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExportPowerPointToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Slides.Count > 0 Then
                Connect.cmapImageExportPowerPoint_Click()
            Else
                MsgBox("There are no Slides marked in this Map!", MsgBoxStyle.Information, "Image Export - No Slide Detected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Image Export - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Pairs SettImageExportEnabled with Connect.cmd_MapImageExport.
    ''' </summary>
    Private Sub ImageExportEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExportEnabledInRibbon.Click
        If My.Settings.SettImageExportEnabled = True Then
            My.Settings.SettImageExportEnabled = False
            ImageExportEnabledInRibbon.Image = My.Resources.flag_red
            ImageExportEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnImageExport.FlatAppearance.BorderColor = Color.Red
            btnImageExport.FlatAppearance.BorderSize = 2
            Connect.cmd_MapImageExport.VisibleInRibbon = False
        Else
            My.Settings.SettImageExportEnabled = True
            ImageExportEnabledInRibbon.Image = My.Resources.flag_green
            ImageExportEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnImageExport.FlatAppearance.BorderColor = Color.Olive
            btnImageExport.FlatAppearance.BorderSize = 2
            Connect.cmd_MapImageExport.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite state for image export is kept in SettImageExportFavEnabled; the Tag toggles
    ''' between "Exports" and "Exports*".
    ''' </summary>
    Private Sub ImageExportFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExportFavorite.Click
        If My.Settings.SettImageExportFavEnabled = True Then
            My.Settings.SettImageExportFavEnabled = False
            ImageExportFavorite.Image = My.Resources.pin_red
            ImageExportFavorite.Text = "Add to My Favorites"
            btnImageExport.Tag = "Exports"
            btnImageExport.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettImageExportFavEnabled = False Then
            My.Settings.SettImageExportFavEnabled = True
            ImageExportFavorite.Image = My.Resources.pin_green
            ImageExportFavorite.Text = "Remove from My Favorites"
            btnImageExport.Tag = "Exports*"
            btnImageExport.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Unlike FixedTopicWidthSettings, this handler places its dialog from the host window's
    ''' rectangle. It writes Connect.PtrMindManagerApplication, Connect._rect and
    ''' Connect.FormScreenPosition, which are shared fields that other code reading them will also
    ''' see changed.
    ''' </summary>
    Private Sub ImageExportSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExportSettings.Click
        Connect.PtrMindManagerApplication = Connect.OMapMm.hWnd
        ' The code after this reads Connect._rect, so it relies on this call filling the rectangle
        ' for the handle stored just above.
        Connect.GetWindowRect(Connect.PtrMindManagerApplication, Connect._rect)
        Dim tFrm As New UcImageExportFrm
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            ' Places the dialog at the host window's top-right corner, inset 10 pixels. With Right
            ' = 1600, Top = 50 and a 400-pixel-wide form, the position is (1600 - 410, 60) =
            ' (1190, 60).
            Connect.FormScreenPosition = New Point(Connect._rect.Right - (tFrm.Width + 10), Connect._rect.Top + 10)
        Else
            ' Left-handed layout mirrors this to the top-left corner, also inset 10 pixels from
            ' both edges.
            Connect.FormScreenPosition = New Point(Connect._rect.Left + 10, Connect._rect.Top + 10)
        End If
        tFrm.Location = Connect.FormScreenPosition
        ' As with the other settings dialog, both results end the same way: the form is closed and
        ' disposed.
        If tFrm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            tFrm.Close()
            tFrm.Dispose()
        Else
            tFrm.Close()
            tFrm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The left-click path runs Connect.cImageExtractor_Click with no map or selection checks in
    ''' this handler.
    ''' </summary>
    Private Sub btnImageExtractor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnImageExtractor.MouseDown
        Dim screenPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnImageExtractor.PointToScreen(New Point(0 - cmsImageExtractor.Width, 0))
        Else
            screenPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnImageExtractor.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnImageExtractor.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cImageExtractor_Click()
        ElseIf e.Button = MouseButtons.Right Then
            cmsImageExtractor.Show(screenPoint)
        End If
    End Sub

    ''' <summary>
    ''' The setting name SettImageExtrcatorEnabled must be used exactly as spelled. It is paired
    ''' with Connect.cmd_ImageExtractor.VisibleInRibbon.
    ''' </summary>
    Private Sub ImageExtractorEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExtractorEnabledInRibbon.Click
        If My.Settings.SettImageExtrcatorEnabled = True Then
            My.Settings.SettImageExtrcatorEnabled = False
            ImageExtractorEnabledInRibbon.Image = My.Resources.flag_red
            ImageExtractorEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnImageExtractor.FlatAppearance.BorderColor = Color.Red
            btnImageExtractor.FlatAppearance.BorderSize = 2
            Connect.cmd_ImageExtractor.VisibleInRibbon = False
        Else
            My.Settings.SettImageExtrcatorEnabled = True
            ImageExtractorEnabledInRibbon.Image = My.Resources.flag_green
            ImageExtractorEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnImageExtractor.FlatAppearance.BorderColor = Color.Olive
            btnImageExtractor.FlatAppearance.BorderSize = 2
            Connect.cmd_ImageExtractor.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite state for the image extractor is kept in SettImageExtractorQuickMenuEnabled; the
    ''' Tag toggles between "Tools" and "Tools*".
    ''' </summary>
    Private Sub ImageExtractorFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageExtractorFavorite.Click
        If My.Settings.SettImageExtractorQuickMenuEnabled = True Then
            My.Settings.SettImageExtractorQuickMenuEnabled = False
            ImageExtractorFavorite.Image = My.Resources.pin_red
            ImageExtractorFavorite.Text = "Add to My Favorites"
            btnImageExtractor.Tag = "Tools"
            btnImageExtractor.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettImageExtractorQuickMenuEnabled = False Then
            My.Settings.SettImageExtractorQuickMenuEnabled = True
            ImageExtractorFavorite.Image = My.Resources.pin_green
            ImageExtractorFavorite.Text = "Remove from My Favorites"
            btnImageExtractor.Tag = "Tools*"
            btnImageExtractor.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

End Class
End Namespace
