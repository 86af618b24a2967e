' Event handlers of the map task pane form that check the open MindManager map and the selected
' topic before running add-in commands held on Connect, and that switch the ribbon visibility and
' favourite state of two pane buttons. Each command handler follows the same guard chain: at least
' one open document, a non-empty selection, a topic as the primary selected object, and for the
' date commands the task fields the command needs. Only when every check passes is the matching
' Connect routine called; otherwise an information box names the first missing condition. The
' toggle handlers flip a Boolean in My.Settings, update the menu item and button to match, push
' the change to the ribbon command, and save the settings at once.
Imports System.Runtime.InteropServices
Imports Mindjet.MindManager.Interop
Imports Mindjet.MindManager.MindManagerInterop.Shared
Imports POL

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the Days to Task Start command for the selected topic, and only after the guard chain
    ''' shows that the topic's task has a start date.
    ''' </summary>
    Private Sub DaysToTaskStartDTSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DaysToTaskStartDTSToolStripMenuItem.Click
        ' The document count is checked first because every later test goes through
        ' ActiveDocument, which is read only once at least one map is open.
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            ' An empty selection and a selection whose primary object is not a topic give the same
            ' "no Topic selected" message, so the user cannot tell the two cases apart.
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ' Only the start date is required here; a topic with a due date but no start
                    ' date is turned away with the message below.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasStartDate = True Then
                        Connect.cMapDaysToTaskStart_Click()
                    Else
                        MsgBox("The selected Topic does not contain a Start Date!", MsgBoxStyle.Information, "Extended Properties - No Start Date Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Extended Properties - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Runs the Days to Task Due command through the same guard chain, but requires a due date on
    ''' the selected topic's task instead of a start date.
    ''' </summary>
    Private Sub DaysToTaskDueDTDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DaysToTaskDueDTDToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ' A topic that has only a start date fails this test and gets the "No Due Date
                    ' Found" message.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasDueDate = True Then
                        Connect.cMapDaysToTaskDue_Click()
                    Else
                        MsgBox("The selected Topic does not contain a Due Date!", MsgBoxStyle.Information, "Extended Properties - No Due Date Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Extended Properties - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Runs the Task Days Elapsed command, which is reached only when the selected topic's task has
    ''' both a start and a due date.
    ''' </summary>
    Private Sub TaskDaysElapsedTDEToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TaskDaysElapsedTDEToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ' VB's And does not short-circuit, so both HasStartDate and HasDueDate are
                    ' read on every click. Either flag being False sends control to the combined
                    ' "Start and Due Date" message.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasStartDate And Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasDueDate Then
                        Connect.cMapTaskDaysElapsed_Click()
                    Else
                        MsgBox("The selected Topic does not contain a Start and Due Date!", MsgBoxStyle.Information, "Extended Properties - No Start and Due Date Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Extended Properties - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Runs the On Track Status command, which needs a start date, a due date and a progress value
    ''' on the selected topic's task.
    ''' </summary>
    Private Sub OnTrackStatusOTSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OnTrackStatusOTSToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    ' All three conditions are evaluated because And does not short-circuit. The
                    ' progress test passes for any Complete above -1, so a task at 0 passes and
                    ' only negative values fail. For example, start and due dates set with
                    ' Complete = 0 reach cTaskOnTrack_Click.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasStartDate And Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasDueDate And Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.Complete > -1 Then
                        Connect.cTaskOnTrack_Click()
                    Else
                        MsgBox("The selected Topic does not contain a Start, Due Date and Progress!", MsgBoxStyle.Information, "Extended Properties - No Start, Due Date And Progress Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Extended Properties - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Runs the Sub Topics Count command. It has no task-date precondition: any selected topic is
    ''' enough.
    ''' </summary>
    Private Sub SubTopicsCountSTToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SubTopicsCountSTToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect.cMapNumberOfSubTopics_Click()
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Extended Properties - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Switches whether the Extended Properties command shows in the ribbon, keeping the stored
    ''' setting, the menu item, the pane button border and the ribbon command in step.
    ''' </summary>
    Private Sub ExcelPropertiesEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles ExcelPropertiesEnabledInRibbon.Click
        ' The stored setting decides the branch, so the visuals always follow the persisted value
        ' and not the current look of the menu item.
        If My.Settings.SettExtendedPropertiesCommandEnabled = True Then
            My.Settings.SettExtendedPropertiesCommandEnabled = False
            ExcelPropertiesEnabledInRibbon.Image = My.Resources.flag_red
            ExcelPropertiesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            ' A red border marks the command as hidden from the ribbon. The enabled branch uses
            ' olive, and both branches keep the border at 2 pixels so only the colour changes.
            btnExtendedProperties.FlatAppearance.BorderColor = Color.Red
            btnExtendedProperties.FlatAppearance.BorderSize = 2
            ' The ribbon command's visibility is set here on every click, so the ribbon matches
            ' the new setting without a restart.
            Connect.cmd_MapExtendedProperties.VisibleInRibbon = False
        Else
            My.Settings.SettExtendedPropertiesCommandEnabled = True
            ExcelPropertiesEnabledInRibbon.Image = My.Resources.flag_green
            ExcelPropertiesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnExtendedProperties.FlatAppearance.BorderColor = Color.Olive
            btnExtendedProperties.FlatAppearance.BorderSize = 2
            Connect.cmd_MapExtendedProperties.VisibleInRibbon = True
        End If
        ' Saving on every toggle writes the choice to the user settings store, so it survives
        ' closing the application.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Switches whether Extended Properties is a favourite, updating the stored flag, the menu pin
    ''' icon and text, and the pane button's Tag and text colour.
    ''' </summary>
    Private Sub ExtendedPropertiesFavorite_Click(sender As Object, e As EventArgs) Handles ExtendedPropertiesFavorite.Click
        If My.Settings.SettExtendedPropertiesCommandQL = True Then
            My.Settings.SettExtendedPropertiesCommandQL = False
            ExtendedPropertiesFavorite.Image = My.Resources.pin_red
            ExtendedPropertiesFavorite.Text = "Add to My Favorites"
            ' The Tag text differs between the two states only by the trailing asterisk, which is
            ' present while the command is a favourite.
            btnExtendedProperties.Tag = "Topic Properties"
            btnExtendedProperties.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.SettExtendedPropertiesCommandQL = False Then
            My.Settings.SettExtendedPropertiesCommandQL = True
            ExtendedPropertiesFavorite.Image = My.Resources.pin_green
            ExtendedPropertiesFavorite.Text = "Remove from My Favorites"
            btnExtendedProperties.Tag = "Topic Properties*"
            btnExtendedProperties.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens the Extended Properties options dialog modally, placed by
    ''' Connect.NewFormScreenPosition.
    ''' </summary>
    Private Sub ExtendedPropertiesSettings_Click(sender As System.Object, e As System.EventArgs) Handles ExtendedPropertiesSettings.Click
        Dim _FrmUcExtendedPropertiesOptions As New MAPforMindManager.Controls.UcExtendedPropertiesOptionsFrm
        ' The position is computed from the dialog instance itself, so it must be created before
        ' it is placed and shown.
        _FrmUcExtendedPropertiesOptions.Location = Connect.NewFormScreenPosition(_FrmUcExtendedPropertiesOptions)
        ' Both branches close and dispose the dialog in the same way, so the dialog result does
        ' not change what happens here.
        If _FrmUcExtendedPropertiesOptions.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            _FrmUcExtendedPropertiesOptions.Close()
            _FrmUcExtendedPropertiesOptions.Dispose()
        Else
            _FrmUcExtendedPropertiesOptions.Close()
            _FrmUcExtendedPropertiesOptions.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' A left click runs Filter by Property at once; a right click opens its context menu beside
    ''' the button.
    ''' </summary>
    Private Sub btnFilterByProperty_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btnFilterByProperty.MouseDown
        Dim menuPoint As Point
        ' The menu point is taken from the button on the form instance held by
        ' Modules.MTaskPaneMap2, not from Me. It is computed before the button is tested, even
        ' when the left button is pressed and no menu is shown.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            ' In the normal layout the menu opens to the left of the button. With a menu 200
            ' pixels wide, the offset (-200, 0) puts the menu's left edge 200 pixels left of the
            ' button's top-left corner, so its right edge meets the button.
            menuPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnFilterByProperty.PointToScreen(New Point(-cmsFilterByProperty.Width, 0))
        Else
            ' In the left-handed layout the menu opens to the right. With a button 40 pixels wide
            ' the offset is (37, 0), so the menu overlaps the button's right edge by 3 pixels.
            menuPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnFilterByProperty.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnFilterByProperty.Width - 3, 0))
        End If
        ' Unlike the other commands in this form, the left click calls
        ' Connect.cFilterProperty_Click here without first checking for an open map or a selected
        ' topic.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cFilterProperty_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu is shown at screen coordinates, because PointToScreen above has already
            ' turned the button-relative offset into a screen point.
            cmsFilterByProperty.Show(menuPoint)
        End If
    End Sub

    ''' <summary>
    ''' Switches whether Filter by Property shows in the ribbon, in the same way as the Extended
    ''' Properties toggle but stored in FP_Enabled.
    ''' </summary>
    Private Sub FilterByPropertyEnabledInRibbon_Click(sender As Object, e As EventArgs) Handles FilterByPropertyEnabledInRibbon.Click
        If My.Settings.FP_Enabled = True Then
            My.Settings.FP_Enabled = False
            FilterByPropertyEnabledInRibbon.Image = My.Resources.flag_red
            FilterByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnFilterByProperty.FlatAppearance.BorderColor = Color.Red
            btnFilterByProperty.FlatAppearance.BorderSize = 2
            ' The ribbon command is hidden in step with the red border and the Disabled text, so
            ' the ribbon always matches the stored setting after a click.
            Connect.cmd_FilterProperty.VisibleInRibbon = False
        Else
            My.Settings.FP_Enabled = True
            FilterByPropertyEnabledInRibbon.Image = My.Resources.flag_green
            FilterByPropertyEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnFilterByProperty.FlatAppearance.BorderColor = Color.Olive
            btnFilterByProperty.FlatAppearance.BorderSize = 2
            Connect.cmd_FilterProperty.VisibleInRibbon = True
        End If
        ' Persists FP_Enabled at once, so the ribbon choice is kept across sessions.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Switches the favourite state of Filter by Property, stored in FP_Quick_Menu, updating the
    ''' pin icon, the menu text and the button's Tag and colour.
    ''' </summary>
    Private Sub FilterByPropertyFavorite_Click(sender As Object, e As EventArgs) Handles FilterByPropertyFavorite.Click
        If My.Settings.FP_Quick_Menu = True Then
            My.Settings.FP_Quick_Menu = False
            FilterByPropertyFavorite.Image = My.Resources.pin_red
            FilterByPropertyFavorite.Text = "Add to My Favorites"
            ' The Tag set here is the same text the Extended Properties button uses; only the
            ' trailing asterisk separates the favourite state from the normal one.
            btnFilterByProperty.Tag = "Topic Properties"
            btnFilterByProperty.ForeColor = SystemColors.ControlText
        ElseIf My.Settings.FP_Quick_Menu = False Then
            My.Settings.FP_Quick_Menu = True
            FilterByPropertyFavorite.Image = My.Resources.pin_green
            FilterByPropertyFavorite.Text = "Remove from My Favorites"
            btnFilterByProperty.Tag = "Topic Properties*"
            btnFilterByProperty.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A left click applies the main fixed topic width command after the usual map, selection and
    ''' topic checks. A right click opens the menu of preset widths beside the button.
    ''' </summary>
    Private Sub btnFixedTopicWidth_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btnFixedTopicWidth.MouseDown
        Dim menuPoint As Point
        ' The menu is placed left of the button normally and right of it, overlapping by 3 pixels,
        ' in the left-handed layout, using the same arithmetic as the Filter by Property button.
        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            menuPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnFixedTopicWidth.PointToScreen(New Point(-cmsFixedTopicWidth.Width, 0))
        Else
            menuPoint = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnFixedTopicWidth.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnFixedTopicWidth.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The guards run only on the left-click path, so the width menu can be opened with no
            ' map open. The checks are then repeated when a width is picked from it.
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cMapTopicLengthMain_Click()
                    Else
                        MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Fixed Topic Width - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Fixed Topic Width - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' The right click only shows the preset menu. Each item's own handler then repeats the
            ' map, selection and topic checks before applying a width.
            cmsFixedTopicWidth.Show(menuPoint)
        End If
    End Sub

    ''' <summary>
    ''' The preset width items differ only in the Connect routine they call. Item N (no suffix
    ''' counts as 0) calls the routine for 50 + 25 × N, so the menu runs from 50 to 325 in steps of
    ''' 25, whatever the item names say.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength50_Click()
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
    ''' Despite the "50 Pixels" in its name, this item with suffix 1 calls the 75 routine: 50 + 25 ×
    ''' 1 = 75.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem1.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength75_Click()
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
    ''' Suffix 2 gives 50 + 25 × 2 = 100, so this item calls the 100 routine behind the same guard
    ''' chain.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem2.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength100_Click()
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
    ''' Suffix 3 gives 50 + 25 × 3 = 125.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem3.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength125_Click()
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
    ''' Suffix 4 gives 50 + 25 × 4 = 150.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem4.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength150_Click()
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
    ''' Suffix 5 gives 50 + 25 × 5 = 175.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem5.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength175_Click()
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
    ''' Suffix 6 gives 50 + 25 × 6 = 200.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem6.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength200_Click()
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
    ''' Suffix 7 gives 50 + 25 × 7 = 225.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem7_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem7.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength225_Click()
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
    ''' Suffix 8 gives 50 + 25 × 8 = 250.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem8_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem8.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength250_Click()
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
    ''' Suffix 9 gives 50 + 25 × 9 = 275.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem9_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem9.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength275_Click()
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
    ''' Suffix 10 gives 50 + 25 × 10 = 300.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem10.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength300_Click()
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
    ''' Suffix 11 gives 50 + 25 × 11 = 325, the widest preset in the menu. A new width needs its own
    ''' item and handler, because each item is tied to one fixed Connect routine.
    ''' </summary>
    Private Sub FixedWidth50PixelsToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs) Handles FixedWidth50PixelsToolStripMenuItem11.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                ' As in every preset handler, a selection whose primary object is not a topic
                ' stops here, so non-topic objects are never passed to the width routine.
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Connect._cMapTopicLength325_Click()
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


End Class
End Namespace
