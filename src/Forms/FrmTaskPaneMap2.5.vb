' Wires the Controls tab of the map task pane, where each tool button acts on the mouse button
' pressed instead of on Click. A left press runs the tool through a Connect handler, and a right
' press opens that tool's context menu next to the button, on the side set by the host's
' left-handed interface option. Each menu carries two toggles. One flips a persisted setting that
' shows or hides the tool's ribbon command and recolors the button border. The other flips a
' favorites setting and rewrites the button's Tag and text color. Every toggle writes My.Settings
' to disk before returning, and the sharing menu items only forward to Connect.
Imports MAPforMindManager.Modules
Imports Mindjet.MindManager.Interop
Imports System.Runtime.InteropServices
Imports Syncfusion.Windows.Forms.Tools
Imports System.Drawing
Imports Newtonsoft.Json.Linq

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "Controls Tab - Map"

    ''' <summary>
    ''' Handling MouseDown lets one button tell left from right presses, which Click cannot. A
    ''' middle press computes the menu point and then does nothing.
    ''' </summary>
    Private Sub btnLeftMap_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLeftMap.MouseDown
        ' The menu position is in screen coordinates, since ContextMenuStrip.Show(Point) places
        ' the strip's top-left corner at a screen point.
        Dim visiblePoint As Point

        ' Right-handed layout: the point is offset left by the menu's full width, so the menu's
        ' right edge meets the button's left edge. For example, a 180 px menu gives the
        ' button-relative point (-180, 0). Left-handed layout: the point is the button's right
        ' edge minus 3, so a 40 px button gives (37, 0) and the menu overlaps the button by 3 px.
        ' The button is read through the instance held in MTaskPaneMap2.FrmTaskPaneMap2, not Me,
        ' so that field must be set before any press.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnLeftMap.PointToScreen(New Point(0 - cmsLeftMap.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnLeftMap.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnLeftMap.Width) - 3, 0))
        End If

        ' The point is computed before this test, so it is also computed on left presses even
        ' though only the right-press branch uses it.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cMapLeftMap_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsLeftMap.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Toggles whether the left-aligned map command appears in the host ribbon. The persisted flag,
    ''' the menu item's icon and text, the border color and the ribbon command all change together,
    ''' so they stay in step.
    ''' </summary>
    Private Sub LeftMapEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftMapEnabledInRibbon.Click
        ' The branch is picked from the current setting, so each click inverts it: true becomes
        ' false with a red flag and red border, and false becomes true with a green flag and olive
        ' border.
        If My.Settings.LeftAlignedMapEnabled = True Then
            My.Settings.LeftAlignedMapEnabled = False
            LeftMapEnabledInRibbon.Image = My.Resources.flag_red
            LeftMapEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnLeftMap.FlatAppearance.BorderColor = Color.Red
            ' The border size is set to 2 in both branches, so only the color shows the ribbon
            ' state.
            btnLeftMap.FlatAppearance.BorderSize = 2
            ' The change reaches the ribbon command object held by Connect at once, with no
            ' restart.
            Connect.cmd_MapLeftMap.VisibleInRibbon = False
        Else
            My.Settings.LeftAlignedMapEnabled = True
            LeftMapEnabledInRibbon.Image = My.Resources.flag_green
            LeftMapEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnLeftMap.FlatAppearance.BorderColor = Color.Olive
            btnLeftMap.FlatAppearance.BorderSize = 2
            Connect.cmd_MapLeftMap.VisibleInRibbon = True
        End If
        ' Runs after either branch, so the new flag is written to the user settings file and the
        ' state survives a restart.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Toggles whether this tool counts as a favorite, using settTopics2LeftFav as the flag.
    ''' </summary>
    Private Sub LeftMapFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftMapFavorite.Click
        ' For a Boolean the ElseIf = False test is the only other case, so exactly one branch runs
        ' on each click.
        If My.Settings.settTopics2LeftFav = True Then
            My.Settings.settTopics2LeftFav = False
            LeftMapFavorite.Image = My.Resources.pin_red
            LeftMapFavorite.Text = "Add to My Favorites"
            ' The Tag holds the tool's category. A trailing asterisk, as in "Map Actions*", is
            ' what marks it a favorite, and removing the favorite restores the bare category text.
            btnLeftMap.Tag = "Map Actions"
            btnLeftMap.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopics2LeftFav = False Then
            My.Settings.settTopics2LeftFav = True
            LeftMapFavorite.Image = My.Resources.pin_green
            LeftMapFavorite.Text = "Remove from My Favorites"
            btnLeftMap.Tag = "Map Actions*"
            ' RoyalBlue text marks a favorite on the button itself. ControlText in the other
            ' branch returns it to the system default.
            btnLeftMap.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region
#Region "Controls Tab - Linking"

    ''' <summary>
    ''' Same press handling as the left-map button. A left press calls
    ''' Connect.cHtml5ExportPrep_Click and a right press opens cmsLinkedMapRollUp.
    ''' </summary>
    Private Sub btnlinkedMapRollUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnlinkedMapRollUp.MouseDown
        Dim visiblePoint As Point

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            ' The menu is offset by cmsLinkedMapRollUp's own width, so each tool's menu lines up
            ' with its own button however wide that menu is.
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnlinkedMapRollUp.PointToScreen(New Point(0 - cmsLinkedMapRollUp.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnlinkedMapRollUp.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnlinkedMapRollUp.Width) - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cHtml5ExportPrep_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsLinkedMapRollUp.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for the linked map roll-up. The flag is SettMultiMapHTML5Enabled and the
    ''' ribbon command is Connect.cmd_LinkedMapRollUp.
    ''' </summary>
    Private Sub LinkedMapRollUpEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkedMapRollUpEnabledInRibbon.Click
        If My.Settings.SettMultiMapHTML5Enabled = True Then
            My.Settings.SettMultiMapHTML5Enabled = False
            LinkedMapRollUpEnabledInRibbon.Image = My.Resources.flag_red
            LinkedMapRollUpEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnlinkedMapRollUp.FlatAppearance.BorderColor = Color.Red
            btnlinkedMapRollUp.FlatAppearance.BorderSize = 2
            Connect.cmd_LinkedMapRollUp.VisibleInRibbon = False
        Else
            My.Settings.SettMultiMapHTML5Enabled = True
            LinkedMapRollUpEnabledInRibbon.Image = My.Resources.flag_green
            LinkedMapRollUpEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnlinkedMapRollUp.FlatAppearance.BorderColor = Color.Olive
            btnlinkedMapRollUp.FlatAppearance.BorderSize = 2
            Connect.cmd_LinkedMapRollUp.VisibleInRibbon = True
        End If
        ' Saves the flag whichever branch ran.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle driven by SettMultiMapHTML5QL. The category written to Tag is "Linking", and
    ''' "Linking*" when it is a favorite.
    ''' </summary>
    Private Sub LinkedMapRollUpFavorite_Click(sender As Object, e As EventArgs) Handles LinkedMapRollUpFavorite.Click
        If My.Settings.SettMultiMapHTML5QL = True Then
            My.Settings.SettMultiMapHTML5QL = False
            LinkedMapRollUpFavorite.Image = My.Resources.pin_red
            LinkedMapRollUpFavorite.Text = "Add to My Favorites"
            ' The category text must match the one this button starts with, or the Tag changes
            ' category when the favorite is removed.
            btnlinkedMapRollUp.Tag = "Linking"
            btnlinkedMapRollUp.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettMultiMapHTML5QL = False Then
            My.Settings.SettMultiMapHTML5QL = True
            LinkedMapRollUpFavorite.Image = My.Resources.pin_green
            LinkedMapRollUpFavorite.Text = "Remove from My Favorites"
            btnlinkedMapRollUp.Tag = "Linking*"
            btnlinkedMapRollUp.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A left press runs Connect.cPdfLinkToPage_Click directly with no check of the open document
    ''' here, so any checks rest with that handler. A right press opens cmsLinkToPdfPage.
    ''' </summary>
    Private Sub btnLinktoPdfPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLinktoPdfPage.MouseDown
        Dim visiblePoint As Point

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnLinktoPdfPage.PointToScreen(New Point(0 - cmsLinkToPdfPage.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnLinktoPdfPage.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnLinktoPdfPage.Width) - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cPdfLinkToPage_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsLinkToPdfPage.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle keyed on settPdfLinkToPageEnabled. It hides or shows Connect.cmd_PdfLinkToPage
    ''' and recolors btnLinktoPdfPage's border.
    ''' </summary>
    Private Sub LinkToPdfPageEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkToPdfPageEnabledInRibbon.Click
        If My.Settings.settPdfLinkToPageEnabled = True Then
            My.Settings.settPdfLinkToPageEnabled = False
            LinkToPdfPageEnabledInRibbon.Image = My.Resources.flag_red
            LinkToPdfPageEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnLinktoPdfPage.FlatAppearance.BorderColor = Color.Red
            btnLinktoPdfPage.FlatAppearance.BorderSize = 2
            ' Hiding the ribbon command leaves this pane button active. Only the border color
            ' shows that the ribbon entry is off.
            Connect.cmd_PdfLinkToPage.VisibleInRibbon = False
        Else
            My.Settings.settPdfLinkToPageEnabled = True
            LinkToPdfPageEnabledInRibbon.Image = My.Resources.flag_green
            LinkToPdfPageEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnLinktoPdfPage.FlatAppearance.BorderColor = Color.Olive
            btnLinktoPdfPage.FlatAppearance.BorderSize = 2
            Connect.cmd_PdfLinkToPage.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle for the PDF page link, flagged by settPdfLinkToPageFav. It shares the
    ''' "Linking" category with the roll-up button, so both can be marked "Linking*" at once.
    ''' </summary>
    Private Sub linkToPdfPageFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles linkToPdfPageFavorite.Click
        If My.Settings.settPdfLinkToPageFav = True Then
            My.Settings.settPdfLinkToPageFav = False
            linkToPdfPageFavorite.Image = My.Resources.pin_red
            linkToPdfPageFavorite.Text = "Add to My Favorites"
            btnLinktoPdfPage.Tag = "Linking"
            btnLinktoPdfPage.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settPdfLinkToPageFav = False Then
            My.Settings.settPdfLinkToPageFav = True
            linkToPdfPageFavorite.Image = My.Resources.pin_green
            linkToPdfPageFavorite.Text = "Remove from My Favorites"
            btnLinktoPdfPage.Tag = "Linking*"
            btnLinktoPdfPage.ForeColor = Color.RoyalBlue
        End If
        ' Persists the favorite flag so the icon, text and Tag can be rebuilt from it later.
        My.Settings.Save()
    End Sub

#End Region
#Region "Controls Tab - Editing"

    ''' <summary>
    ''' A left press calls Connect.cMapTopicLock_Click and a right press shows cmsLockTopicText at
    ''' the position worked out below.
    ''' </summary>
    Private Sub btnLockTopicText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLockTopicText.MouseDown
        Dim visiblePoint As Point

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnLockTopicText.PointToScreen(New Point(0 - cmsLockTopicText.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnLockTopicText.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnLockTopicText.Width) - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cMapTopicLock_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsLockTopicText.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for topic text locking. TopicLockEnabled is the persisted flag and
    ''' Connect.cmd_MapTopicLock is the ribbon command whose VisibleInRibbon follows it.
    ''' </summary>
    Private Sub TopicTextLockEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopicTextLockEnabledInRibbon.Click
        If My.Settings.TopicLockEnabled = True Then
            My.Settings.TopicLockEnabled = False
            TopicTextLockEnabledInRibbon.Image = My.Resources.flag_red
            TopicTextLockEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnLockTopicText.FlatAppearance.BorderColor = Color.Red
            btnLockTopicText.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicLock.VisibleInRibbon = False
        Else
            My.Settings.TopicLockEnabled = True
            TopicTextLockEnabledInRibbon.Image = My.Resources.flag_green
            TopicTextLockEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnLockTopicText.FlatAppearance.BorderColor = Color.Olive
            btnLockTopicText.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicLock.VisibleInRibbon = True
        End If
        ' Writes TopicLockEnabled to disk after either branch.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle flagged by settTopicTextLockFav. The category written to Tag is "Topic
    ''' Actions", not the name of the region this handler sits in.
    ''' </summary>
    Private Sub TopicTextLockFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopicTextLockFavorite.Click
        If My.Settings.settTopicTextLockFav = True Then
            My.Settings.settTopicTextLockFav = False
            TopicTextLockFavorite.Image = My.Resources.pin_red
            TopicTextLockFavorite.Text = "Add to My Favorites"
            btnLockTopicText.Tag = "Topic Actions"
            btnLockTopicText.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopicTextLockFav = False Then
            My.Settings.settTopicTextLockFav = True
            TopicTextLockFavorite.Image = My.Resources.pin_green
            TopicTextLockFavorite.Text = "Remove from My Favorites"
            ' A favorite gets "Topic Actions*". Keep the base text the same in both branches so
            ' removing the favorite only drops the asterisk.
            btnLockTopicText.Tag = "Topic Actions*"
            btnLockTopicText.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region
#Region "Controls Tab - Navigation"

    ''' <summary>
    ''' A left press opens the map favorites command through Connect._cmdMapFavsMain_Click, and a
    ''' right press shows cmsMapFavorites.
    ''' </summary>
    Private Sub btnMapFavourites_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMapFavourites.MouseDown
        Dim visiblePoint As Point

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnMapFavourites.PointToScreen(New Point(0 - cmsMapFavorites.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnMapFavourites.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMapFavourites.Width) - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect._cmdMapFavsMain_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsMapFavorites.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle driven by MAPFavouritesEnabled. It shows or hides Connect.cmd_MapFavsMain.
    ''' </summary>
    Private Sub MapFavoritesEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapFavoritesEnabledInRibbon.Click
        If My.Settings.MAPFavouritesEnabled = True Then
            My.Settings.MAPFavouritesEnabled = False
            MapFavoritesEnabledInRibbon.Image = My.Resources.flag_red
            MapFavoritesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapFavourites.FlatAppearance.BorderColor = Color.Red
            btnMapFavourites.FlatAppearance.BorderSize = 2
            Connect.cmd_MapFavsMain.VisibleInRibbon = False
        Else
            My.Settings.MAPFavouritesEnabled = True
            MapFavoritesEnabledInRibbon.Image = My.Resources.flag_green
            MapFavoritesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapFavourites.FlatAppearance.BorderColor = Color.Olive
            btnMapFavourites.FlatAppearance.BorderSize = 2
            Connect.cmd_MapFavsMain.VisibleInRibbon = True
        End If
        ' Persists MAPFavouritesEnabled.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle flagged by SettMAPFavouritesQL, with "Navigation" as the category kept in
    ''' the button's Tag.
    ''' </summary>
    Private Sub MapFavoritesFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapFavoritesFavorite.Click
        If My.Settings.SettMAPFavouritesQL = True Then
            My.Settings.SettMAPFavouritesQL = False
            MapFavoritesFavorite.Image = My.Resources.pin_red
            MapFavoritesFavorite.Text = "Add to My Favorites"
            btnMapFavourites.Tag = "Navigation"
            btnMapFavourites.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettMAPFavouritesQL = False Then
            My.Settings.SettMAPFavouritesQL = True
            MapFavoritesFavorite.Image = My.Resources.pin_green
            MapFavoritesFavorite.Text = "Remove from My Favorites"
            btnMapFavourites.Tag = "Navigation*"
            btnMapFavourites.ForeColor = Color.RoyalBlue
        End If
        ' Saves SettMAPFavouritesQL after the flip.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens the map favorites settings form as a modal dialog placed by
    ''' Connect.NewFormScreenPosition.
    ''' </summary>
    Private Sub MapFavoriteSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapFavoriteSettings.Click
        Dim muc As New MAPforMindManager.Controls.UcMapFavouritesFrm
        ' The location must be set before ShowDialog, because the form takes its position when it
        ' is shown.
        muc.Location = Connect.NewFormScreenPosition(muc)

        ' ShowDialog blocks until the user closes the form, so the Close and Dispose calls below
        ' run only after that.
        Dim dr As DialogResult = muc.ShowDialog()
        ' Both branches close and dispose the form the same way, so the DialogResult does not
        ' change what happens here.
        If dr = Windows.Forms.DialogResult.Cancel Then
            muc.Close()
            muc.Dispose()
        Else
            muc.Close()
            muc.Dispose()
        End If
    End Sub

#End Region
#Region "Controls Tab - Sharing - RUC Sites Biggerplate"

    ''' <summary>
    ''' Each item in this menu forwards straight to a Connect handler and adds no logic of its own.
    ''' Which page opens or what upload runs is decided there.
    ''' </summary>
    Private Sub BiggerplatecomToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BiggerplatecomToolStripMenuItem.Click
        Connect._cmdBiggerplateWeb_Click()
    End Sub

    Private Sub MindMapsForBusinessToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MindMapsForBusinessToolStripMenuItem.Click
        Connect._cmdBiggerplateBusMaps_Click()
    End Sub

    Private Sub MindMapsForEducationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MindMapsForEducationToolStripMenuItem.Click
        Connect._cmdBiggerplateEduMaps_Click()
    End Sub

    Private Sub BiggerplateOnTwitterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BiggerplateOnTwitterToolStripMenuItem.Click
        Connect._cmdBiggerplateTwitter_Click()
    End Sub

    Private Sub BiggerplateOnFacebookToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BiggerplateOnFacebookToolStripMenuItem.Click
        Connect._cmdBiggerplateFacebook_Click()
    End Sub

    Private Sub UploadCurrentMapToBiggerplateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadCurrentMapToBiggerplateToolStripMenuItem.Click
        ' The upload item acts on the current map only as far as
        ' Connect._cmdBiggerplateUpload_Click does, with no checks of its own.
        Connect._cmdBiggerplateUpload_Click()
    End Sub

#End Region
#Region "Controls Tab - Sharing - RUC Sites Maps For That"

    ''' <summary>
    ''' The second sharing menu follows the same forwarding pattern, one Connect handler per item.
    ''' </summary>
    Private Sub MapsForThatcomToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapsForThatcomToolStripMenuItem.Click
        Connect._cmdMapsForThatWeb_Click()
    End Sub

    Private Sub MindMapsForBusinessToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MindMapsForBusinessToolStripMenuItem1.Click
        Connect._cmdMapsForThatBusMaps_Click()
    End Sub

    Private Sub MindMapsForEductationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MindMapsForEductationToolStripMenuItem.Click
        Connect._cmdMapsForThatEduMaps_Click()
    End Sub

    Private Sub MindjetOnTweitterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MindjetOnTweitterToolStripMenuItem.Click
        Connect._cmdMapsForThatTwitter_Click()
    End Sub

    Private Sub MindjetOnFacebookToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MindjetOnFacebookToolStripMenuItem.Click
        Connect._cmdMapsForThatFacebook_Click()
    End Sub

    Private Sub UploadCurrentMapToMapsForThatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadCurrentMapToMapsForThatToolStripMenuItem.Click
        ' The upload is forwarded without checking for an open map here.
        Connect._cmdMapsForThatUpload_Click()
    End Sub

#End Region
#Region "Controls Tab - Sharing - RUC Sites My Links"

    ''' <summary>
    ''' The five numbered user link items call _cmdMyLink1_Click through _cmdMyLink5_Click in order,
    ''' so item n always opens link n.
    ''' </summary>
    Private Sub User1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles User1ToolStripMenuItem.Click
        Connect._cmdMyLink1_Click()
    End Sub

    Private Sub User2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles User2ToolStripMenuItem.Click
        Connect._cmdMyLink2_Click()
    End Sub

    Private Sub User3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles User3ToolStripMenuItem.Click
        Connect._cmdMyLink3_Click()
    End Sub

    Private Sub User4ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles User4ToolStripMenuItem.Click
        Connect._cmdMyLink4_Click()
    End Sub

    Private Sub User5ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles User5ToolStripMenuItem.Click
        ' The last of the five user links. Adding a sixth needs a new menu item, a new handler and
        ' a matching Connect method.
        Connect._cmdMyLink5_Click()
    End Sub

#End Region
#Region "Controls Tab - Utilities"
    ''' <summary>
    ''' Runs MapShader on a left click and opens its quick menu on a right click.
    ''' </summary>
    Private Sub btnMapShader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMapShader.MouseDown
        ' The menu point is worked out as for the other buttons, then the press is checked.
        Dim visiblePoint As Point

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnMapShader.PointToScreen(New Point(0 - cmsMapShader.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnMapShader.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMapShader.Width) - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The checks run from the outside in. A map must be open before ActiveDocument is
            ' read, and the selection must hold something before PrimaryObject is read. Swapping
            ' the order would read objects that may not be there.
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    ' Only the primary selected object is tested. A selection whose primary object
                    ' is not a topic gets the "no topics" message even if it also holds topics.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        ' Connect.cMapMapShader_Click is reached only when a map is open and the
                        ' primary selection is a topic.
                        Connect.cMapMapShader_Click()
                    Else
                        'Notify the user.
                        MsgBox("There are no Topic(s) selected!", MsgBoxStyle.Information, "Map Shader - No Topic(s) Selected")
                    End If
                Else
                    'Notify the user.
                    MsgBox("There are no Topic(s) selected!", MsgBoxStyle.Information, "Map Shader - No Topic(s) Selected")
                End If
            Else
                'Notify the user.
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Map Shader - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right presses skip all the document checks, so the menu opens even with no map open.
            cmsMapShader.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for the shader. The flag is named TopicShaderEnabled while the ribbon command
    ''' is Connect.cmd_MapMapShader, so the two names differ.
    ''' </summary>
    Private Sub MapShaderEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapShaderEnabledInRibbon.Click
        If My.Settings.TopicShaderEnabled = True Then
            My.Settings.TopicShaderEnabled = False
            MapShaderEnabledInRibbon.Image = My.Resources.flag_red
            MapShaderEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapShader.FlatAppearance.BorderColor = Color.Red
            btnMapShader.FlatAppearance.BorderSize = 2
            Connect.cmd_MapMapShader.VisibleInRibbon = False
        Else
            My.Settings.TopicShaderEnabled = True
            MapShaderEnabledInRibbon.Image = My.Resources.flag_green
            MapShaderEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapShader.FlatAppearance.BorderColor = Color.Olive
            btnMapShader.FlatAppearance.BorderSize = 2
            Connect.cmd_MapMapShader.VisibleInRibbon = True
        End If
        ' Persists TopicShaderEnabled.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle flagged by settTopicShaderFav. It files the shader under "Map Actions", the
    ''' same category as the left-map and MapSnap buttons.
    ''' </summary>
    Private Sub MapShaderFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapShaderFavorite.Click
        If My.Settings.settTopicShaderFav = True Then
            My.Settings.settTopicShaderFav = False
            MapShaderFavorite.Image = My.Resources.pin_red
            MapShaderFavorite.Text = "Add to My Favorites"
            btnMapShader.Tag = "Map Actions"
            btnMapShader.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopicShaderFav = False Then
            My.Settings.settTopicShaderFav = True
            MapShaderFavorite.Image = My.Resources.pin_green
            MapShaderFavorite.Text = "Remove from My Favorites"
            btnMapShader.Tag = "Map Actions*"
            btnMapShader.ForeColor = Color.RoyalBlue
        End If
        ' Saves settTopicShaderFav after the flip.
        My.Settings.Save()
    End Sub

#End Region
#Region "Controls Tab - Utilities Tab - MapSnap"
    ''' <summary>
    ''' A left press calls Connect.cMapSnap_Click with no document checks here, unlike the shader
    ''' button. A right press opens cmsMapSnap.
    ''' </summary>
    Private Sub btnMapSnap_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMapSnap.MouseDown
        Dim visiblePoint As Point

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnMapSnap.PointToScreen(New Point(0 - cmsMapSnap.Width, 0))
        Else
            visiblePoint = MTaskPaneMap2.FrmTaskPaneMap2.btnMapSnap.PointToScreen(New Point((0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMapSnap.Width) - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cMapSnap_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsMapSnap.Show(visiblePoint)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle keyed on MS_Enabled. It shows or hides Connect.cmd_MapSnap.
    ''' </summary>
    Private Sub MapSnapEnabledInRibbon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapSnapEnabledInRibbon.Click
        If My.Settings.MS_Enabled = True Then
            My.Settings.MS_Enabled = False
            MapSnapEnabledInRibbon.Image = My.Resources.flag_red
            MapSnapEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMapSnap.FlatAppearance.BorderColor = Color.Red
            btnMapSnap.FlatAppearance.BorderSize = 2
            Connect.cmd_MapSnap.VisibleInRibbon = False
        Else
            My.Settings.MS_Enabled = True
            MapSnapEnabledInRibbon.Image = My.Resources.flag_green
            MapSnapEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMapSnap.FlatAppearance.BorderColor = Color.Olive
            btnMapSnap.FlatAppearance.BorderSize = 2
            Connect.cmd_MapSnap.VisibleInRibbon = True
        End If
        ' Persists MS_Enabled.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle that uses MS_Map_Quick_Menu as its flag, with "Map Actions" as the Tag
    ''' category.
    ''' </summary>
    Private Sub MapSnapFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MapSnapFavorite.Click
        If My.Settings.MS_Map_Quick_Menu = True Then
            My.Settings.MS_Map_Quick_Menu = False
            MapSnapFavorite.Image = My.Resources.pin_red
            MapSnapFavorite.Text = "Add to My Favorites"
            btnMapSnap.Tag = "Map Actions"
            btnMapSnap.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.MS_Map_Quick_Menu = False Then
            My.Settings.MS_Map_Quick_Menu = True
            MapSnapFavorite.Image = My.Resources.pin_green
            MapSnapFavorite.Text = "Remove from My Favorites"
            btnMapSnap.Tag = "Map Actions*"
            btnMapSnap.ForeColor = Color.RoyalBlue
        End If
        ' Saves MS_Map_Quick_Menu after the flip.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Turns automatic snapping on or off. The persisted flag, the timer in
    ''' Capabilities.M_MapSnapTimer, the menu item and the button background are changed together.
    ''' </summary>
    Private Sub AutoSnapDisabledToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoSnapDisabledToolStripMenuItem.Click
        If My.Settings.MS_AutoSnapEnabled = True Then
            'Disable AutoSnap
            My.Settings.MS_AutoSnapEnabled = False
            ' The setting is changed before the timer call, so the flag already shows the new
            ' state when DisableAutoSnap runs.
            Capabilities.M_MapSnapTimer.DisableAutoSnap()
            AutoSnapDisabledToolStripMenuItem.Image = My.Resources.flag_red
            AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap (Disabled)"
            ' The button background shows the auto-snap state. Gold means on and ControlLightLight
            ' means off, apart from the border color that shows ribbon state.
            btnMapSnap.BackColor = Color.FromName("ControlLightLight")
        ElseIf My.Settings.MS_AutoSnapEnabled = False Then
            'Enable AutoSnap
            My.Settings.MS_AutoSnapEnabled = True
            ' EnableAutoSnap runs only in this branch, so pressing the item twice starts and then
            ' stops the timer.
            Capabilities.M_MapSnapTimer.EnableAutoSnap()
            AutoSnapDisabledToolStripMenuItem.Image = My.Resources.flag_green
            AutoSnapDisabledToolStripMenuItem.Text = "Auto-Snap (Enabled)"
            btnMapSnap.BackColor = Color.Gold
        End If
        ' Save comes after the timer call. If that call throws, the flipped flag stays in memory
        ' and is not written to disk.
        My.Settings.Save()
    End Sub

#End Region

End Class
End Namespace
