' Handles the task pane's menu items and buttons for Excel properties and extended task properties
' of the selected MindManager topic. Each menu handler checks OMapMm through the same chain of
' guards. A map must be open, something must be selected, the primary selected object must be a
' topic, and that topic must carry the property in question. Only then does the handler call a
' cMap… or cmd_Map… command routine; any failed guard shows an information message box instead.
' Two toggle handlers flip a saved user setting and restyle the related menu item and
' btnExcelProperties to match, and a mouse-down handler runs or offers the extended-properties
' command.
Imports MAPforMindManager.Connect
Imports Mindjet.MindManager.Interop

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "Excel Properties [Map]"

    ''' <summary>
    ''' Although this sits among the map-level Excel items, it acts on one topic only. It calls
    ''' cMapEditExcelProperty_Click when the primary selected object is a topic that carries a
    ''' control strip of type cs_ExcelTopic.
    ''' </summary>
    Private Sub EditRemoveExcelPropertyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditRemoveExcelPropertyToolStripMenuItem.Click

        ' Checked first so that ActiveDocument is never read while no map is open; every later
        ' guard depends on this one passing.
        If OMapMm.AllDocuments.Count > 0 Then

            ' An empty selection is rejected before PrimaryObject is read, and it gets the same
            ' message as a non-topic selection further down.
            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                ' Only the primary object is tested, so other selected items do not affect the
                ' outcome; any non-topic primary object ends in the No Topic Selected message.
                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' The Excel link is detected by a control strip of type cs_ExcelTopic on the
                    ' topic; a topic without that strip counts as having no Excel property.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.ContainsControlStripType("cs_ExcelTopic") Then

                        ' Reached only after all four guards pass, so the called routine runs with
                        ' a map open and a topic as the primary selection.
                        cMapEditExcelProperty_Click()

                    Else
                        ' Informational only: nothing in the map changes when the topic lacks the
                        ' strip.
                        MsgBox("The selected Topic does not contain an Excel Property!", MsgBoxStyle.Information, "Excel Property - No Excel Property Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Excel Property - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Excel Property - No Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Excel Property - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Map-level retrieve: the only requirement is an open map, and the current selection is not
    ''' checked at all before cMapSyncExcelProperties_Click runs.
    ''' </summary>
    Private Sub RetrieveValuesFROMExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetrieveValuesFROMExcelToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            cMapSyncExcelProperties_Click()

        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Excel Property - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of the map-level retrieve in the other direction, with the same single open-map
    ''' guard before calling cMapSyncMapProperties_Click.
    ''' </summary>
    Private Sub UpdateValuesTOExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateValuesTOExcelToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            cMapSyncMapProperties_Click()

        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Excel Property - No Map Open")
        End If
    End Sub

#End Region

#Region "Excel Properties [Topic]"

    ''' <summary>
    ''' Topic-level retrieve: uses the same four-step guard chain as the edit handler above, then
    ''' calls cMapSyncExcelTopic_Click.
    ''' </summary>
    Private Sub RetrieveValuesFROMExcelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RetrieveValuesFROMExcelToolStripMenuItem1.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' Same cs_ExcelTopic test as the edit handler, so the topic must already carry
                    ' the strip before this routine is reached.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.ContainsControlStripType("cs_ExcelTopic") Then

                        cMapSyncExcelTopic_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Excel Property!", MsgBoxStyle.Information, "Excel Property - No Excel Property Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Excel Property - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Excel Property - No Topic Selected")
            End If

        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Excel Property - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Topic-level update toward Excel. Its guards match the topic-level retrieve handler exactly;
    ''' only the called routine, cMapSyncTopicExcel_Click, differs.
    ''' </summary>
    Private Sub UpdateValuesTOExcelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UpdateValuesTOExcelToolStripMenuItem1.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.ContainsControlStripType("cs_ExcelTopic") Then

                        cMapSyncTopicExcel_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Excel Property!", MsgBoxStyle.Information, "Excel Property - No Excel Property Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Excel Property - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Excel Property - No Topic Selected")
            End If

        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Excel Property - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Toggles whether the Excel property command appears in the ribbon. The saved flag, the menu
    ''' item's flag icon and caption, the border of btnExcelProperties and
    ''' cmd_MapExcelProperty.VisibleInRibbon are all changed together in each branch. Changing one
    ''' of them without the others would let the pane show a state that differs from the ribbon.
    ''' </summary>
    Private Sub ExcelPropertiesEnabled_Click(sender As Object, e As EventArgs) Handles ExcelPropertiesEnabled.Click

        ' The current value picks the branch: True leads to the disabled state and anything else
        ' to the enabled state, so each click flips the flag.
        If My.Settings.SettExcelPropertiesEnabled = True Then

            My.Settings.SettExcelPropertiesEnabled = False

            ' The red flag and the Disabled caption reflect the value just written above.
            ExcelPropertiesEnabled.Image = My.Resources.flag_red
            ExcelPropertiesEnabled.Text = "Show in Ribbon Menu (Disabled)"

            ' A red border marks the disabled state. The border size is set in both branches, so
            ' the width is 2 whichever state was shown before.
            btnExcelProperties.FlatAppearance.BorderColor = Color.Red : btnExcelProperties.FlatAppearance.BorderSize = 2

            ' Ribbon visibility follows the setting just written.
            cmd_MapExcelProperty.VisibleInRibbon = False

        Else

            My.Settings.SettExcelPropertiesEnabled = True

            ExcelPropertiesEnabled.Image = My.Resources.flag_green
            ExcelPropertiesEnabled.Text = "Show in Ribbon Menu (Enabled)"

            ' An olive border marks the enabled state, mirroring the red border of the disabled
            ' branch.
            btnExcelProperties.FlatAppearance.BorderColor = Color.Olive : btnExcelProperties.FlatAppearance.BorderSize = 2

            cmd_MapExcelProperty.VisibleInRibbon = True

        End If

        ' Runs after either branch and saves the new value so the choice carries over to later
        ' sessions.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Toggles the favorite status of Excel properties. The status shows in the menu item's pin
    ''' icon and caption and in btnExcelProperties, whose Tag gains a trailing asterisk and whose
    ''' text turns royal blue while it is a favorite.
    ''' </summary>
    Private Sub ExcelPropertiesFavorite_Click(sender As Object, e As EventArgs) Handles ExcelPropertiesFavorite.Click

        ' The setting holds True or False, so exactly one branch runs on each click and the value
        ' flips.
        If My.Settings.SettExcelPropertiesQL = True Then

            My.Settings.SettExcelPropertiesQL = False

            ExcelPropertiesFavorite.Image = My.Resources.pin_red
            ExcelPropertiesFavorite.Text = "Add to My Favorites"

            ' The plain Tag text marks the non-favorite state; the other branch writes the same
            ' text with a trailing asterisk.
            btnExcelProperties.Tag = "Topic Properties"
            ' Uses the system text color rather than a fixed color, so the non-favorite look
            ' follows the current Windows colors.
            btnExcelProperties.ForeColor = SystemColors.ControlText

        ElseIf My.Settings.SettExcelPropertiesQL = False Then

            My.Settings.SettExcelPropertiesQL = True

            ' The green pin and the Remove caption show that the next click will undo the
            ' favorite.
            ExcelPropertiesFavorite.Image = My.Resources.pin_green
            ExcelPropertiesFavorite.Text = "Remove from My Favorites"

            btnExcelProperties.Tag = "Topic Properties*"
            btnExcelProperties.ForeColor = Color.RoyalBlue

        End If

        ' Runs after either branch so the favorite state is kept in saved settings.
        My.Settings.Save()

    End Sub

#End Region

#Region "Extended Properties [Common]"

    ''' <summary>
    ''' On a left press, runs the extended-properties command and recolors the button. On a right
    ''' press, opens cmsExtendedProperties beside the button. Any other mouse button only triggers
    ''' the position calculation below.
    ''' </summary>
    Private Sub btnExtendedProperties_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnExtendedProperties.MouseDown

        ' Screen position for the context menu. It is worked out on every press, before the button
        ' check, even though only a right press uses it.
        Dim ptCursor As Point

        ' The handedness option of OMapMm chooses which side of the button the menu opens on.
        If OMapMm.Options.LeftHandedUserInterface = False Then
            ' In the right-handed layout the client x is the negative menu width, so the menu's
            ' right edge meets the button's left edge. With a 180-pixel-wide menu, the point
            ' (-180, 0) is converted to screen coordinates. The button is read from the form held
            ' in Modules.MTaskPaneMap2.FrmTaskPaneMap2.
            ptCursor = (Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExtendedProperties.PointToScreen(New Point(-Me.cmsExtendedProperties.Width, 0)))
        Else
            ' In the left-handed layout the menu starts 3 pixels short of the button's right edge,
            ' so it overlaps the button slightly. For a 40-pixel-wide button the client point is
            ' (37, 0).
            ptCursor = (Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExtendedProperties.PointToScreen(New Point(0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExtendedProperties.Width - 3, 0)))
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The command runs before the color is chosen, so the color reflects
            ' SettExtendedPropertiesEnabled as it stands after the command has run.
            cMapExtendedProperties_Click()

            ' A gold background marks the enabled state; otherwise the button gets the
            ' ControlLightLight system color, looked up by name.
            If My.Settings.SettExtendedPropertiesEnabled = True Then
                btnExtendedProperties.BackColor = Color.Gold
            Else
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnExtendedProperties.BackColor = Color.FromName("ControlLightLight")
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' Only a right press opens the menu, at the screen point computed above.
            Me.cmsExtendedProperties.Show(ptCursor)

        End If
    End Sub

#End Region

#Region "Extended Properties [Priority]"

    ''' <summary>
    ''' Priority item: after the common guards, a topic counts as having a task priority only when
    ''' Task.Priority is non-zero. A priority of 0 therefore gets the No Task Priority Found message
    ''' instead of cMapTaskPriority_Click.
    ''' </summary>
    Private Sub PriorityTPyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PriorityTPyToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' Zero is the no-priority value here; any non-zero priority passes.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.Priority <> 0 Then

                        cMapTaskPriority_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Task Priority!", MsgBoxStyle.Information, "Extended Properties - No Task Priority Found")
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

#End Region

#Region "Extended Properties [Progress]"

    ''' <summary>
    ''' Progress item: the topic passes only when Task.Complete is greater than -1.
    ''' </summary>
    Private Sub ProgressTPsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgressTPsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' -1 is treated as no progress marker. A value of 0 passes, so a task at 0
                    ' complete counts as having a marker, just as 50 or 100 do.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.Complete > -1 Then

                        cMapTaskProgress_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Progress Marker!", MsgBoxStyle.Information, "Extended Properties - No Progress Marker Found")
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

#End Region

#Region "Extended Properties [Start Date]"

    ''' <summary>
    ''' Start-date item: relies on the Task.HasStartDate flag rather than inspecting the date value,
    ''' then calls cMapTaskStaretDate_Click.
    ''' </summary>
    Private Sub StartDateTSDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartDateTSDToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasStartDate = True Then

                        cMapTaskStaretDate_Click()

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

#End Region

#Region "Extended Properties [Due Date]"

    ''' <summary>
    ''' Due-date item, guarded by Task.HasDueDate in the same way as the start-date item.
    ''' </summary>
    Private Sub DueDateTDDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DueDateTDDToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasDueDate = True Then

                        cMapTaskDueDate_Click()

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

#End Region

#Region "Extended Properties [Duration]"

    ''' <summary>
    ''' Duration in minutes: a topic counts as having a duration only when its duration, read in
    ''' minutes, is greater than zero, so a zero duration is rejected.
    ''' </summary>
    Private Sub DurationInMinutesTDminsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DurationInMinutesTDminsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' A duration of 90 minutes passes this test; a duration of 0 falls through to
                    ' the message below.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0 Then

                        cMapTaskDuration_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Duration value!", MsgBoxStyle.Information, "Extended Properties - No Duration Value Found")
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
    ''' Duration in hours: the presence test is still read in minutes, so it does not depend on the
    ''' unit the called routine uses. A 30-minute duration passes here even though it is under one
    ''' hour.
    ''' </summary>
    Private Sub DurationInHoursTDhrsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DurationInHoursTDhrsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' Same minute-based test as the minutes item, kept identical across all five
                    ' duration handlers.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0 Then

                        cMapTaskDurationHours_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Duration value!", MsgBoxStyle.Information, "Extended Properties - No Duration Value Found")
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
    ''' Duration in days: same minute-based guard; only the called routine,
    ''' cMapTaskDurationDays_Click, differs.
    ''' </summary>
    Private Sub DurationInDaysTDdaysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DurationInDaysTDdaysToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0 Then

                        cMapTaskDurationDays_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Duration value!", MsgBoxStyle.Information, "Extended Properties - No Duration Value Found")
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
    ''' Duration in weeks: identical guard, calling cMapTaskDurationWeeks_Click.
    ''' </summary>
    Private Sub DurationInWeeksTDwksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DurationInWeeksTDwksToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0 Then

                        cMapTaskDurationWeeks_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Duration value!", MsgBoxStyle.Information, "Extended Properties - No Duration Value Found")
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
    ''' Duration in months: identical guard, calling cMapTaskDurationMonths_Click.
    ''' </summary>
    Private Sub DurationInMonthsTDmthsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DurationInMonthsTDmthsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.GetDuration(MmDurationUnit.mmDurationUnitMinute) > 0 Then

                        cMapTaskDurationMonths_Click()

                    Else
                        MsgBox("The selected Topic does not contain a Duration value!", MsgBoxStyle.Information, "Extended Properties - No Duration Value Found")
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

#End Region

#Region "Extended Properties [Effort]"

    ''' <summary>
    ''' Effort in minutes: unlike the duration items, presence comes from the Task.HasEffort flag,
    ''' and no value comparison is made.
    ''' </summary>
    Private Sub EffortInMinutesTEminsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffortInMinutesTEminsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    ' A topic passes whenever the flag is set, whatever the effort amount is.
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasEffort = True Then

                        cMapTaskEffort_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Effort value!", MsgBoxStyle.Information, "Extended Properties - No Effort Value Found")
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
    ''' Effort in hours: the same HasEffort guard as the minutes item, calling
    ''' cMapTaskEffortHours_Click.
    ''' </summary>
    Private Sub EffortInHoursTEhrsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffortInHoursTEhrsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasEffort = True Then

                        cMapTaskEffortHours_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Effort value!", MsgBoxStyle.Information, "Extended Properties - No Effort Value Found")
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
    ''' Effort in days: identical guard, calling cMapTaskEffortDays_Click.
    ''' </summary>
    Private Sub EffortInDaysTEdaysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffortInDaysTEdaysToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasEffort = True Then

                        cMapTaskEffortDays_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Effort value!", MsgBoxStyle.Information, "Extended Properties - No Effort Value Found")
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
    ''' Effort in weeks: identical guard. The routine it calls is cmd_MapTaskEffortWeeks_Click, not
    ''' a cMap-prefixed name like its siblings.
    ''' </summary>
    Private Sub EffortInWeeksTEwksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffortInWeeksTEwksToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasEffort = True Then

                        cmd_MapTaskEffortWeeks_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Effort value!", MsgBoxStyle.Information, "Extended Properties - No Effort Value Found")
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
    ''' Effort in months: identical guard, calling cMapTaskEffortMonths_Click.
    ''' </summary>
    Private Sub EffortInMonthsTEmthsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffortInMonthsTEmthsToolStripMenuItem.Click

        If OMapMm.AllDocuments.Count > 0 Then

            If OMapMm.ActiveDocument.Selection.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasEffort = True Then

                        cMapTaskEffortMonths_Click()

                    Else
                        MsgBox("The selected Topic does not contain an Effort value!", MsgBoxStyle.Information, "Extended Properties - No Effort Value Found")
                    End If
                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Extended Properties - No Topic Selected")
            End If
        Else
            ' Reached only when no map is open, the same first-guard outcome as in every other
            ' handler in this class.
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Extended Properties - No Map Open")
        End If
    End Sub

#End Region

End Class
End Namespace
