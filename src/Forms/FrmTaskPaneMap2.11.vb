' Handles the clicks of a map task pane's tool buttons and of its filter, width and main-menu
' strip items. Each tool button runs its command on a left click, after checking that a map is
' open and that the active document's selection fits the tool. A right click opens the button's
' context menu beside the button, on the side set by the host's left-handed option. The context
' menus flip two saved settings per tool: whether its command shows in the ribbon, and whether the
' button is a favorite, which the button records as a trailing "*" in its Tag. The filter items
' show or hide the buttons of FlowLayoutPanel1 by matching those Tag strings, so the favorite
' handlers and the filters share the Tag values.
Imports System.Runtime.InteropServices

Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop

Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms

Imports MAPforMindManager.Modules
Imports MAPforMindManager.Modules.MTaskPaneMap2


Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "Topic Duplicator Button and Menu etc"
    ''' <summary>
    ''' A left click runs the multi-topic copy only when a map is open and at least one object is
    ''' selected whose primary object is a topic. A selection of several objects passes as long as
    ''' the primary one is a topic. A right click opens the tool's context menu, and other buttons
    ''' do nothing.
    ''' </summary>
    Private Sub btnTopicDuplicator_MouseDown(sender As Object, e As MouseEventArgs) Handles btnTopicDuplicator.MouseDown
        Dim cmsPoint As Point
        ' The menu point is worked out before the button test, for either click, from the button
        ' of the form instance held by MTaskPaneMap2. With a right-handed layout the point sits
        ' the menu's own width left of the button's top-left corner, so the menu opens to the
        ' left; a menu 180 pixels wide gives (-180, 0) in button coordinates. With a left-handed
        ' layout it starts 3 pixels short of the button's right edge, so it opens to the right and
        ' overlaps the button slightly.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicDuplicator.PointToScreen(New Point(-cmsTopicDuplicator.Width, 0))
        Else
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicDuplicator.PointToScreen(New Point(+MTaskPaneMap2.FrmTaskPaneMap2.btnTopicDuplicator.Width - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' AllDocuments.Count is tested first, so ActiveDocument and its selection are read
            ' only when at least one document is open.
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    ' Type() is read from the primary object only. A non-topic primary object gets
                    ' the same message as an empty selection.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type() = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cmd_MultiTopicCopy_Click()
                    Else
                        MsgBox("There is no Topic(s) selected!", vbInformation, "Topic Duplicator - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic(s) selected!", vbInformation, "Topic Duplicator - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", vbInformation, "Topic Duplicator - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Show takes a screen point, which is why the offset above was passed through
            ' PointToScreen.
            cmsTopicDuplicator.Show(cmsPoint)
        End If
    End Sub

    ''' <summary>
    ''' Flips the ribbon setting and keeps three things in step with it: the menu item's flag image
    ''' and text, the button's border colour (red when hidden from the ribbon, olive when shown, 2
    ''' pixels wide either way) and the command's VisibleInRibbon. The border shows the ribbon state
    ''' on the pane without opening the menu.
    ''' </summary>
    Private Sub TopicDuplicatorEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles TopicDuplicatorEnabledInRibbon.Click
        If My.Settings.TopicDuplicatorEnabled = True Then
            My.Settings.TopicDuplicatorEnabled = False
            TopicDuplicatorEnabledInRibbon.Image = My.Resources.flag_red
            TopicDuplicatorEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicDuplicator.FlatAppearance.BorderColor = Color.Red
            btnTopicDuplicator.FlatAppearance.BorderSize = 2
            Connect.cmd_MultiTopicCopy.VisibleInRibbon = False
        Else
            My.Settings.TopicDuplicatorEnabled = True
            TopicDuplicatorEnabledInRibbon.Image = My.Resources.flag_green
            TopicDuplicatorEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicDuplicator.FlatAppearance.BorderColor = Color.Olive
            btnTopicDuplicator.FlatAppearance.BorderSize = 2
            Connect.cmd_MultiTopicCopy.VisibleInRibbon = True
        End If
        ' Save persists the flipped value, so the next session starts from it; the image, text and
        ' border changes above are not stored on their own.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Toggles the favorite flag. The Tag change is what the filters read: "Topic Actions*"
    ''' contains "*", so the button shows under Favorites, but the exact match used by the Topic
    ''' Actions group filter no longer matches it. The ElseIf covers the only other Boolean value,
    ''' so exactly one branch runs on each click.
    ''' </summary>
    Private Sub TopicDuplicatorFavorite_Click(sender As Object, e As EventArgs) Handles TopicDuplicatorFavorite.Click
        If My.Settings.settTopicDuplicatorFav = True Then
            My.Settings.settTopicDuplicatorFav = False
            TopicDuplicatorFavorite.Image = My.Resources.pin_red
            TopicDuplicatorFavorite.Text = "Add to My Favorites"
            btnTopicDuplicator.Tag = "Topic Actions"
            btnTopicDuplicator.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopicDuplicatorFav = False Then
            My.Settings.settTopicDuplicatorFav = True
            TopicDuplicatorFavorite.Image = My.Resources.pin_green
            TopicDuplicatorFavorite.Text = "Remove from My Favorites"
            btnTopicDuplicator.Tag = "Topic Actions*"
            btnTopicDuplicator.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub
#End Region

#Region "Topic Linker Button and Menu etc"
    ''' <summary>
    ''' Positions the menu the same way as the duplicator handler. A left click needs exactly two
    ''' selected objects, and only the primary one is checked to be a topic before the linker
    ''' command runs.
    ''' </summary>
    Private Sub ttTopicLinker_MouseDown(sender As Object, e As MouseEventArgs) Handles btnTopicLinker.MouseDown
        Dim cmsPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicLinker.PointToScreen(New Point(-cmsTopicLinker.Width, 0))
        Else
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicLinker.PointToScreen(New Point(+MTaskPaneMap2.FrmTaskPaneMap2.btnTopicLinker.Width - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' A selection of one or three objects fails here, with the same message as a
                ' non-topic primary object.
                If Connect.OMapMm.ActiveDocument.Selection.Count = 2 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type() = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cMapTopicLinker_Click()
                    Else
                        MsgBox("You must select two Topics!", vbInformation, "Topic Linker - No Topics Selected")
                    End If
                Else
                    MsgBox("You must select two Topics!", vbInformation, "Topic Linker - No Topics Selected")
                End If
            Else
                MsgBox("There is no Map open!", vbInformation, "Topic Linker - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicLinker.Show(cmsPoint)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same ribbon toggle pattern as the duplicator, driving Topic2TopicEnabled and the
    ''' linker command's VisibleInRibbon.
    ''' </summary>
    Private Sub TopicLinkerEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles TopicLinkerEnabledInRibbon.Click
        If My.Settings.Topic2TopicEnabled = True Then
            My.Settings.Topic2TopicEnabled = False
            TopicLinkerEnabledInRibbon.Image = My.Resources.flag_red
            TopicLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicLinker.FlatAppearance.BorderColor = Color.Red
            btnTopicLinker.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicLinker.VisibleInRibbon = False
        Else
            My.Settings.Topic2TopicEnabled = True
            TopicLinkerEnabledInRibbon.Image = My.Resources.flag_green
            TopicLinkerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicLinker.FlatAppearance.BorderColor = Color.Olive
            btnTopicLinker.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicLinker.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Follows the same favorite toggle as the duplicator, stored in settTopic2TopicFav and marked
    ''' on btnTopicLinker's Tag and text colour.
    ''' </summary>
    Private Sub TopicLinkedFavorite_Click(sender As Object, e As EventArgs) Handles TopicLinkedFavorite.Click
        If My.Settings.settTopic2TopicFav = True Then
            My.Settings.settTopic2TopicFav = False
            TopicLinkedFavorite.Image = My.Resources.pin_red
            TopicLinkedFavorite.Text = "Add to My Favorites"
            btnTopicLinker.Tag = "Topic Actions"
            btnTopicLinker.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopic2TopicFav = False Then
            My.Settings.settTopic2TopicFav = True
            TopicLinkedFavorite.Image = My.Resources.pin_green
            TopicLinkedFavorite.Text = "Remove from My Favorites"
            btnTopicLinker.Tag = "Topic Actions*"
            btnTopicLinker.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub
#End Region

#Region "Topic Tracker LE Tools Button and Menu etc"
    ''' <summary>
    ''' Positions the context menu like the other tool buttons. A left click calls the tracker
    ''' command with no map or selection check in this handler.
    ''' </summary>
    Private Sub btnTopicTrackerLE_MouseDown(sender As Object, e As MouseEventArgs) Handles btnTopicTrackerLE.MouseDown
        Dim cmsPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicTrackerLE.PointToScreen(New Point(-cmsTopicTrackerLE.Width, 0))
        Else
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicTrackerLE.PointToScreen(New Point(+MTaskPaneMap2.FrmTaskPaneMap2.btnTopicTrackerLE.Width - 3, 0))
        End If

        ' Unlike the other tools, a left click here leaves the checks for an open map and a
        ' selection to the tracker command.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.CTopicTrackerLEMain_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicTrackerLE.Show(cmsPoint)
        End If
    End Sub

    ''' <summary>
    ''' This is the tracker's ribbon toggle, stored in TTLE_Enabled. The border and VisibleInRibbon
    ''' follow the same red and olive rule as the other tools.
    ''' </summary>
    Private Sub TopicTrackerLEEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles TopicTrackerLEEnabledInRibbon.Click
        If My.Settings.TTLE_Enabled = True Then
            My.Settings.TTLE_Enabled = False
            TopicTrackerLEEnabledInRibbon.Image = My.Resources.flag_red
            TopicTrackerLEEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicTrackerLE.FlatAppearance.BorderColor = Color.Red
            btnTopicTrackerLE.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicTrackerLEMain.VisibleInRibbon = False
        Else
            My.Settings.TTLE_Enabled = True
            TopicTrackerLEEnabledInRibbon.Image = My.Resources.flag_green
            TopicTrackerLEEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicTrackerLE.FlatAppearance.BorderColor = Color.Olive
            btnTopicTrackerLE.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicTrackerLEMain.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The tracker keeps its favorite state in TTLE_Map_Quick_Menu. Its Tag and ForeColor change as
    ''' on the other tools, so the filters treat this button alike.
    ''' </summary>
    Private Sub TopicTrackerLEFavorite_Click(sender As Object, e As EventArgs) Handles TopicTrackerLEFavorite.Click
        If My.Settings.TTLE_Map_Quick_Menu = True Then
            My.Settings.TTLE_Map_Quick_Menu = False
            TopicTrackerLEFavorite.Image = My.Resources.pin_red
            TopicTrackerLEFavorite.Text = "Add to My Favorites"
            btnTopicTrackerLE.Tag = "Topic Actions"
            btnTopicTrackerLE.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.TTLE_Map_Quick_Menu = False Then
            My.Settings.TTLE_Map_Quick_Menu = True
            TopicTrackerLEFavorite.Image = My.Resources.pin_green
            TopicTrackerLEFavorite.Text = "Remove from My Favorites"
            btnTopicTrackerLE.Tag = "Topic Actions*"
            btnTopicTrackerLE.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    Private Sub UpdateAllTTLETopicsInCurrentMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateAllTTLETopicsInCurrentMapToolStripMenuItem.Click
        ' Runs the map-wide tracker update only when at least one document is open, and otherwise
        ' just shows a message. Unlike the button's left click, this menu path checks for an open
        ' map itself.
        If Connect.OMapMm.AllDocuments.Count > 0 Then Connect.CTopicTrackerLEUpdateMap_Click() Else MsgBox("There are no open Maps to update!", vbInformation, "Topic TrackeLE Information")
    End Sub
#End Region

#Region "Vertical Topic Text Button and Menu etc"
    ''' <summary>
    ''' A left click needs exactly one selected object whose primary object is a topic. Two selected
    ''' topics fail with the same "no topic" message as none at all.
    ''' </summary>
    Private Sub btnVerticalTopicText_MouseDown(sender As Object, e As MouseEventArgs) Handles btnVerticalTopicText.MouseDown
        Dim cmsPoint As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnVerticalTopicText.PointToScreen(New Point(-cmsVerticalTopicText.Width, 0))
        Else
            cmsPoint = MTaskPaneMap2.FrmTaskPaneMap2.btnVerticalTopicText.PointToScreen(New Point(+MTaskPaneMap2.FrmTaskPaneMap2.btnVerticalTopicText.Width - 3, 0))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type() = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cMapVerticalTopicText_Click()
                    Else
                        MsgBox("There is no Topic selected!", vbInformation, "Vertical Topic Text - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic selected!", vbInformation, "Vertical Topic Text - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", vbInformation, "Vertical Topic Text - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsVerticalTopicText.Show(cmsPoint)
        End If
    End Sub

    ''' <summary>
    ''' This is the ribbon toggle for vertical text, stored in Topic2VerticalEnabled and shown on
    ''' btnVerticalTopicText's border.
    ''' </summary>
    Private Sub VerticalTopicTextEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles VerticalTopicTextEnabledInRibbon.Click
        If My.Settings.Topic2VerticalEnabled = True Then
            My.Settings.Topic2VerticalEnabled = False
            VerticalTopicTextEnabledInRibbon.Image = My.Resources.flag_red
            VerticalTopicTextEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnVerticalTopicText.FlatAppearance.BorderColor = Color.Red
            btnVerticalTopicText.FlatAppearance.BorderSize = 2
            Connect.cmd_MapVerticalTopicText.VisibleInRibbon = False
        Else
            My.Settings.Topic2VerticalEnabled = True
            VerticalTopicTextEnabledInRibbon.Image = My.Resources.flag_green
            VerticalTopicTextEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnVerticalTopicText.FlatAppearance.BorderColor = Color.Olive
            btnVerticalTopicText.FlatAppearance.BorderSize = 2
            Connect.cmd_MapVerticalTopicText.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' This is the favorite toggle for vertical text, stored in settVerticalTextFav and marking the
    ''' button as the other tools do.
    ''' </summary>
    Private Sub VerticalTopicFavorite_Click(sender As Object, e As EventArgs) Handles VerticalTopicFavorite.Click
        If My.Settings.settVerticalTextFav = True Then
            My.Settings.settVerticalTextFav = False
            VerticalTopicFavorite.Image = My.Resources.pin_red
            VerticalTopicFavorite.Text = "Add to My Favorites"
            btnVerticalTopicText.Tag = "Topic Actions"
            btnVerticalTopicText.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settVerticalTextFav = False Then
            My.Settings.settVerticalTextFav = True
            VerticalTopicFavorite.Image = My.Resources.pin_green
            VerticalTopicFavorite.Text = "Remove from My Favorites"
            btnVerticalTopicText.Tag = "Topic Actions*"
            btnVerticalTopicText.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub
#End Region

#Region "Group Actions Toolstrip Menu"
    ''' <summary>
    ''' Shows only the buttons whose Tag contains "*", which are those marked by a favorite handler,
    ''' and hides all the others. The loop types each control of FlowLayoutPanel1 as a Button, since
    ''' that panel holds the buttons being filtered.
    ''' </summary>
    Private Sub FavoritesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FavoritesToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag.ToString.Contains("*") Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the same favorites filter as the Favorites menu item, reached from the toolbar
    ''' button.
    ''' </summary>
    Private Sub tsbtnFavorites_Click(sender As Object, e As EventArgs) Handles tsbtnFavorites.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag.ToString.Contains("*") Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears any filter by making every button in the panel visible again, favorites and grouped
    ''' buttons alike.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tsbtnShowAll.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            Btn.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' The group filters compare the whole Tag rather than searching it, so a button is shown only
    ''' when its Tag equals the group name exactly.
    ''' </summary>
    Private Sub NavigationGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NavigationGroupToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag.ToString = "Navigation" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub ExportGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportGroupToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag.ToString = "Exports" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub AutoViewGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoViewGroupToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            ' Here Tag is compared to the string directly, without ToString, but the test is still
            ' a whole-value match like the filters above.
            If Btn.Tag = "Auto Views" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub ShowHideGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowHideGroupToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Show Hide" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub MapActionGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapActionGroupToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Map Actions" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Buttons marked as favorites carry "Topic Actions*" and fail this exact match, so they are
    ''' hidden here and show under Favorites instead.
    ''' </summary>
    Private Sub TopicActionGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TopicActionGroupToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Topic Actions" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub PropertiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PropertiesToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Topic Properties" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub LinkingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinkingToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Linking" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub MathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MathToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Math" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub

    Private Sub ToolsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolsToolStripMenuItem.Click
        For Each Btn As Button In FlowLayoutPanel1.Controls
            If Btn.Tag = "Tools" Then
                Btn.Visible = True
            Else
                Btn.Visible = False
            End If
        Next
    End Sub
#End Region

#Region "Controls Panel Containers"
    Private Sub FlowLayoutPanel1_MouseEnter(sender As Object, e As EventArgs) Handles FlowLayoutPanel1.MouseEnter
    End Sub
#End Region

#Region "Changing the TaskPane Width"
    ''' <summary>
    ''' The three preset widths differ by 96 pixels per added column: 216 for two, 216 + 96 = 312
    ''' for three, and 312 + 96 = 408 for four.
    ''' </summary>
    Private Sub tsbtn4Cols_Click(sender As Object, e As EventArgs) Handles tsbtn4Cols.Click
        TpMap2.Width = 408
    End Sub

    Private Sub tcbtn3Cols_Click(sender As Object, e As EventArgs) Handles tcbtn3Cols.Click
        TpMap2.Width = 312
    End Sub

    Private Sub tsbtn2Cols_Click(sender As Object, e As EventArgs) Handles tsbtn2Cols.Click
        TpMap2.Width = 216
    End Sub
#End Region

#Region "MAP Toolstrip Main Menu"
    ''' <summary>
    ''' Opens the options dialog modally at the position returned by Connect.NewFormScreenPosition.
    ''' The position is set before ShowDialog so the dialog opens there. The dialog result changes
    ''' nothing here, because both branches close and dispose the dialog.
    ''' </summary>
    Private Sub MAPSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MAPSettingsToolStripMenuItem.Click
        Try
            Dim FrmMAPSettings As New Forms.FrmMapOptions
            FrmMAPSettings.Location = Connect.NewFormScreenPosition(FrmMAPSettings)
            If FrmMAPSettings.ShowDialog = Windows.Forms.DialogResult.OK Then
                FrmMAPSettings.Close()
                FrmMAPSettings.Dispose()
            Else
                FrmMAPSettings.Close()
                FrmMAPSettings.Dispose()
            End If
        Catch ex As Exception
            ' An exception from creating, placing or showing the dialog is shown as a message
            ' instead of leaving the handler.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "MAP Help Toolstrip Menu"
    Private Sub MAPHelpMapFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MAPHelpMapFormatToolStripMenuItem.Click
        ' The path is built from the folder in Connect.str_MapAppPath, and its backslashes become
        ' the platform's directory separator. The whole path is wrapped in quotes so that the file
        ' name, which has spaces, reaches the opener as one argument.
        Try
            ' The desktop opener opens the help map with whatever program is associated with .mmap
            ' files. An opener that cannot be started raises an exception, which is shown
            ' as a message below.
            System.Diagnostics.Process.Start("xdg-open", """" & (Connect.str_MapAppPath & "\Resources\MAP for MindManager.mmap").Replace("\", IO.Path.DirectorySeparatorChar) & """")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
End Namespace
