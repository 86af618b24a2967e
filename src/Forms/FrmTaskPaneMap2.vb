' Handles the mouse and context-menu events for a group of task pane buttons, each tied to one
' add-in command. A left press on a button runs its command, in several cases only after checking
' that a map is open and a suitable topic is selected. A right press pops up the button's context
' menu beside the button, on the side that suits the host's left-handed interface option. The
' Enabled and Favorite menu items flip a persisted My.Settings flag and restyle both the menu item
' and the button; Enabled also shows or hides the matching ribbon command. The host application is
' reached through OMapMm, and the positioning math reads the buttons through
' Modules.MTaskPaneMap2.FrmTaskPaneMap2 rather than Me.
Imports Syncfusion.Windows.Forms.Tools
Imports MAPforMindManager.Connect
Imports MAPforMindManager.Modules.MTaskPaneMap2
Imports MAPforMindManager.Modules.MFontStripper3
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Mindjet.MindManager.Interop

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "ALL BUTTONS MOUSEDOWN & FAVORITE SECTION"

    ''' <summary>
    ''' MouseDown is handled instead of Click so that the right button can be caught as well. Only
    ''' left and right presses act; a middle or extra button falls through both branches and does
    ''' nothing. The menu position is worked out before the button is tested, so it is computed on
    ''' every press even though only the right-press branch uses it.
    ''' </summary>
    Private Sub btnAutoViewRelationships_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAutoViewRelationships.MouseDown

        ' Screen point at which the top-left corner of the context menu is placed.
        Dim LeftHandedResults As Point


        ' In the normal layout the client offset is minus the menu's width, so the menu's right
        ' edge meets the button's left edge. For example, a 180-pixel menu on a button whose left
        ' edge is at screen x 1000 opens at x 820, level with the button's top.
        If OMapMm.Options.LeftHandedUserInterface = False Then

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewRelationships.PointToScreen(New Point(0 - cmsAutoViewRelationships.Width, 0))

        Else

            ' In the left-handed layout the menu starts 3 pixels inside the button's right edge,
            ' overlapping it slightly. For example, a 120-pixel button at screen x 1000 gives 0 +
            ' 120 - 3 = 117 in client terms, which is x 1117 on screen.
            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewRelationships.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewRelationships.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' A left press hands straight to the command handler, with no map or selection checks
            ' in this method.
            Call _cMapAutoRelatedTopics_Click()

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' Show(Point) expects screen coordinates, which is why PointToScreen was applied when
            ' the point was built.
            cmsAutoViewRelationships.Show(LeftHandedResults)

        End If

    End Sub


    ''' <summary>
    ''' Flips the persisted flag that decides whether this command appears in the ribbon. It then
    ''' keeps the menu item's icon and caption, the button's border and the live ribbon command in
    ''' step with the new value.
    ''' </summary>
    Private Sub AutoViewRelationshipsEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoViewRelationshipsEnabled.Click

        If My.Settings.AutoViewRelationshipsEnabled = True Then

            My.Settings.AutoViewRelationshipsEnabled = False
            AutoViewRelationshipsEnabled.Image = My.Resources.flag_red
            AutoViewRelationshipsEnabled.Text = "Show in Ribbon Menu (Disabled)"

            ' A red border marks a command hidden from the ribbon, and an olive border marks one
            ' that is shown. The border size is set to 2 in both branches, so either state is
            ' drawn at the same thickness.
            btnAutoViewRelationships.FlatAppearance.BorderColor = Color.Red
            btnAutoViewRelationships.FlatAppearance.BorderSize = 2

            ' Applies the new state to the ribbon command object itself, not only to the stored
            ' setting.
            cmd_MapAutoRelatedTopics.VisibleInRibbon = False

        Else

            My.Settings.AutoViewRelationshipsEnabled = True
            AutoViewRelationshipsEnabled.Image = My.Resources.flag_green
            AutoViewRelationshipsEnabled.Text = "Show in Ribbon Menu (Enabled)"

            btnAutoViewRelationships.FlatAppearance.BorderColor = Color.Olive
            btnAutoViewRelationships.FlatAppearance.BorderSize = 2

            cmd_MapAutoRelatedTopics.VisibleInRibbon = True

        End If

        ' Runs after either branch and writes the toggled user setting out, so the choice is read
        ' back on the next start instead of lasting only for this session.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Toggles favorite status for the button. The Tag keeps the same group name in both states and
    ''' gains a trailing asterisk only while the button is a favorite; RoyalBlue text is the visible
    ''' mark.
    ''' </summary>
    Private Sub AutoViewRelationshipFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoViewRelationshipFavorite.Click

        ' The ElseIf on False covers the only other Boolean value, so exactly one branch runs on
        ' each click.
        If My.Settings.settAutoRelationshipFav = True Then

            My.Settings.settAutoRelationshipFav = False
            AutoViewRelationshipFavorite.Image = My.Resources.pin_red
            AutoViewRelationshipFavorite.Text = "Add to My Favorites"

            ' The two Tag strings must differ only by the asterisk. If the group name in one
            ' branch is changed without the other, toggling twice will not restore the original
            ' Tag.
            btnAutoViewRelationships.Tag = "Auto Views"
            btnAutoViewRelationships.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.settAutoRelationshipFav = False Then

            My.Settings.settAutoRelationshipFav = True
            AutoViewRelationshipFavorite.Image = My.Resources.pin_green
            AutoViewRelationshipFavorite.Text = "Remove from My Favorites"

            btnAutoViewRelationships.Tag = "Auto Views*"
            btnAutoViewRelationships.ForeColor = Color.RoyalBlue

        End If

        ' Persists the favorite flag after either branch.
        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' Same positioning and button routing as the relationships button, applied to the task-info
    ''' button and its own context menu.
    ''' </summary>
    Private Sub btnAutoViewTaskpane_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAutoViewTaskpane.MouseDown

        Dim LeftHandedResults As Point


        If OMapMm.Options.LeftHandedUserInterface = False Then

            ' The offset uses this button's own menu width, so menus of different sizes each end
            ' flush with their button's left edge.
            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewTaskpane.PointToScreen(New Point(0 - cmsAutoViewTaskpane.Width, 0))

        Else

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewTaskpane.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnAutoViewTaskpane.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' A left press runs the task command directly, with no guard checks in this method.
            Call cMapAutoTask_Click()

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            cmsAutoViewTaskpane.Show(LeftHandedResults)

        End If

    End Sub


    ''' <summary>
    ''' Ribbon visibility for this button is stored under AutoViewTaskInfoEnabled, a name that does
    ''' not match the menu item's name. Apart from that, the toggle follows the same pattern as the
    ''' relationships one.
    ''' </summary>
    Private Sub AutoViewTaskpaneEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoViewTaskpaneEnabled.Click

        If My.Settings.AutoViewTaskInfoEnabled = True Then

            My.Settings.AutoViewTaskInfoEnabled = False
            AutoViewTaskpaneEnabled.Image = My.Resources.flag_red
            AutoViewTaskpaneEnabled.Text = "Show in Ribbon Menu (Disabled)"

            btnAutoViewTaskpane.FlatAppearance.BorderColor = Color.Red
            btnAutoViewTaskpane.FlatAppearance.BorderSize = 2

            ' Hides the task command in the ribbon so that it matches the disabled flag.
            cmd_MapAutoTask.VisibleInRibbon = False

        Else

            My.Settings.AutoViewTaskInfoEnabled = True
            AutoViewTaskpaneEnabled.Image = My.Resources.flag_green
            AutoViewTaskpaneEnabled.Text = "Show in Ribbon Menu (Enabled)"

            btnAutoViewTaskpane.FlatAppearance.BorderColor = Color.Olive
            btnAutoViewTaskpane.FlatAppearance.BorderSize = 2

            cmd_MapAutoTask.VisibleInRibbon = True

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Favorite state for this button is kept in settAutoTaskFav. The button shares the "Auto
    ''' Views" group tag with the relationships button, so both carry the same base Tag text.
    ''' </summary>
    Private Sub AutoViewTaskpaneFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoViewTaskpaneFavorite.Click

        If My.Settings.settAutoTaskFav = True Then

            My.Settings.settAutoTaskFav = False
            AutoViewTaskpaneFavorite.Image = My.Resources.pin_red
            AutoViewTaskpaneFavorite.Text = "Add to My Favorites"

            btnAutoViewTaskpane.Tag = "Auto Views"
            btnAutoViewTaskpane.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.settAutoTaskFav = False Then

            My.Settings.settAutoTaskFav = True
            AutoViewTaskpaneFavorite.Image = My.Resources.pin_green
            AutoViewTaskpaneFavorite.Text = "Remove from My Favorites"

            btnAutoViewTaskpane.Tag = "Auto Views*"
            btnAutoViewTaskpane.ForeColor = Color.RoyalBlue

        End If

        ' Persists the favorite flag for the task button.
        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' Character-map button: a left press runs the command and a right press opens cmsCharacterMap,
    ''' placed by the same left-handed rule as the other buttons.
    ''' </summary>
    Private Sub btnCharacterMap_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCharacterMap.MouseDown

        Dim LeftHandedResults As Point


        If OMapMm.Options.LeftHandedUserInterface = False Then

            ' A 200-pixel-wide menu gives a client offset of (-200, 0) before conversion, so the
            ' menu sits entirely to the left of the button.
            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCharacterMap.PointToScreen(New Point(0 - cmsCharacterMap.Width, 0))

        Else

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCharacterMap.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCharacterMap.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' No selection or map checks are made before the command runs.
            Call cCharacterMap_Click()

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            cmsCharacterMap.Show(LeftHandedResults)

        End If

    End Sub

    ''' <summary>
    ''' Ribbon visibility for the character map is stored under SettSymbolsEnabled. The border
    ''' colour and the cmd_CharacterMap visibility follow that flag.
    ''' </summary>
    Private Sub CharacterMapEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CharacterMapEnabled.Click

        If My.Settings.SettSymbolsEnabled = True Then

            My.Settings.SettSymbolsEnabled = False
            CharacterMapEnabled.Image = My.Resources.flag_red
            CharacterMapEnabled.Text = "Show in Ribbon Menu (Disabled)"

            btnCharacterMap.FlatAppearance.BorderColor = Color.Red
            btnCharacterMap.FlatAppearance.BorderSize = 2

            ' Hides cmd_CharacterMap in the ribbon to match the disabled flag.
            cmd_CharacterMap.VisibleInRibbon = False

        Else

            My.Settings.SettSymbolsEnabled = True
            CharacterMapEnabled.Image = My.Resources.flag_green
            CharacterMapEnabled.Text = "Show in Ribbon Menu (Enabled)"

            btnCharacterMap.FlatAppearance.BorderColor = Color.Olive
            btnCharacterMap.FlatAppearance.BorderSize = 2

            cmd_CharacterMap.VisibleInRibbon = True

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Favorite state here is stored in SettSymbolsQL, and the button's tag group is "Tools".
    ''' </summary>
    Private Sub CharacterMapFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CharacterMapFavorite.Click

        If My.Settings.SettSymbolsQL = True Then

            My.Settings.SettSymbolsQL = False
            CharacterMapFavorite.Image = My.Resources.pin_red
            CharacterMapFavorite.Text = "Add to My Favorites"

            ' The plain "Tools" tag and the default control text colour restore the non-favorite
            ' look.
            btnCharacterMap.Tag = "Tools"
            btnCharacterMap.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.SettSymbolsQL = False Then

            My.Settings.SettSymbolsQL = True
            CharacterMapFavorite.Image = My.Resources.pin_green
            CharacterMapFavorite.Text = "Remove from My Favorites"

            btnCharacterMap.Tag = "Tools*"
            btnCharacterMap.ForeColor = Color.RoyalBlue

        End If

        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' Collection-access button, with the same routing and menu placement as the others.
    ''' </summary>
    Private Sub btnCollectionAccess_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCollectionAccess.MouseDown

        Dim LeftHandedResults As Point


        If OMapMm.Options.LeftHandedUserInterface = False Then

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCollectionAccess.PointToScreen(New Point(0 - cmsCollectionAccess.Width, 0))

        Else

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCollectionAccess.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCollectionAccess.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Unlike the other buttons in this region, the left-press command is wrapped. Any
            ' exception it throws is shown as a message box with the exception's message, instead
            ' of escaping the mouse handler.
            Try
                Call cMapCollectionAccess_Click()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' The right press opens the collection-access context menu at the computed screen
            ' point.
            Call cmsCollectionAccess.Show(LeftHandedResults)

        End If

    End Sub

    ''' <summary>
    ''' Toggles CollectionAccessEnabled and mirrors the value onto cmd_MapCollectionAccess in the
    ''' ribbon.
    ''' </summary>
    Private Sub CollectionAccessEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionAccessEnabled.Click

        If My.Settings.CollectionAccessEnabled = True Then

            My.Settings.CollectionAccessEnabled = False
            CollectionAccessEnabled.Image = My.Resources.flag_red
            CollectionAccessEnabled.Text = "Show in Ribbon Menu (Disabled)"

            btnCollectionAccess.FlatAppearance.BorderColor = Color.Red
            btnCollectionAccess.FlatAppearance.BorderSize = 2

            cmd_MapCollectionAccess.VisibleInRibbon = False

        Else

            My.Settings.CollectionAccessEnabled = True
            CollectionAccessEnabled.Image = My.Resources.flag_green
            CollectionAccessEnabled.Text = "Show in Ribbon Menu (Enabled)"

            btnCollectionAccess.FlatAppearance.BorderColor = Color.Olive
            btnCollectionAccess.FlatAppearance.BorderSize = 2

            cmd_MapCollectionAccess.VisibleInRibbon = True

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Favorite state is stored in CollectionAccessQL, and the tag group for this button is
    ''' "Navigation".
    ''' </summary>
    Private Sub CollectionAccessFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionAccessFavorite.Click

        If My.Settings.CollectionAccessQL = True Then

            My.Settings.CollectionAccessQL = False
            CollectionAccessFavorite.Image = My.Resources.pin_red
            CollectionAccessFavorite.Text = "Add to My Favorites"

            btnCollectionAccess.Tag = "Navigation"
            btnCollectionAccess.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.CollectionAccessQL = False Then

            My.Settings.CollectionAccessQL = True
            CollectionAccessFavorite.Image = My.Resources.pin_green
            CollectionAccessFavorite.Text = "Remove from My Favorites"

            btnCollectionAccess.Tag = "Navigation*"
            btnCollectionAccess.ForeColor = Color.RoyalBlue

        End If

        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' A left press runs the main combine command only after a chain of guards passes. Each failed
    ''' check shows its own informational message and stops, so nothing runs unless every condition
    ''' holds.
    ''' </summary>
    Private Sub btnCombineSubTopics_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCombineSubTopics.MouseDown

        Dim LeftHandedResults As Point


        If OMapMm.Options.LeftHandedUserInterface = False Then

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCombineSubTopics.PointToScreen(New Point(0 - cmsCombineSubTopics.Width, 0))

        Else

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCombineSubTopics.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnCombineSubTopics.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Checked first so that ActiveDocument and its Selection are read only when at least
            ' one document is open.
            If OMapMm.AllDocuments.Count > 0 Then

                Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                Dim sel As Mindjet.MindManager.Interop.Selection = doc.Selection

                ' An empty selection is rejected before PrimaryObject is read.
                If sel.Count > 0 Then

                    ' Only a topic as the primary selected object is accepted. Any other object
                    ' type gets the same "no Topic selected" message as an empty selection.
                    If sel.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                        ' A primary topic with zero sub-topics is refused with its own message.
                        ' One or more sub-topics lets the command run.
                        If sel.PrimaryTopic.SubTopics(False).Count > 0 Then

                            Call _cMapCombineTopicsMain_Click()

                        Else

                            Call MsgBox("The selected Topic has no Sub-Topics!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Sub-Topics")
                        End If

                    Else

                        Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Topic Selected")

                    End If

                Else

                    Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Topic Selected")

                End If

            Else

                Call MsgBox("There is no Map open!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Map Open")

            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' The right press opens the combine menu, which holds the stacked and roll-up entries
            ' below as well as the toggles.
            Call cmsCombineSubTopics.Show(LeftHandedResults)

        End If

    End Sub

    ''' <summary>
    ''' Context-menu entry for the stacked variant. It repeats the same four checks, in the same
    ''' order, as a left press on the button, then runs the stacked command instead of the main one.
    ''' </summary>
    Private Sub ComineSubTopicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComineSubTopicToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            Dim sel As Mindjet.MindManager.Interop.Selection = doc.Selection

            If sel.Count > 0 Then

                If sel.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If sel.PrimaryTopic.SubTopics(False).Count > 0 Then

                        Call _cMapCombineTopicsStacked_Click()

                    Else

                        Call MsgBox("The selected Topic has no Sub-Topics!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Sub-Topics")

                    End If

                Else

                    Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Topic Selected")

                End If

            Else

                Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Topic Selected")

            End If

        Else

            Call MsgBox("There is no Map open!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Map Open")

        End If

    End Sub


    ''' <summary>
    ''' Roll-up variant with a stricter guard: it also requires an active document, and it refuses
    ''' the central topic.
    ''' </summary>
    Private Sub RollUpChildTopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RollUpChildTopicsToolStripMenuItem.Click

        ' Both conditions must be true. The second rejects the case where documents are open but
        ' none is active.
        If OMapMm.AllDocuments.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then

            Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            Dim sel As Mindjet.MindManager.Interop.Selection = doc.Selection

            ' IsEmpty is used here where the sibling handlers test Count > 0. Both reject a
            ' selection with nothing in it.
            If sel.IsEmpty = False Then

                If sel.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' The central topic is refused before its sub-topics are counted. It therefore
                    ' gets the central-topic message even when it has children.
                    If sel.PrimaryTopic.IsCentralTopic = False Then

                        If sel.PrimaryTopic.SubTopics(False).Count > 0 Then

                            ' Reached only for a non-central topic that has at least one
                            ' sub-topic.
                            Call cMapCombineSubTopicsRollUp_Click()

                        Else

                            Call MsgBox("The selected Topic has no Sub-Topics!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Sub-Topics")

                        End If

                    Else

                        Call MsgBox("This command cannot be used on the Central Topic!", vbOKOnly + vbInformation, "Combine Sub-Topics - Central Topic Selected")

                    End If

                Else

                    Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Topic Selected")

                End If

            Else

                Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Topic Selected")

            End If

        Else

            Call MsgBox("There is no Map open!", vbOKOnly + vbInformation, "Combine Sub-Topics - No Map Open")

        End If

    End Sub


    ''' <summary>
    ''' The ribbon switch controls only the main combine command. The stacked and roll-up menu
    ''' entries have no ribbon toggle in this region.
    ''' </summary>
    Private Sub CombineSubTopicsEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombineSubTopicsEnabled.Click

        If My.Settings.CombineSubTopicsEnabled = True Then

            My.Settings.CombineSubTopicsEnabled = False
            CombineSubTopicsEnabled.Image = My.Resources.flag_red
            CombineSubTopicsEnabled.Text = "Show in Ribbon Menu (Disabled)"

            btnCombineSubTopics.FlatAppearance.BorderColor = Color.Red
            btnCombineSubTopics.FlatAppearance.BorderSize = 2

            cmd_MapCombineTopicsMain.VisibleInRibbon = False

        Else

            My.Settings.CombineSubTopicsEnabled = True
            CombineSubTopicsEnabled.Image = My.Resources.flag_green
            CombineSubTopicsEnabled.Text = "Show in Ribbon Menu (Enabled)"

            btnCombineSubTopics.FlatAppearance.BorderColor = Color.Olive
            btnCombineSubTopics.FlatAppearance.BorderSize = 2

            cmd_MapCombineTopicsMain.VisibleInRibbon = True

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Favorite state is stored in settCombineSubTopicsFav, and the tag group is "Topic Actions".
    ''' </summary>
    Private Sub CombineSubTopicsFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombineSubTopicsFavorite.Click

        If My.Settings.settCombineSubTopicsFav = True Then

            My.Settings.settCombineSubTopicsFav = False
            CombineSubTopicsFavorite.Image = My.Resources.pin_red
            CombineSubTopicsFavorite.Text = "Add to My Favorites"

            btnCombineSubTopics.Tag = "Topic Actions"
            btnCombineSubTopics.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.settCombineSubTopicsFav = False Then

            My.Settings.settCombineSubTopicsFav = True
            CombineSubTopicsFavorite.Image = My.Resources.pin_green
            CombineSubTopicsFavorite.Text = "Remove from My Favorites"

            btnCombineSubTopics.Tag = "Topic Actions*"
            btnCombineSubTopics.ForeColor = Color.RoyalBlue

        End If

        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' A left press needs an open map and a topic as the primary selection. Unlike Combine, this
    ''' handler does not look at sub-topics.
    ''' </summary>
    Private Sub btnEditNotesFont_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEditNotesFont.MouseDown

        Dim LeftHandedResults As Point


        If OMapMm.Options.LeftHandedUserInterface = False Then

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnEditNotesFont.PointToScreen(New Point(0 - cmsEditNotesFont.Width, 0))

        Else

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnEditNotesFont.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnEditNotesFont.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            If OMapMm.AllDocuments.Count > 0 Then

                Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                Dim sel As Mindjet.MindManager.Interop.Selection = doc.Selection

                If sel.Count > 0 Then

                    ' Any non-topic primary object gets the same message as an empty selection.
                    If sel.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                        Call _cMapNotesFontChangerMain_Click()

                    Else

                        Call MsgBox("There is no Topic(s) selected!", vbOKOnly + vbInformation, "Edit Notes Font - No Topic Selected")

                    End If

                Else

                    Call MsgBox("There is no Topic(s) selected!", vbOKOnly + vbInformation, "Edit Notes Font - No Topic Selected")

                End If

            Else

                Call MsgBox("There is no Map open!", vbOKOnly + vbInformation, "Edit Notes Font - No Map Open")

            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' The right press opens the notes-font menu at the point chosen by the left-handed
            ' rule.
            Call cmsEditNotesFont.Show(LeftHandedResults)

        End If

    End Sub

    ''' <summary>
    ''' Toggles EditNotesFontEnabled and keeps cmd_MapNotesFontChangerMain's ribbon visibility equal
    ''' to it.
    ''' </summary>
    Private Sub EditNotesFontEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditNotesFontEnabled.Click

        If My.Settings.EditNotesFontEnabled = True Then

            My.Settings.EditNotesFontEnabled = False
            EditNotesFontEnabled.Image = My.Resources.flag_red
            EditNotesFontEnabled.Text = "Show in Ribbon Menu (Disabled)"

            btnEditNotesFont.FlatAppearance.BorderColor = Color.Red
            btnEditNotesFont.FlatAppearance.BorderSize = 2

            cmd_MapNotesFontChangerMain.VisibleInRibbon = False

        Else

            My.Settings.EditNotesFontEnabled = True
            EditNotesFontEnabled.Image = My.Resources.flag_green
            EditNotesFontEnabled.Text = "Show in Ribbon Menu (Enabled)"

            btnEditNotesFont.FlatAppearance.BorderColor = Color.Olive
            btnEditNotesFont.FlatAppearance.BorderSize = 2

            cmd_MapNotesFontChangerMain.VisibleInRibbon = True

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Favorite state is stored in SettEditNotesFontQL, and the tag group is "Map Actions".
    ''' </summary>
    Private Sub EditNotesFontFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditNotesFontFavorite.Click

        If My.Settings.SettEditNotesFontQL = True Then

            My.Settings.SettEditNotesFontQL = False
            EditNotesFontFavorite.Image = My.Resources.pin_red
            EditNotesFontFavorite.Text = "Add to My Favorites"

            btnEditNotesFont.Tag = "Map Actions"
            btnEditNotesFont.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.SettEditNotesFontQL = False Then

            My.Settings.SettEditNotesFontQL = True
            EditNotesFontFavorite.Image = My.Resources.pin_green
            EditNotesFontFavorite.Text = "Remove from My Favorites"

            btnEditNotesFont.Tag = "Map Actions*"
            btnEditNotesFont.ForeColor = Color.RoyalBlue

        End If

        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' A left press runs the Excel property command when a map is open and the primary selected
    ''' object is a topic. A right press opens cmsExcelProperties.
    ''' </summary>
    Private Sub btnExcelProperties_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExcelProperties.MouseDown

        Dim LeftHandedResults As Point


        If OMapMm.Options.LeftHandedUserInterface = False Then

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExcelProperties.PointToScreen(New Point(0 - cmsExcelProperties.Width, 0))

        Else

            LeftHandedResults = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExcelProperties.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExcelProperties.Width - 3, 0))
        End If


        If e.Button = Windows.Forms.MouseButtons.Left Then

            If OMapMm.AllDocuments.Count > 0 Then

                Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                Dim sel As Mindjet.MindManager.Interop.Selection = doc.Selection

                ' The primary object's type is the only selection test made in this handler.
                If sel.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    Call cMapExcelProperty_Click()

                Else

                    Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Excel Property - No Topic Selected")

                End If

            Else

                Call MsgBox("There is no Map open!", vbOKOnly + vbInformation, "Excel Property - No Map Open")

            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' No Enabled or Favorite handlers for this button appear in this region; its menu
            ' offers the new-property entry below.
            Call cmsExcelProperties.Show(LeftHandedResults)

        End If

    End Sub

    ''' <summary>
    ''' Menu entry that runs the same Excel property command as a left press. Here the selection
    ''' count is tested before the primary object's type, and both failures give the same message.
    ''' </summary>
    Private Sub NewExcelPropertyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewExcelPropertyToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            Dim doc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
            Dim sel As Mindjet.MindManager.Interop.Selection = doc.Selection

            If sel.Count > 0 Then

                If sel.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    Call cMapExcelProperty_Click()

                Else

                    Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Excel Property - No Topic Selected")

                End If

            Else

                Call MsgBox("There is no Topic selected!", vbOKOnly + vbInformation, "Excel Property - No Topic Selected")

            End If

        Else

            ' Reached when no documents are open, before ActiveDocument is ever read.
            Call MsgBox("There is no Map open!", vbOKOnly + vbInformation, "Excel Property - No Map Open")

        End If

    End Sub

#End Region


End Class
End Namespace
