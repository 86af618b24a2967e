' Wires the task pane's tool buttons and their context menus to user settings and to commands held
' on Connect. A left mouse press on a tool button checks the state of Connect.OMapMm and then
' calls the matching Connect handler, or shows an information box naming the first check that
' failed. The checks are an open document, a selection, a topic as primary object, and for some
' tools sub-topics. A right press opens that tool's context menu beside the button. Each menu has
' a ribbon toggle and a favourite toggle that flip a Boolean in My.Settings, restyle the button to
' match and save the settings at once.
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Modules
Imports MAPforMindManager.Controls

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "Topic Properties"

    ''' <summary>
    ''' Flips the favourite flag for the show/hide properties button. The favourite state is
    ''' mirrored in three places that must stay in step: the setting, the menu item's pin image and
    ''' text, and the button's Tag and text colour. For example, with the flag True a click sets it
    ''' False, shows the red pin offering to add, and sets Tag to the plain "Show Hide".
    ''' </summary>
    Private Sub ShowHidePpropertiesFavorite_Click(sender As System.Object, e As System.EventArgs) Handles ShowHidePropertiesFavorite.Click
        ' The If and ElseIf together cover both Boolean values, so each click takes exactly one
        ' branch and the flag ends up inverted.
        If My.Settings.settShowHidePropertiesFav = True Then
            My.Settings.settShowHidePropertiesFav = False
            ShowHidePropertiesFavorite.Image = My.Resources.pin_red
            ShowHidePropertiesFavorite.Text = "Add to My Favorites"
            ' A trailing asterisk on the Tag is the only difference between the two Tag values;
            ' the text before it is the same in both branches.
            btnShowProperties.Tag = "Show Hide"
            btnShowProperties.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settShowHidePropertiesFav = False Then
            My.Settings.settShowHidePropertiesFav = True
            ShowHidePropertiesFavorite.Image = My.Resources.pin_green
            ShowHidePropertiesFavorite.Text = "Remove from My Favorites"
            btnShowProperties.Tag = "Show Hide*"
            btnShowProperties.ForeColor = Color.RoyalBlue
        End If
        ' Saves after either branch so the flipped value is stored in the user settings right away
        ' instead of only in memory.
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Shared by both mouse buttons: the menu position is worked out first even though only a right
    ''' press uses it.
    ''' </summary>
    Private Sub btnSortByProperty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSortByProperty.MouseDown
        ' Get the point given by the mouse relative to the Form so we can then adjust and move the context menu strip
        Dim position As Point
        ' Placement depends on the host's left-handed option. Right-handed: the offset is minus
        ' the menu width, so the menu's right edge meets the button's left edge; with a 180 px
        ' menu and the button's top-left at screen (1000, 300), it opens at (820, 300).
        ' Left-handed: the offset is the button width less 3, so a 40 px button puts the menu at
        ' (1037, 300), starting 3 px inside the button's right edge.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            ' PointToScreen is called on the button of the form held by MTaskPaneMap2, turning the
            ' client-relative offset into screen coordinates for ContextMenuStrip.Show.
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSortByProperty.PointToScreen(New Point(-cmsSortProperty.Width, 0)) 'The X position will differ Based on your menu size
        Else
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSortByProperty.PointToScreen(New Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnSortByProperty.Width - 3, 0)) 'The X position will differ Based on your menu size
        End If

        ' Buttons other than left and right, such as the middle button, fall through both tests
        ' and do nothing.
        If e.Button = MouseButtons.Left Then
            ' This tool is started with no map or selection checks here; any such checks are up to
            ' Connect.cSortProperty_Click.
            Connect.cSortProperty_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsSortProperty.Show(position)
        End If
    End Sub

    ''' <summary>
    ''' Flips whether the sort-by-property command appears in the ribbon. The button border shows
    ''' the state inside the pane: red means hidden from the ribbon, olive means shown, both at 2 px
    ''' so the width does not change between states.
    ''' </summary>
    Private Sub SortByPropertyEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles SortByPropertyEnabledInRibbon.Click
        ' The setting, the menu item's flag image and text, the border and the command's
        ' VisibleInRibbon are all changed in the same branch so none of them disagree after the
        ' click.
        If My.Settings.SP_Enabled = True Then
            My.Settings.SP_Enabled = False
            SortByPropertyEnabledInRibbon.Image = My.Resources.flag_red
            SortByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSortByProperty.FlatAppearance.BorderColor = Color.Red
            btnSortByProperty.FlatAppearance.BorderSize = 2
            ' Setting VisibleInRibbon on the Connect command applies the change to the ribbon now,
            ' while the saved setting below keeps the choice for later reads.
            Connect.cmd_SortProperty.VisibleInRibbon = False
        Else
            My.Settings.SP_Enabled = True
            SortByPropertyEnabledInRibbon.Image = My.Resources.flag_green
            SortByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSortByProperty.FlatAppearance.BorderColor = Color.Olive
            btnSortByProperty.FlatAppearance.BorderSize = 2
            Connect.cmd_SortProperty.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same favourite toggle pattern as above for the sort-by-property button; its Tag base is
    ''' "Topic Properties", which gains an asterisk when the button becomes a favourite.
    ''' </summary>
    Private Sub SortByPropertyFavorite_Click(sender As System.Object, e As System.EventArgs) Handles SortByPropertyFavorite.Click
        If My.Settings.SP_Quick_Menu = True Then
            My.Settings.SP_Quick_Menu = False
            SortByPropertyFavorite.Image = My.Resources.pin_red
            SortByPropertyFavorite.Text = "Add to My Favorites"
            btnSortByProperty.Tag = "Topic Properties"
            btnSortByProperty.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SP_Quick_Menu = False Then
            My.Settings.SP_Quick_Menu = True
            SortByPropertyFavorite.Image = My.Resources.pin_green
            SortByPropertyFavorite.Text = "Remove from My Favorites"
            btnSortByProperty.Tag = "Topic Properties*"
            btnSortByProperty.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region

#Region "Topic Actions"

    ''' <summary>
    ''' Runs Split Topic only when a map is open and a topic is the primary selected object. The
    ''' checks are nested so each one reads ActiveDocument only after the previous one passed; with
    ''' no documents open the user sees the no-map message and the selection is never read.
    ''' </summary>
    Private Sub btnSplitTopic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSplitTopic.MouseDown
        ' Get the point given by the mouse relative to the Form so we can then adjust and move the context menu strip
        Dim position As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSplitTopic.PointToScreen(New Point(-cmsSplitTopic.Width, 0)) 'The X position will differ Based on your menu size
        Else
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSplitTopic.PointToScreen(New Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnSplitTopic.Width - 3, 0)) 'The X position will differ Based on your menu size
        End If

        If e.Button = MouseButtons.Left Then
            ' An AllDocuments count of zero means no map is open, and this is tested before
            ' ActiveDocument is touched.
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    ' Only the primary object's type is checked, so a selection whose primary
                    ' object is a topic passes even if other selected objects are not topics.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect._cTopicSplit_Click()
                    Else
                        ' Two different failures, an empty selection and a non-topic primary
                        ' object, give the same message.
                        MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Split Topic - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Split Topic - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Split Topic - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right press shows the menu at the position computed above, whatever the map or
            ' selection state.
            cmsSplitTopic.Show(position)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for Split Topic, same layout as the sort-by-property one: flag image, border
    ''' colour and cmd_TopicSplit.VisibleInRibbon follow the setting.
    ''' </summary>
    Private Sub SplitTopicEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles SplitTopicEnabledInRibbon.Click
        If My.Settings.settSplitTopicEnabled = True Then
            My.Settings.settSplitTopicEnabled = False
            SplitTopicEnabledInRibbon.Image = My.Resources.flag_red
            SplitTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSplitTopic.FlatAppearance.BorderColor = Color.Red
            btnSplitTopic.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicSplit.VisibleInRibbon = False
        Else
            My.Settings.settSplitTopicEnabled = True
            SplitTopicEnabledInRibbon.Image = My.Resources.flag_green
            SplitTopicEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSplitTopic.FlatAppearance.BorderColor = Color.Olive
            btnSplitTopic.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicSplit.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Split Topic; the Tag switches between "Topic Actions" and "Topic
    ''' Actions*" and the text colour between the system control text colour and royal blue.
    ''' </summary>
    Private Sub SplitTopicFavorite_Click(sender As System.Object, e As System.EventArgs) Handles SplitTopicFavorite.Click
        If My.Settings.settSplitTopicFav = True Then
            My.Settings.settSplitTopicFav = False
            SplitTopicFavorite.Image = My.Resources.pin_red
            SplitTopicFavorite.Text = "Add to My Favorites"
            btnSplitTopic.Tag = "Topic Actions"
            btnSplitTopic.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settSplitTopicFav = False Then
            My.Settings.settSplitTopicFav = True
            SplitTopicFavorite.Image = My.Resources.pin_green
            SplitTopicFavorite.Text = "Remove from My Favorites"
            btnSplitTopic.Tag = "Topic Actions*"
            btnSplitTopic.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Sub-Topics to Markers adds a fourth check on top of the three used by Split Topic: the
    ''' primary topic must have at least one sub-topic.
    ''' </summary>
    Private Sub btnSubTopicsToMarkers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSubTopicsToMarkers.MouseDown
        ' Get the point given by the mouse relative to the Form so we can then adjust and move the context menu strip
        Dim position As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSubTopicsToMarkers.PointToScreen(New Point(-cmsTopicToMarkers.Width, 0)) 'The X position will differ Based on your menu size
        Else
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSubTopicsToMarkers.PointToScreen(New Point(0 + btnSubTopicsToMarkers.Width - 3, 0)) 'The X position will differ Based on your menu size
        End If

        If e.Button = MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        ' PrimaryTopic is read only after PrimaryObject.Type was confirmed as a
                        ' topic. A leaf topic, with a count of 0 from SubTopics(False), gets the
                        ' no-sub-topics message and the Connect handler is not called.
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
                            Connect.cMapTopicsToMapMarkers_Click()
                        Else
                            MsgBox("The selected Topic contains no Sub-Topics!", MsgBoxStyle.Information, "Sub-Topic to Markers - No Sub-Topics Detected")
                        End If
                    Else
                        MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Sub-Topic to Markers - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Sub-Topic to Markers - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Sub-Topic to Markers - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicToMarkers.Show(position)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for Sub-Topics to Markers, driving cmd_MapTopicsToMapMarkers.VisibleInRibbon
    ''' from the Topic2MarkerEnabled setting.
    ''' </summary>
    Private Sub TopicsToMarkersEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles TopicsToMarkersEnabledInRibbon.Click
        If My.Settings.Topic2MarkerEnabled = True Then
            My.Settings.Topic2MarkerEnabled = False
            TopicsToMarkersEnabledInRibbon.Image = My.Resources.flag_red
            TopicsToMarkersEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSubTopicsToMarkers.FlatAppearance.BorderColor = Color.Red
            btnSubTopicsToMarkers.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicsToMapMarkers.VisibleInRibbon = False
        Else
            My.Settings.Topic2MarkerEnabled = True
            TopicsToMarkersEnabledInRibbon.Image = My.Resources.flag_green
            TopicsToMarkersEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSubTopicsToMarkers.FlatAppearance.BorderColor = Color.Olive
            btnSubTopicsToMarkers.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicsToMapMarkers.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Sub-Topics to Markers, using the same Tag and colour scheme as the
    ''' other Topic Actions buttons.
    ''' </summary>
    Private Sub TopicToMarkersFavorite_Click(sender As System.Object, e As System.EventArgs) Handles TopicToMarkersFavorite.Click
        If My.Settings.settTopic2MarkerFav = True Then
            My.Settings.settTopic2MarkerFav = False
            TopicToMarkersFavorite.Image = My.Resources.pin_red
            TopicToMarkersFavorite.Text = "Add to My Favorites"
            btnSubTopicsToMarkers.Tag = "Topic Actions"
            btnSubTopicsToMarkers.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopic2MarkerFav = False Then
            My.Settings.settTopic2MarkerFav = True
            TopicToMarkersFavorite.Image = My.Resources.pin_green
            TopicToMarkersFavorite.Text = "Remove from My Favorites"
            btnSubTopicsToMarkers.Tag = "Topic Actions*"
            btnSubTopicsToMarkers.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ' Sub-Topic to Notes  _______________________________________________________________________________________________
    Private Sub btnSubTopicsToNotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSubTopicsToNotes.MouseDown
        ' Get the point given by the mouse relative to the Form so we can then adjust and move the context menu strip
        Dim position As Point
        ' Same screen placement as the other buttons, here measured against the width of
        ' cmsSubTopicsToNotes.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSubTopicsToNotes.PointToScreen(New Point(-cmsSubTopicsToNotes.Width, 0)) 'The X position will differ Based on your menu size
        Else
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSubTopicsToNotes.PointToScreen(New Point(0 + btnSubTopicsToNotes.Width - 3, 0)) 'The X position will differ Based on your menu size
        End If

        ' Sub-Topics to Notes uses the same four checks as Sub-Topics to Markers, so a selected
        ' topic without sub-topics is refused before Connect.cMapSubTopicsToNotes_Click runs.
        If e.Button = MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
                            Connect.cMapSubTopicsToNotes_Click()
                        Else
                            MsgBox("The selected Topic contains no Sub-Topics!", MsgBoxStyle.Information, "Sub-Topic to Notes - No Sub-Topics Detected")
                        End If
                    Else
                        MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Sub-Topic to Notes - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Sub-Topic to Notes - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Sub-Topic to Notes - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsSubTopicsToNotes.Show(position)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for Sub-Topics to Notes, keeping Topic2NotesEnabled, the border colour and
    ''' cmd_MapSubTopicsToNotes.VisibleInRibbon in agreement.
    ''' </summary>
    Private Sub TopicToNotesEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles TopicToNotesEnabledInRibbon.Click
        If My.Settings.Topic2NotesEnabled = True Then
            My.Settings.Topic2NotesEnabled = False
            TopicToNotesEnabledInRibbon.Image = My.Resources.flag_red
            TopicToNotesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSubTopicsToNotes.FlatAppearance.BorderColor = Color.Red
            btnSubTopicsToNotes.FlatAppearance.BorderSize = 2
            Connect.cmd_MapSubTopicsToNotes.VisibleInRibbon = False
        Else
            My.Settings.Topic2NotesEnabled = True
            TopicToNotesEnabledInRibbon.Image = My.Resources.flag_green
            TopicToNotesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSubTopicsToNotes.FlatAppearance.BorderColor = Color.Olive
            btnSubTopicsToNotes.FlatAppearance.BorderSize = 2
            Connect.cmd_MapSubTopicsToNotes.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Sub-Topics to Notes, flipping settTopic2NotesFav and the Tag's asterisk
    ''' together.
    ''' </summary>
    Private Sub TopicToNotesFavorite_Click(sender As System.Object, e As System.EventArgs) Handles TopicToNotesFavorite.Click
        If My.Settings.settTopic2NotesFav = True Then
            My.Settings.settTopic2NotesFav = False
            TopicToNotesFavorite.Image = My.Resources.pin_red
            TopicToNotesFavorite.Text = "Add to My Favorites"
            btnSubTopicsToNotes.Tag = "Topic Actions"
            btnSubTopicsToNotes.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopic2NotesFav = False Then
            My.Settings.settTopic2NotesFav = True
            TopicToNotesFavorite.Image = My.Resources.pin_green
            TopicToNotesFavorite.Text = "Remove from My Favorites"
            btnSubTopicsToNotes.Tag = "Topic Actions*"
            btnSubTopicsToNotes.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens the Sub-Topics to Notes options as a modal dialog placed by
    ''' Connect.NewFormScreenPosition. Cancel and every other result end the same way, closing and
    ''' disposing the form. Nothing here depends on the dialog result, and any effect of the dialog
    ''' comes from the form itself.
    ''' </summary>
    Private Sub TopicToNotesSettings_Click(sender As System.Object, e As System.EventArgs) Handles TopicToNotesSettings.Click
        Dim frm As New UcSubTopicsToNotesFrm

        'Location Form
        frm.Location = Connect.NewFormScreenPosition(frm)
        If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            frm.Close()
            frm.Dispose()
        Else
            frm.Close()
            frm.Dispose()
        End If
    End Sub

#End Region

#Region "Topic Math"

    ''' <summary>
    ''' Sum of Topics runs with the same three checks as Split Topic; a selection of several topics
    ''' is accepted as long as the primary object is a topic.
    ''' </summary>
    Private Sub btnSumOfTopics_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSumOfTopics.MouseDown
        ' Get the point given by the mouse relative to the Form so we can then adjust and move the context menu strip
        Dim position As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSumOfTopics.PointToScreen(New Point(-cmsSumOfTopics.Width, 0)) 'The X position will differ Based on your menu size
        Else
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnSumOfTopics.PointToScreen(New Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnSumOfTopics.Width - 3, 0)) 'The X position will differ Based on your menu size
        End If

        If e.Button = MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.optiAddinsTopicSum_Click()
                    Else
                        ' Both selection failures show the same text; only the title differs
                        ' slightly.
                        MsgBox("There are no Topics selected!", MsgBoxStyle.Information, "Sum of Topics - No Topics Selected")
                    End If
                Else
                    MsgBox("There are no Topics selected!", MsgBoxStyle.Information, "Sum of Topics - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Sum of Topics - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsSumOfTopics.Show(position)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for Sum of Topics, tying TopicSumEnabled to cmd_MapSumOfTopics.VisibleInRibbon
    ''' and to the red or olive border.
    ''' </summary>
    Private Sub SumOfTopicsEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles SumOfTopicsEnabledInRibbon.Click
        If My.Settings.TopicSumEnabled = True Then
            My.Settings.TopicSumEnabled = False
            SumOfTopicsEnabledInRibbon.Image = My.Resources.flag_red
            SumOfTopicsEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSumOfTopics.FlatAppearance.BorderColor = Color.Red
            btnSumOfTopics.FlatAppearance.BorderSize = 2
            Connect.cmd_MapSumOfTopics.VisibleInRibbon = False
        Else
            My.Settings.TopicSumEnabled = True
            SumOfTopicsEnabledInRibbon.Image = My.Resources.flag_green
            SumOfTopicsEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSumOfTopics.FlatAppearance.BorderColor = Color.Olive
            btnSumOfTopics.FlatAppearance.BorderSize = 2
            Connect.cmd_MapSumOfTopics.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Sum of Topics; its Tag uses the "Topic Actions" base like the buttons
    ''' in the previous region.
    ''' </summary>
    Private Sub SumTopicsFavorite_Click(sender As System.Object, e As System.EventArgs) Handles SumTopicsFavorite.Click
        If My.Settings.settSumTopicsFav = True Then
            My.Settings.settSumTopicsFav = False
            SumTopicsFavorite.Image = My.Resources.pin_red
            SumTopicsFavorite.Text = "Add to My Favorites"
            btnSumOfTopics.Tag = "Topic Actions"
            btnSumOfTopics.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settSumTopicsFav = False Then
            My.Settings.settSumTopicsFav = True
            SumTopicsFavorite.Image = My.Resources.pin_green
            SumTopicsFavorite.Text = "Remove from My Favorites"
            btnSumOfTopics.Tag = "Topic Actions*"
            btnSumOfTopics.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region

#Region "Topic AudioNote"

    ''' <summary>
    ''' Topic Audio Note is stricter than the other tools: it needs exactly one selected object, and
    ''' that object must be a topic.
    ''' </summary>
    Private Sub btnTopicAudioNote_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTopicAudioNote.MouseDown
        ' Get the point given by the mouse relative to the Form so we can then adjust and move the context menu strip
        Dim position As Point
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicAudioNote.PointToScreen(New Point(-cmsTopicAudioNote.Width, 0)) 'The X position will differ Based on your menu size
        Else
            position = MTaskPaneMap2.FrmTaskPaneMap2.btnTopicAudioNote.PointToScreen(New Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnTopicAudioNote.Width - 3, 0)) 'The X position will differ Based on your menu size
        End If

        If e.Button = MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' Count must equal 1, so selecting two topics gives a count of 2 and the "no Topic
                ' selected" message even though topics are selected.
                If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cmd_TopicAudioNote_Click()
                    Else
                        MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Topic Audio Note - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Topic Audio Note - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Topic Audio Note - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicAudioNote.Show(position)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for Topic Audio Note, keeping TopicAudioNoteEnabled and
    ''' cmd_TopicAudioNote.VisibleInRibbon the same.
    ''' </summary>
    Private Sub TopicAudioNoteEnabledInRibbon_Click(sender As System.Object, e As System.EventArgs) Handles TopicAudioNoteEnabledInRibbon.Click
        If My.Settings.TopicAudioNoteEnabled = True Then
            My.Settings.TopicAudioNoteEnabled = False
            TopicAudioNoteEnabledInRibbon.Image = My.Resources.flag_red
            TopicAudioNoteEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicAudioNote.FlatAppearance.BorderColor = Color.Red
            btnTopicAudioNote.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicAudioNote.VisibleInRibbon = False
        Else
            My.Settings.TopicAudioNoteEnabled = True
            TopicAudioNoteEnabledInRibbon.Image = My.Resources.flag_green
            TopicAudioNoteEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicAudioNote.FlatAppearance.BorderColor = Color.Olive
            btnTopicAudioNote.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicAudioNote.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Topic Audio Note; as with every toggle in this file, the settings are
    ''' saved at the end of the click.
    ''' </summary>
    Private Sub TopicAudioNoteFavorite_Click(sender As System.Object, e As System.EventArgs) Handles TopicAudioNoteFavorite.Click
        If My.Settings.settTopicAudioNoteFav = True Then
            My.Settings.settTopicAudioNoteFav = False
            TopicAudioNoteFavorite.Image = My.Resources.pin_red
            TopicAudioNoteFavorite.Text = "Add to My Favorites"
            btnTopicAudioNote.Tag = "Topic Actions"
            btnTopicAudioNote.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopicAudioNoteFav = False Then
            My.Settings.settTopicAudioNoteFav = True
            TopicAudioNoteFavorite.Image = My.Resources.pin_green
            TopicAudioNoteFavorite.Text = "Remove from My Favorites"
            btnTopicAudioNote.Tag = "Topic Actions*"
            btnTopicAudioNote.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region

End Class
End Namespace
