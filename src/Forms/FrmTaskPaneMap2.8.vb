' Event handlers for the task pane's topic and image tools, each linking a pane button or its
' context-menu items to a MindManager command. A left mouse press on a tool button checks the open
' document and selection through OMapMm, then calls the matching command routine. A right press
' opens that button's context menu beside it, on the side set by the left-handed interface option.
' The menu items toggle two persisted My.Settings flags per tool: whether its command appears in
' the ribbon, shown by the button border colour, and whether it is a favorite, shown by the button
' Tag and text colour. Each toggle saves the settings at once, and the settings items open a modal
' dialog that is disposed afterwards.
Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Connect
Imports MAPforMindManager.Modules.MTaskPaneMap2
Imports MAPforMindManager.PackageExtraction1
Imports MAPforMindManager.MMapSend2Mindjetmaps
Imports MAPforMindManager.MRelation
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Modules
Imports MAPforMindManager.Controls
Imports Microsoft.Win32

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits Form


    '================Quick Access Ribbon=====================

    Private Sub EffortToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffortToolStripMenuItem.Click
        ' The checks nest from outermost to innermost so each later property read has something to
        ' act on: ActiveDocument is read only once at least one document exists, and PrimaryObject
        ' only once the selection is confirmed.
        If OMapMm.AllDocuments.Count > 0 Then
            ' Exactly one selected object is required here, unlike the other tools, which accept
            ' any non-empty selection; selecting two topics shows the single-topic message even if
            ' both are topics.
            If OMapMm.ActiveDocument.Selection.Count = 1 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ' SubTopics(False) must count more than one: a topic with one sub-topic gets
                    ' the insufficient message, while a topic with three runs the sort.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        ' The sort routine is a member of Connect; this handler only checks the
                        ' selection before calling it.
                        Connect._cMapQuickSortEffort_click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information, "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information, "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information, "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub


    '================Topic Support Ribbon=====================

    Private Sub QuickSortEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles QuickSortEnabledInRibbon.Click
        ' Flips the ribbon-visibility flag and makes the pane match it: a red flag and red border
        ' mean the command is hidden from the ribbon, and a green flag and olive border mean it is
        ' shown. The border width is set to 2 in both branches so the colour is always visible.
        If My.Settings.QuickSortEnabled = True Then
            My.Settings.QuickSortEnabled = False
            QuickSortEnabledInRibbon.Image = My.Resources.flag_red
            QuickSortEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnQuickSort.FlatAppearance.BorderColor = Color.Red
            btnQuickSort.FlatAppearance.BorderSize = 2
            ' VisibleInRibbon on the command object is what adds or removes the ribbon entry; the
            ' setting alone only records the choice.
            cmd_MapQuickSortMain.VisibleInRibbon = False
        Else
            My.Settings.QuickSortEnabled = True
            QuickSortEnabledInRibbon.Image = My.Resources.flag_green
            QuickSortEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnQuickSort.FlatAppearance.BorderColor = Color.Olive
            btnQuickSort.FlatAppearance.BorderSize = 2
            cmd_MapQuickSortMain.VisibleInRibbon = True
        End If
        ' Save runs after either branch, so the new state is written to the user settings store
        ' immediately.
        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' Toggles whether Quick Sort is a favorite. When it is a favorite, the button Tag holds its
    ''' category name with a trailing asterisk and the text turns RoyalBlue. Clearing it restores
    ''' the plain category and the system text colour.
    ''' </summary>
    Private Sub QuickSortFavorite_Click(sender As Object, e As EventArgs) Handles QuickSortFavorite.Click
        'Quick Link favorite Setting/Color
        If My.Settings.SettQuickSortQL = True Then
            My.Settings.SettQuickSortQL = False
            QuickSortFavorite.Image = My.Resources.pin_red
            QuickSortFavorite.Text = "Add to My Favorites"
            btnQuickSort.Tag = "Topic Actions"
            btnQuickSort.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettQuickSortQL = False Then
            My.Settings.SettQuickSortQL = True
            QuickSortFavorite.Image = My.Resources.pin_green
            QuickSortFavorite.Text = "Remove from My Favorites"
            btnQuickSort.Tag = "Topic Actions*"
            btnQuickSort.ForeColor = Color.RoyalBlue
        End If

        ' Saving after the If block persists whichever branch ran.
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' A left press runs Quick Task on the selected topics after checking the document and
    ''' selection; a right press opens the Quick Task context menu. The menu position is worked out
    ''' before the button is examined, so it is computed on every press.
    ''' </summary>
    Private Sub btnQuickTask_MouseDown(sender As Object, e As MouseEventArgs) Handles btnQuickTask.MouseDown
        '---Declare Variables
        Dim btnLocation As Drawing.Point
        '---If Left handed
        If OMapMm.Options.LeftHandedUserInterface = False Then
            ' The right-handed layout puts the menu to the left of the button. The offset is minus
            ' the menu width, so a 150-pixel menu gives (-150, 0) in button coordinates and the
            ' menu's right edge meets the button's left edge. The button is reached through the
            ' form instance held by MTaskPaneMap2, not Me.
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnQuickTask.PointToScreen(New Drawing.Point(0 - cmsQuickTask.Width, 0))
        Else
            ' The left-handed layout opens the menu to the right: for a 30-pixel-wide button the
            ' offset is (27, 0), so the menu starts 3 pixels inside the button's right edge.
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnQuickTask.PointToScreen(New Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnQuickTask.Width - 3, 0))
        End If

        '-----Mouse Down Click
        Select Case e.Button
            ' Handling MouseDown instead of Click lets the handler tell the left button from the
            ' right, and the command runs on the press itself.
            Case MouseButtons.Left
                If OMapMm.AllDocuments.Count > 0 Then
                    If OMapMm.ActiveDocument.Selection.Count > 0 Then
                        If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            ' The button calls the sub-topic variant of Quick Task, while the
                            ' context-menu item further down calls cMapQuickTaskMain_Click, a
                            ' separate routine.
                            cMapQuickTaskSubTopicMain_Click()
                        Else
                            MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Quick Task - No Topic Selected")
                        End If
                    Else
                        MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Quick Task - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Task - No Map Open")
                End If

            ' Only the left and right buttons are handled; a middle press or any other button does
            ' nothing.
            Case MouseButtons.Right
                ' The menu opens at the screen point computed above, so the side it appears on
                ' follows the left-handed option at the time of the press.
                cmsQuickTask.Show(btnLocation)
        End Select
    End Sub


    ''' <summary>
    ''' Runs the same three checks as the button's left press but calls cMapQuickTaskMain_Click, so
    ''' the menu item and the button reach different Quick Task routines.
    ''' </summary>
    Private Sub ApplyQuickTaskToSelectedTopicToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplyQuickTaskToSelectedTopicToolStripMenuItem.Click
        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    cMapQuickTaskMain_Click()
                Else
                    MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Quick Task - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Quick Task - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Task - No Map Open")
        End If
    End Sub


    ''' <summary>
    ''' Uses the same toggle pattern as Quick Sort, keyed on the QuickTask setting and driving the
    ''' ribbon visibility of cmd_MapQuickTaskSubTopicMain.
    ''' </summary>
    Private Sub QuickTaskEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles QuickTaskEnabledInRibbon.Click
        If My.Settings.QuickTask = True Then
            My.Settings.QuickTask = False
            QuickTaskEnabledInRibbon.Image = My.Resources.flag_red
            QuickTaskEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnQuickTask.FlatAppearance.BorderColor = Color.Red
            btnQuickTask.FlatAppearance.BorderSize = 2
            cmd_MapQuickTaskSubTopicMain.VisibleInRibbon = False
        Else
            My.Settings.QuickTask = True
            QuickTaskEnabledInRibbon.Image = My.Resources.flag_green
            QuickTaskEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnQuickTask.FlatAppearance.BorderColor = Color.Olive
            btnQuickTask.FlatAppearance.BorderSize = 2
            cmd_MapQuickTaskSubTopicMain.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favorite toggle for Quick Task, stored in settQuickTaskFav; the Tag stays in the Topic
    ''' Actions category and gains an asterisk when the tool is a favorite.
    ''' </summary>
    Private Sub QuickTaskFavorite_Click(sender As Object, e As EventArgs) Handles QuickTaskFavorite.Click
        'Quick Link favorite Setting/Color
        If My.Settings.settQuickTaskFav = True Then
            My.Settings.settQuickTaskFav = False
            QuickTaskFavorite.Image = My.Resources.pin_red
            QuickTaskFavorite.Text = "Add to My Favorites"
            btnQuickTask.Tag = "Topic Actions"
            btnQuickTask.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settQuickTaskFav = False Then
            My.Settings.settQuickTaskFav = True
            QuickTaskFavorite.Image = My.Resources.pin_green
            QuickTaskFavorite.Text = "Remove from My Favorites"
            btnQuickTask.Tag = "Topic Actions*"
            btnQuickTask.ForeColor = Color.RoyalBlue
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens the Quick Task settings form modally, at the location NewFormScreenPosition returns
    ''' for that form.
    ''' </summary>
    Private Sub QuickTaskSettings_Click(sender As Object, e As EventArgs) Handles QuickTaskSettings.Click
        Dim fSettings As New UcQuickTaskFrm
        fSettings.Location = NewFormScreenPosition(fSettings)
        ' Close and Dispose run whatever result the dialog returns, so the form is released in
        ' every case; any change the dialog makes is handled inside the dialog.
        If fSettings.ShowDialog() = DialogResult.Cancel Then
            fSettings.Close()
            fSettings.Dispose()
        Else
            fSettings.Close()
            fSettings.Dispose()
        End If

    End Sub


    '================Image Ribbon=====================

    Private Sub tnResizeTopicImages_MouseDown(sender As Object, e As MouseEventArgs) Handles btnResizeTopicImages.MouseDown
        '---Declare Variables
        Dim btnLocation As Drawing.Point
        '---If Left handed
        If OMapMm.Options.LeftHandedUserInterface = False Then
            ' Right-handed placement for the image-resize menu, computed like the Quick Task menu
            ' but using this menu's width.
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnResizeTopicImages.PointToScreen(New Drawing.Point(0 - cmsResizeTopicImages.Width, 0))
        Else
            ' Left-handed placement, 3 pixels in from the resize button's right edge.
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnResizeTopicImages.PointToScreen(New Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnResizeTopicImages.Width - 3, 0))
        End If

        '-----Mouse Down Click
        Select Case e.Button
            Case MouseButtons.Left
                If OMapMm.AllDocuments.Count > 0 Then
                    If OMapMm.ActiveDocument.Selection.Count > 0 Then
                        If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            ' Reached only with a map open and a topic as the primary selected
                            ' object; any other primary object type gets the no-topic message
                            ' instead.
                            cMapResizeImages_Click()
                        Else
                            MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Re-Size Topic Images - No Topic Selected")
                        End If
                    Else
                        MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Re-Size Topic Images - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Map open!", MsgBoxStyle.Information, "Re-Size Topic Images - No Map Open")
                End If

            Case MouseButtons.Right
                cmsResizeTopicImages.Show(btnLocation)
        End Select
    End Sub


    ''' <summary>
    ''' Ribbon toggle for image resizing, keyed on the ResizeImage setting and the
    ''' cmd_MapResizeImages command.
    ''' </summary>
    Private Sub ResizeTopicImagesEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles ResizeTopicImagesEnabledInRibbon.Click
        If My.Settings.ResizeImage = True Then
            My.Settings.ResizeImage = False
            ResizeTopicImagesEnabledInRibbon.Image = My.Resources.flag_red
            ResizeTopicImagesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnResizeTopicImages.FlatAppearance.BorderColor = Color.Red
            btnResizeTopicImages.FlatAppearance.BorderSize = 2
            cmd_MapResizeImages.VisibleInRibbon = False
        Else
            My.Settings.ResizeImage = True
            ResizeTopicImagesEnabledInRibbon.Image = My.Resources.flag_green
            ResizeTopicImagesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnResizeTopicImages.FlatAppearance.BorderColor = Color.Olive
            btnResizeTopicImages.FlatAppearance.BorderSize = 2
            cmd_MapResizeImages.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Favorite toggle for image resizing, stored in settImageResizeFav; like the topic tools, it
    ''' is grouped under Topic Actions.
    ''' </summary>
    Private Sub ResizeTopicImagesFavorite_Click(sender As Object, e As EventArgs) Handles ResizeTopicImagesFavorite.Click
        'Quick Link favorite Setting/Color
        If My.Settings.settImageResizeFav = True Then
            My.Settings.settImageResizeFav = False
            ResizeTopicImagesFavorite.Image = My.Resources.pin_red
            ResizeTopicImagesFavorite.Text = "Add to My Favorites"
            ' Clearing the favorite restores the plain Topic Actions tag and the system text
            ' colour.
            btnResizeTopicImages.Tag = "Topic Actions"
            btnResizeTopicImages.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settImageResizeFav = False Then
            My.Settings.settImageResizeFav = True
            ResizeTopicImagesFavorite.Image = My.Resources.pin_green
            ResizeTopicImagesFavorite.Text = "Remove from My Favorites"
            btnResizeTopicImages.Tag = "Topic Actions*"
            btnResizeTopicImages.ForeColor = Color.RoyalBlue
        End If

        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Uses the same modal show, close and dispose sequence as the Quick Task settings dialog, here
    ''' for the resize options form.
    ''' </summary>
    Private Sub ResizeTopicImagesSettings_Click(sender As Object, e As EventArgs) Handles ResizeTopicImagesSettings.Click
        Dim fSettings As New UcResizeTopicImagesFrm
        fSettings.Location = NewFormScreenPosition(fSettings)
        If fSettings.ShowDialog() = DialogResult.Cancel Then
            fSettings.Close()
            fSettings.Dispose()
        Else
            fSettings.Close()
            fSettings.Dispose()
        End If

    End Sub
    '================Topic Control Ribbon=====================

    Private Sub btnSelectByLevel_MouseDown(sender As Object, e As MouseEventArgs) Handles btnSelectByLevel.MouseDown
        '---Declare Variables
        Dim btnLocation As Drawing.Point
        '---If Left handed
        If OMapMm.Options.LeftHandedUserInterface = False Then
            ' Placement for the select-by-level menu, computed the same way as for the other tool
            ' menus.
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnSelectByLevel.PointToScreen(New Drawing.Point(0 - cmsSelectTopicByLevel.Width, 0))
        Else
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnSelectByLevel.PointToScreen(New Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnSelectByLevel.Width - 3, 0))
        End If

        '-----Mouse Down Click
        Select Case e.Button
            ' Unlike the other tools, no document or selection check runs first, so
            ' cmd_SelectTopicByLevel_Click is called even when no map is open.
            Case MouseButtons.Left
                cmd_SelectTopicByLevel_Click()

            Case MouseButtons.Right
                cmsSelectTopicByLevel.Show(btnLocation)
        End Select

    End Sub


    ''' <summary>
    ''' Ribbon toggle for select-by-level. It tests with ElseIf on False instead of Else; for a
    ''' Boolean setting, exactly one branch still runs.
    ''' </summary>
    Private Sub tsSelectTopicByLevelEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles tsSelectTopicByLevelEnabledInRibbon.Click
        If My.Settings.TopicSelectByLevelEnabled = True Then
            My.Settings.TopicSelectByLevelEnabled = False
            tsSelectTopicByLevelEnabledInRibbon.Image = My.Resources.flag_red
            tsSelectTopicByLevelEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSelectByLevel.FlatAppearance.BorderColor = Color.Red
            btnSelectByLevel.FlatAppearance.BorderSize = 2
            cmd_SelectTopicByLevel.VisibleInRibbon = False
        ElseIf My.Settings.TopicSelectByLevelEnabled = False Then
            My.Settings.TopicSelectByLevelEnabled = True
            tsSelectTopicByLevelEnabledInRibbon.Image = My.Resources.flag_green
            tsSelectTopicByLevelEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSelectByLevel.FlatAppearance.BorderColor = Color.Olive
            btnSelectByLevel.FlatAppearance.BorderSize = 2
            cmd_SelectTopicByLevel.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Favorite toggle for select-by-level, stored in TopicSelectByLevelFav.
    ''' </summary>
    Private Sub tsSelectTopicByLevelFav_Click(sender As Object, e As EventArgs) Handles tsSelectTopicByLevelFav.Click
        If My.Settings.TopicSelectByLevelFav = True Then
            My.Settings.TopicSelectByLevelFav = False
            tsSelectTopicByLevelFav.Image = My.Resources.pin_red
            tsSelectTopicByLevelFav.Text = "Add to My Favorites"
            btnSelectByLevel.Tag = "Topic Actions"
            btnSelectByLevel.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.TopicSelectByLevelFav = False Then
            My.Settings.TopicSelectByLevelFav = True
            tsSelectTopicByLevelFav.Image = My.Resources.pin_green
            tsSelectTopicByLevelFav.Text = "Remove from My Favorites"
            btnSelectByLevel.Tag = "Topic Actions*"
            btnSelectByLevel.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Sending to linked maps needs only an open map at this point; no selection check runs before
    ''' the command is called.
    ''' </summary>
    Private Sub btnSendToLinkedMaps_MouseDown(sender As Object, e As MouseEventArgs) Handles btnSendToLinkedMaps.MouseDown
        '---Declare Variables
        Dim btnLocation As Drawing.Point
        '---If Left handed
        If OMapMm.Options.LeftHandedUserInterface = False Then
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnSendToLinkedMaps.PointToScreen(New Drawing.Point(0 - cmsSendToLinkedMaps.Width, 0))
        Else
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnSendToLinkedMaps.PointToScreen(New Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnSendToLinkedMaps.Width - 3, 0))
        End If

        '-----Mouse Down Click
        Select Case e.Button
            Case MouseButtons.Left
                If OMapMm.AllDocuments.Count > 0 Then
                    ' Any selection, including none, reaches the command, since only the document
                    ' count is checked here.
                    cMapSendToLinkedMaps_Click()
                Else
                    MsgBox("There is no Map open!", MsgBoxStyle.Information, "SendTo Linked Maps - No Map Open")
                End If

            Case MouseButtons.Right
                cmsSendToLinkedMaps.Show(btnLocation)
        End Select
    End Sub


    ''' <summary>
    ''' Ribbon toggle for sending to linked maps, keyed on Send2LinkedMapsEnabled and the
    ''' cmd_MapSendToLinkedMaps command.
    ''' </summary>
    Private Sub SendToLinkedMapsEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles SendToLinkedMapsEnabledInRibbon.Click
        If My.Settings.Send2LinkedMapsEnabled = True Then
            My.Settings.Send2LinkedMapsEnabled = False
            SendToLinkedMapsEnabledInRibbon.Image = My.Resources.flag_red
            SendToLinkedMapsEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnSendToLinkedMaps.FlatAppearance.BorderColor = Color.Red
            btnSendToLinkedMaps.FlatAppearance.BorderSize = 2
            cmd_MapSendToLinkedMaps.VisibleInRibbon = False
        Else
            My.Settings.Send2LinkedMapsEnabled = True
            SendToLinkedMapsEnabledInRibbon.Image = My.Resources.flag_green
            SendToLinkedMapsEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSendToLinkedMaps.FlatAppearance.BorderColor = Color.Olive
            btnSendToLinkedMaps.FlatAppearance.BorderSize = 2
            cmd_MapSendToLinkedMaps.VisibleInRibbon = True
        End If

        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Favorite toggle for sending to linked maps. This tool is filed under the Linking category,
    ''' not Topic Actions, so its Tag switches between Linking and Linking*.
    ''' </summary>
    Private Sub SendToLinkedMapsFavorite_Click(sender As Object, e As EventArgs) Handles SendToLinkedMapsFavorite.Click
        'Quick Link favorite Setting/Color
        If My.Settings.settTopics2LinkedMapsFav = True Then
            My.Settings.settTopics2LinkedMapsFav = False
            SendToLinkedMapsFavorite.Image = My.Resources.pin_red
            SendToLinkedMapsFavorite.Text = "Add to My Favorites"
            btnSendToLinkedMaps.Tag = "Linking"
            btnSendToLinkedMaps.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.settTopics2LinkedMapsFav = False Then
            My.Settings.settTopics2LinkedMapsFav = True
            SendToLinkedMapsFavorite.Image = My.Resources.pin_green
            SendToLinkedMapsFavorite.Text = "Remove from My Favorites"
            btnSendToLinkedMaps.Tag = "Linking*"
            btnSendToLinkedMaps.ForeColor = Color.RoyalBlue
        End If

        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' The left press requires more than one selected object before calling cMultiDependency_Click;
    ''' the right press shows its menu as the other tools do.
    ''' </summary>
    Private Sub btnMultiDependency_MouseDown(sender As Object, e As MouseEventArgs) Handles btnMultiDependency.MouseDown
        '---Declare Variables
        Dim btnLocation As Drawing.Point
        '---If Left handed
        If OMapMm.Options.LeftHandedUserInterface = False Then
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnMultiDependency.PointToScreen(New Drawing.Point(0 - cmsSetMultiDependency.Width, 0))
        Else
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnMultiDependency.PointToScreen(New Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnMultiDependency.Width - 3, 0))
        End If

        '-----Mouse Down Click
        Select Case e.Button
            Case MouseButtons.Left
                If OMapMm.AllDocuments.Count > 0 Then
                    ' A selection of zero or one object falls to the else branch and shows the
                    ' no-topic message; two or more objects go on to the type check.
                    If OMapMm.ActiveDocument.Selection.Count > 1 Then
                        ' Only the primary object's type is tested, so a mixed selection passes
                        ' when its primary object is a topic.
                        If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            cMultiDependency_Click()
                        Else
                            MsgBox("There are not enough Topics selected.", MsgBoxStyle.Information, "Topic Count")
                        End If
                    Else
                        MsgBox("There is no Topic selected.", MsgBoxStyle.Information, "Topic Count")
                    End If
                Else
                    ' Reached when no document is open at all.
                    MsgBox("There  active document open with a Topic selected.", MsgBoxStyle.Information, "Topic Count")
                End If

            Case MouseButtons.Right
                cmsSetMultiDependency.Show(btnLocation)
        End Select
    End Sub


    ''' <summary>
    ''' Ribbon toggle for multi-dependency, keyed on SettMultiDependencyEnabled and the
    ''' cmd_MultiDependency command.
    ''' </summary>
    Private Sub SetMultiDependencyEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles SetMultiDependencyEnabledInRibbon.Click
        If My.Settings.SettMultiDependencyEnabled = True Then
            My.Settings.SettMultiDependencyEnabled = False
            SetMultiDependencyEnabledInRibbon.Image = My.Resources.flag_red
            SetMultiDependencyEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnMultiDependency.FlatAppearance.BorderColor = Color.Red
            btnMultiDependency.FlatAppearance.BorderSize = 2
            cmd_MultiDependency.VisibleInRibbon = False
        Else
            My.Settings.SettMultiDependencyEnabled = True
            SetMultiDependencyEnabledInRibbon.Image = My.Resources.flag_green
            SetMultiDependencyEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnMultiDependency.FlatAppearance.BorderColor = Color.Olive
            btnMultiDependency.FlatAppearance.BorderSize = 2
            cmd_MultiDependency.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Favorite toggle for multi-dependency, stored in SettMultiDependencyQuickMenu and grouped
    ''' under Topic Actions.
    ''' </summary>
    Private Sub SetMultiDependencyFavorite_Click(sender As Object, e As EventArgs) Handles SetMultiDependencyFavorite.Click
        'Quick Link favorite Setting/Color
        If My.Settings.SettMultiDependencyQuickMenu = True Then
            My.Settings.SettMultiDependencyQuickMenu = False
            SetMultiDependencyFavorite.Image = My.Resources.pin_red
            SetMultiDependencyFavorite.Text = "Add to My Favorites"
            btnMultiDependency.Tag = "Topic Actions"
            btnMultiDependency.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettMultiDependencyQuickMenu = False Then
            My.Settings.SettMultiDependencyQuickMenu = True
            SetMultiDependencyFavorite.Image = My.Resources.pin_green
            SetMultiDependencyFavorite.Text = "Remove from My Favorites"
            btnMultiDependency.Tag = "Topic Actions*"
            btnMultiDependency.ForeColor = Color.RoyalBlue
        End If

        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Show/hide properties needs only an open map; the command is called without any selection
    ''' check.
    ''' </summary>
    Private Sub btnShowProperties_MouseDown(sender As Object, e As MouseEventArgs) Handles btnShowProperties.MouseDown
        '---Declare Variables
        Dim btnLocation As Drawing.Point
        '---If Left handed
        If OMapMm.Options.LeftHandedUserInterface = False Then
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnShowProperties.PointToScreen(New Drawing.Point(0 - cmsShowProperties.Width, 0))
        Else
            btnLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnShowProperties.PointToScreen(New Drawing.Point(0 + MTaskPaneMap2.FrmTaskPaneMap2.btnShowProperties.Width - 3, 0))
        End If

        '-----Mouse Down Click
        Select Case e.Button
            Case MouseButtons.Left
                If OMapMm.AllDocuments.Count > 0 Then
                    cMapShowHideTopicProperties_Click()
                Else
                    MsgBox("There is no Map open!", MsgBoxStyle.Information, "Show/Hide Properties - No Map Open")
                End If

            Case MouseButtons.Right
                cmsShowProperties.Show(btnLocation)
        End Select
    End Sub


    ''' <summary>
    ''' Ribbon toggle for show/hide properties, keyed on settToggleCustomPropertiesEnabled and the
    ''' cmd_MapShowHideTopicProperties command.
    ''' </summary>
    Private Sub ShowHidePropertiesEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles ShowHidePropertiesEnabledInRibbon.Click
        If My.Settings.settToggleCustomPropertiesEnabled = True Then
            My.Settings.settToggleCustomPropertiesEnabled = False
            ShowHidePropertiesEnabledInRibbon.Image = My.Resources.flag_red
            ShowHidePropertiesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnShowProperties.FlatAppearance.BorderColor = Color.Red
            btnShowProperties.FlatAppearance.BorderSize = 2
            cmd_MapShowHideTopicProperties.VisibleInRibbon = False
        Else
            My.Settings.settToggleCustomPropertiesEnabled = True
            ShowHidePropertiesEnabledInRibbon.Image = My.Resources.flag_green
            ShowHidePropertiesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnShowProperties.FlatAppearance.BorderColor = Color.Olive
            btnShowProperties.FlatAppearance.BorderSize = 2
            cmd_MapShowHideTopicProperties.VisibleInRibbon = True
        End If
        ' Saved after either branch, as with every toggle in this class, so the choice is still
        ' there the next time the settings are loaded.
        My.Settings.Save()
    End Sub


End Class
End Namespace
