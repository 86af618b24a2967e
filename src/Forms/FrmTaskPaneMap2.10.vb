' Handles mouse and menu events for six tool buttons on a task pane form, each paired with its own
' right-click context menu. A left press runs the tool through Connect, in some cases only after
' checking that a map is open and a suitable topic is selected. A right press opens the button's
' context menu beside the button, on the side chosen by the host's left-handed interface option.
' The menu items flip two saved settings per tool: whether its command shows in the ribbon, which
' sets the button's border colour, and whether it is a favourite, which sets its text colour and
' an asterisk at the end of its Tag. Every toggle saves settings straight away.
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Modules.MTaskPaneMap2

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on MouseDown rather than Click so that the right button can be told apart from the
    ''' left. Left runs Switch Topic to Call-Out, right opens cmsTopicToCallOut, and any other
    ''' button does nothing.
    ''' </summary>
    Private Sub btnSwitchTopicCallOut_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSwitchTopicCallOut.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        ' The popup point is worked out before the button is checked, so it is computed even on a
        ' left press that never uses it. The button's position comes from the form instance held
        ' in Modules.MTaskPaneMap2, while the menu width comes from this instance's
        ' cmsTopicToCallOut.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            ' With the usual layout the menu opens to the left of the button. If the menu is 150
            ' pixels wide, the local point is (-150, 0), so the menu's right edge meets the
            ' button's left edge, level with the button's top.
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnSwitchTopicCallOut.PointToScreen(New Drawing.Point((0 - cmsTopicToCallOut.Width), 0))
        Else
            ' With the left-handed layout the menu opens to the right. If the button is 120 pixels
            ' wide, the local point is (117, 0), so the menu starts 3 pixels inside the button's
            ' right edge.
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnSwitchTopicCallOut.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnSwitchTopicCallOut.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The document count is checked first, so ActiveDocument and its Selection are only
            ' read when at least one document is open.
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' Exactly one selected object is required. Selecting two topics shows the same "no
                ' Topic selected" message as selecting none.
                If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                    ' The single selected object must be a topic. A selected relationship or other
                    ' map object falls to the message below.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cMapSwitchTopicToCallOut_Click()
                    Else
                        ' Shown when the one selected object is not a topic.
                        MsgBox("There is no Topic selected!", vbInformation, "Switch Topic to Call-Out - No Topic Selected")
                    End If
                Else
                    ' Shown when the selection count is zero or more than one.
                    MsgBox("There is no Topic selected!", vbInformation, "Switch Topic to Call-Out - No Topic Selected")
                End If
            Else
                ' Shown when no document is open at all.
                MsgBox("There is no Map open!", vbInformation, "Switch Topic to Call-Out - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Show takes screen coordinates, which is why the point was converted with
            ' PointToScreen above.
            cmsTopicToCallOut.Show(p_Point)
        End If
    End Sub

    ''' <summary>
    ''' Reads the current ribbon flag for this tool and writes the opposite value. It then brings
    ''' three things into line with the new value: the menu item's icon and text, the button's
    ''' border colour, and the Connect command's VisibleInRibbon flag. If any of these were left
    ''' out, the pane and the ribbon would disagree until they were next reloaded.
    ''' </summary>
    Private Sub TopicToCallOutEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicToCallOutEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.Topic2CallOutEnabled = True Then
            My.Settings.Topic2CallOutEnabled = False

            ' The red flag and "Disabled" text describe the new state, not the state before the
            ' click.
            TopicToCallOutEnabledInRibbon.Image = My.Resources.Resources.flag_red
            TopicToCallOutEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            ' A red border marks a tool hidden from the ribbon and olive marks one shown. The
            ' border width is 2 in both branches, so only the colour carries the state.
            btnSwitchTopicCallOut.FlatAppearance.BorderColor = Drawing.Color.Red
            btnSwitchTopicCallOut.FlatAppearance.BorderSize = 2
            ' Takes the command off the host ribbon at once, with no restart needed.
            Connect.cmd_MapSwitchTopicToCallOut.VisibleInRibbon = False

        Else
            ' Reached whenever the flag is not True, so this branch turns the ribbon entry on.
            My.Settings.Topic2CallOutEnabled = True

            TopicToCallOutEnabledInRibbon.Image = My.Resources.Resources.flag_green
            TopicToCallOutEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnSwitchTopicCallOut.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnSwitchTopicCallOut.FlatAppearance.BorderSize = 2
            ' Puts the command back on the ribbon to match the setting just saved.
            Connect.cmd_MapSwitchTopicToCallOut.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Flips the favourite setting for Switch Topic to Call-Out. The button's Tag is "Topic
    ''' Actions" when the tool is not a favourite and "Topic Actions*" when it is, so code reading
    ''' Tag can spot favourites by the asterisk at the end. The text colour shows the same state:
    ''' RoyalBlue for a favourite, the system control text colour otherwise.
    ''' </summary>
    Private Sub TopicToCallOutFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicToCallOutFavorite.Click
        If My.Settings.settTopicCallOutFav = True Then
            ' Removing a favourite: the pin turns red and the menu text offers to add it again.
            My.Settings.settTopicCallOutFav = False

            TopicToCallOutFavorite.Image = My.Resources.Resources.pin_red
            TopicToCallOutFavorite.Text = "Add to My Favorites"
            ' The Tag loses its asterisk, in step with the setting just cleared.
            btnSwitchTopicCallOut.Tag = "Topic Actions"
            btnSwitchTopicCallOut.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.settTopicCallOutFav = False Then
            ' Adding a favourite: the pin turns green and the menu text offers removal.
            My.Settings.settTopicCallOutFav = True

            TopicToCallOutFavorite.Image = My.Resources.Resources.pin_green
            TopicToCallOutFavorite.Text = "Remove from My Favorites"
            ' The asterisk suffix marks a favourite. The text before it stays the same in both
            ' branches.
            btnSwitchTopicCallOut.Tag = "Topic Actions*"
            btnSwitchTopicCallOut.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Same popup placement as the call-out button, but a left press calls cMapTaskPainter_Click
    ''' straight away. No map or selection check is made in this handler, so any such check is left
    ''' to that method.
    ''' </summary>
    Private Sub btnTaskPainter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTaskPainter.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            ' Right-handed placement. The menu's right edge meets the button's left edge.
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.PointToScreen(New Drawing.Point((0 - cmsTaskPainter.Width), 0))
        Else
            ' Left-handed placement. The menu starts 3 pixels inside the button's right edge.
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Runs with no precondition check here, unlike the call-out, calculator, count and
            ' date buttons.
            Connect.cMapTaskPainter_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTaskPainter.Show(p_Point)
        End If

    End Sub

    ''' <summary>
    ''' Ribbon toggle for Task Painter. It keeps the TaskPainterEnabled setting, the menu item, the
    ''' border colour and cmd_MapTaskPainter.VisibleInRibbon in agreement, then saves.
    ''' </summary>
    Private Sub TaskPainterEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskPainterEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.TaskPainterEnabled = True Then
            My.Settings.TaskPainterEnabled = False

            TaskPainterEnabledInRibbon.Image = My.Resources.Resources.flag_red
            TaskPainterEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTaskPainter.FlatAppearance.BorderColor = Drawing.Color.Red
            btnTaskPainter.FlatAppearance.BorderSize = 2
            ' Hides the Task Painter command in the ribbon.
            Connect.cmd_MapTaskPainter.VisibleInRibbon = False

        Else
            My.Settings.TaskPainterEnabled = True

            TaskPainterEnabledInRibbon.Image = My.Resources.Resources.flag_green
            TaskPainterEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTaskPainter.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnTaskPainter.FlatAppearance.BorderSize = 2
            ' Shows the Task Painter command in the ribbon again.
            Connect.cmd_MapTaskPainter.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Favourite toggle for Task Painter. It uses the same Tag pair, "Topic Actions" and "Topic
    ''' Actions*", as the call-out button, so both tools carry the same Tag text apart from the
    ''' asterisk.
    ''' </summary>
    Private Sub TaskPainterFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskPainterFavorite.Click
        If My.Settings.settTaskPainterFav = True Then
            My.Settings.settTaskPainterFav = False

            TaskPainterFavorite.Image = My.Resources.Resources.pin_red
            TaskPainterFavorite.Text = "Add to My Favorites"
            btnTaskPainter.Tag = "Topic Actions"
            btnTaskPainter.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.settTaskPainterFav = False Then
            My.Settings.settTaskPainterFav = True

            TaskPainterFavorite.Image = My.Resources.Resources.pin_green
            TaskPainterFavorite.Text = "Remove from My Favorites"
            btnTaskPainter.Tag = "Topic Actions*"
            btnTaskPainter.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Topic Prefix button. Like Task Painter, a left press goes straight to
    ''' Connect.cmd_TopicPrefix_Click with no document or selection check here.
    ''' </summary>
    Private Sub btnTopicPrefix_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTopicPrefix.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicPrefix.PointToScreen(New Drawing.Point((0 - cmsTopicPrefix.Width), 0))
        Else
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicPrefix.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicPrefix.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Any checks on the open map are left to the called method.
            Connect.cmd_TopicPrefix_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicPrefix.Show(p_Point)
        End If

    End Sub

    ''' <summary>
    ''' Uses ElseIf on False rather than a plain Else. A value that is neither True nor False would
    ''' change nothing here but would still be saved below.
    ''' </summary>
    Private Sub tsTopicPrefixEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTopicPrefixEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.TopicPrefixEnabled = True Then
            My.Settings.TopicPrefixEnabled = False

            tsTopicPrefixEnabledInRibbon.Image = My.Resources.Resources.flag_red
            tsTopicPrefixEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicPrefix.FlatAppearance.BorderColor = Drawing.Color.Red
            btnTopicPrefix.FlatAppearance.BorderSize = 2
            ' Keeps the ribbon command in step with TopicPrefixEnabled, which is saved below.
            Connect.cmd_TopicPrefix.VisibleInRibbon = False

        ElseIf My.Settings.TopicPrefixEnabled = False Then
            My.Settings.TopicPrefixEnabled = True

            tsTopicPrefixEnabledInRibbon.Image = My.Resources.Resources.flag_green
            tsTopicPrefixEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicPrefix.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnTopicPrefix.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicPrefix.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Topic Prefix, stored in TopicPrefixFav. This setting name has no "sett"
    ''' prefix, unlike most of the others in this class.
    ''' </summary>
    Private Sub tsTopicPrefixFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTopicPrefixFav.Click
        If My.Settings.TopicPrefixFav = True Then
            My.Settings.TopicPrefixFav = False

            tsTopicPrefixFav.Image = My.Resources.Resources.pin_red
            tsTopicPrefixFav.Text = "Add to My Favorites"
            btnTopicPrefix.Tag = "Topic Actions"
            btnTopicPrefix.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.TopicPrefixFav = False Then
            My.Settings.TopicPrefixFav = True

            tsTopicPrefixFav.Image = My.Resources.Resources.pin_green
            tsTopicPrefixFav.Text = "Remove from My Favorites"
            btnTopicPrefix.Tag = "Topic Actions*"
            btnTopicPrefix.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Show/Hide Task Panes button. A left press calls cMapShowHideTaskPanes_Click without checking
    ''' for an open map, since this handler does not depend on a document.
    ''' </summary>
    Private Sub btnConfigureTaskPanes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnConfigureTaskPanes.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnConfigureTaskPanes.PointToScreen(New Drawing.Point((0 - cmsConfigureTaskPanes.Width), 0))
        Else
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnConfigureTaskPanes.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnConfigureTaskPanes.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Runs at once, whatever the state of the documents.
            Connect.cMapShowHideTaskPanes_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsConfigureTaskPanes.Show(p_Point)
        End If

    End Sub
    ''' <summary>
    ''' Ribbon toggle whose setting is named TaskPaneChooserEnabled. It drives
    ''' cmd_MapShowHideTaskPanes.VisibleInRibbon and the border of btnConfigureTaskPanes.
    ''' </summary>
    Private Sub ShowHideTaskPanesEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHideTaskPanesEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.TaskPaneChooserEnabled = True Then
            My.Settings.TaskPaneChooserEnabled = False

            ShowHideTaskPanesEnabledInRibbon.Image = My.Resources.Resources.flag_red
            ShowHideTaskPanesEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnConfigureTaskPanes.FlatAppearance.BorderColor = Drawing.Color.Red
            btnConfigureTaskPanes.FlatAppearance.BorderSize = 2
            Connect.cmd_MapShowHideTaskPanes.VisibleInRibbon = False

        Else
            My.Settings.TaskPaneChooserEnabled = True

            ShowHideTaskPanesEnabledInRibbon.Image = My.Resources.Resources.flag_green
            ShowHideTaskPanesEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnConfigureTaskPanes.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnConfigureTaskPanes.FlatAppearance.BorderSize = 2
            Connect.cmd_MapShowHideTaskPanes.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for the task pane tool. Its Tag text is "Show Hide", and "Show Hide*" when
    ''' it is a favourite, unlike the "Topic Actions" buttons.
    ''' </summary>
    Private Sub ShowHideTaskPanesFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHideTaskPanesFavorite.Click
        If My.Settings.settTaskPaneFav = True Then
            My.Settings.settTaskPaneFav = False

            ShowHideTaskPanesFavorite.Image = My.Resources.Resources.pin_red
            ShowHideTaskPanesFavorite.Text = "Add to My Favorites"
            btnConfigureTaskPanes.Tag = "Show Hide"
            btnConfigureTaskPanes.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.settTaskPaneFav = False Then
            My.Settings.settTaskPaneFav = True

            ShowHideTaskPanesFavorite.Image = My.Resources.Resources.pin_green
            ShowHideTaskPanesFavorite.Text = "Remove from My Favorites"
            btnConfigureTaskPanes.Tag = "Show Hide*"
            btnConfigureTaskPanes.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub
    ''' <summary>
    ''' Topic Calculator button. It uses the same three-step guard as the call-out button: a
    ''' document must be open, exactly one object must be selected, and that object must be a topic.
    ''' Only then does it call optiAddinsTopicCalculator_Click.
    ''' </summary>
    Private Sub btnTopicCalculator_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTopicCalculator.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicCalculator.PointToScreen(New Drawing.Point((0 - cmsTopicCalculator.Width), 0))
        Else
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicCalculator.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicCalculator.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' Exactly one selected object is needed, even though the message below speaks of
                ' "Topic(s)". Selecting two topics is refused here.
                If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.optiAddinsTopicCalculator_Click()
                    Else
                        ' Shown when the single selected object is not a topic.
                        MsgBox("There is no Topic(s) selected!", vbInformation, "Topic Calculator - No Topic Selected")
                    End If
                Else
                    ' Shown when the selection count is zero or more than one.
                    MsgBox("There is no Topic(s) selected!", vbInformation, "Topic Calculator - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", vbInformation, "Topic Calculator - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicCalculator.Show(p_Point)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for Topic Calculator, backed by the TopicCalculatorEnabled setting and
    ''' cmd_MapTopicCalculator.
    ''' </summary>
    Private Sub TopicCalculatorEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicCalculatorEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.TopicCalculatorEnabled = True Then
            My.Settings.TopicCalculatorEnabled = False

            TopicCalculatorEnabledInRibbon.Image = My.Resources.Resources.flag_red
            TopicCalculatorEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicCalculator.FlatAppearance.BorderColor = Drawing.Color.Red
            btnTopicCalculator.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicCalculator.VisibleInRibbon = False

        Else
            My.Settings.TopicCalculatorEnabled = True

            TopicCalculatorEnabledInRibbon.Image = My.Resources.Resources.flag_green
            TopicCalculatorEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicCalculator.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnTopicCalculator.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicCalculator.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourite toggle for Topic Calculator. Its Tag pair is "Math" and "Math*".
    ''' </summary>
    Private Sub TopicCalculatorFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicCalculatorFavorite.Click
        If My.Settings.settTopicCalculatorFav = True Then
            My.Settings.settTopicCalculatorFav = False

            TopicCalculatorFavorite.Image = My.Resources.Resources.pin_red
            TopicCalculatorFavorite.Text = "Add to My Favorites"
            ' Not a favourite, so the Tag has no asterisk.
            btnTopicCalculator.Tag = "Math"
            btnTopicCalculator.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.settTopicCalculatorFav = False Then
            My.Settings.settTopicCalculatorFav = True

            TopicCalculatorFavorite.Image = My.Resources.Resources.pin_green
            TopicCalculatorFavorite.Text = "Remove from My Favorites"
            ' A favourite, so the Tag ends with the asterisk.
            btnTopicCalculator.Tag = "Math*"
            btnTopicCalculator.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub
    ''' <summary>
    ''' Topic Count button, which has the deepest guard of the six. The four checks run in order and
    ''' each one gates the next: something must be open, at least one object must be selected, the
    ''' primary object must be a topic, and that topic must have sub-topics. Each failure shows its
    ''' own message under the "Topic Count" title.
    ''' </summary>
    Private Sub btnTopicCount_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTopicCount.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicCount.PointToScreen(New Drawing.Point((0 - cmsTopicCount.Width), 0))
        Else
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicCount.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTopicCount.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The count here comes from Connect.OMapMm(False) rather than from AllDocuments as in
            ' the other handlers. It must be above zero before ActiveDocument is read.
            If Connect.OMapMm(False).Count > 0 Then
                ' Unlike the call-out and calculator buttons, more than one selected object is
                ' allowed here. Only the primary object is examined.
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        ' A selected topic with zero sub-topics stops here, so cTopicCount_Click
                        ' only runs on a topic that has children.
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 0 Then
                            Connect.cTopicCount_Click()
                        Else
                            ' Shown when the primary topic has no sub-topics.
                            MsgBox("There are no Sub-Topics on this Topic.", vbInformation, "Topic Count")
                        End If
                    Else
                        MsgBox("The selected Object is not a Topic.", vbInformation, "Topic Count")
                    End If
                Else
                    MsgBox("There is no Topic selected.", vbInformation, "Topic Count")
                End If
            Else
                ' Shown when the first check finds nothing open.
                MsgBox("There is no active document open with a Topic selected.", vbInformation, "Topic Count")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicCount.Show(p_Point)
        End If
    End Sub
    ''' <summary>
    ''' Ribbon toggle for Topic Count, backed by SettTopicCountEnabled and cmd_TopicCount.
    ''' </summary>
    Private Sub TopicCountEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicCountEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.SettTopicCountEnabled = True Then
            My.Settings.SettTopicCountEnabled = False

            TopicCountEnabledInRibbon.Image = My.Resources.Resources.flag_red
            TopicCountEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnTopicCount.FlatAppearance.BorderColor = Drawing.Color.Red
            btnTopicCount.FlatAppearance.BorderSize = 2
            ' Hides the Topic Count command in the ribbon.
            Connect.cmd_TopicCount.VisibleInRibbon = False

        Else
            My.Settings.SettTopicCountEnabled = True

            TopicCountEnabledInRibbon.Image = My.Resources.Resources.flag_green
            TopicCountEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnTopicCount.FlatAppearance.BorderColor = Drawing.Color.Olive
            btnTopicCount.FlatAppearance.BorderSize = 2
            Connect.cmd_TopicCount.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Opens the Topic Count options dialog modally and places it with
    ''' Connect.NewFormScreenPosition. Only when the dialog returns OK are the topics counted again
    ''' through sub_CountTopics. The form is disposed on both paths, since ShowDialog leaves the
    ''' form undisposed when it closes.
    ''' </summary>
    Private Sub TopicCountSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicCountSettings.Click
        Dim f_TopicCountOptions As New Capabilities.TopicCount.f_TopicCountOptions
        f_TopicCountOptions.Location = Connect.NewFormScreenPosition(f_TopicCountOptions)
        ' Disables the dialog's Close button before it is shown, so that button cannot be used to
        ' leave the dialog.
        f_TopicCountOptions.btnClose.Enabled = False
        If f_TopicCountOptions.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The count runs while the dialog object still exists, and the form is disposed only
            ' afterwards.
            Capabilities.TopicCount.m_TopicCount.sub_CountTopics()
            f_TopicCountOptions.Dispose()
        Else
            ' The form is closed, then disposed, on every result other than OK.
            f_TopicCountOptions.Close()
            f_TopicCountOptions.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Bound to TopicCountFavorite.Click through its Handles clause. It flips SettTopicCountQL,
    ''' which serves as the favourite setting for Topic Count, and uses the "Topic Actions" Tag
    ''' pair.
    ''' </summary>
    Private Sub ShowInQuickStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicCountFavorite.Click
        If My.Settings.SettTopicCountQL = True Then
            My.Settings.SettTopicCountQL = False

            TopicCountFavorite.Image = My.Resources.Resources.pin_red
            TopicCountFavorite.Text = "Add to My Favorites"
            ' Not a favourite: the Tag has no asterisk and the text uses the default colour.
            btnTopicCount.Tag = "Topic Actions"
            btnTopicCount.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.SettTopicCountQL = False Then
            My.Settings.SettTopicCountQL = True

            TopicCountFavorite.Image = My.Resources.Resources.pin_green
            TopicCountFavorite.Text = "Remove from My Favorites"
            ' A favourite: the Tag has the asterisk and the text turns RoyalBlue.
            btnTopicCount.Tag = "Topic Actions*"
            btnTopicCount.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Topics to Date button. It checks for an open document and a topic as the primary object, but
    ''' it accepts any selection count above zero, so several topics can be passed to
    ''' cMapTopicToDate_Click.
    ''' </summary>
    Private Sub btntopicToDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btntopicToDate.MouseDown
        'CHECK MOUSE BUTTON AND DISPLAY CONTEXTMENU IF RIGHT BUTTON IS CLICKED
        Dim p_Point As Drawing.Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btntopicToDate.PointToScreen(New Drawing.Point((0 - cmsTopicToDate.Width), 0))
        Else
            p_Point = Modules.MTaskPaneMap2.FrmTaskPaneMap2.btntopicToDate.PointToScreen(New Drawing.Point((0 + Modules.MTaskPaneMap2.FrmTaskPaneMap2.btntopicToDate.Width - 3), 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' A count above zero, not exactly one, so multi-topic selections get through.
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    ' Only the primary object's type is checked. Other objects in a mixed
                    ' selection are not checked here.
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Connect.cMapTopicToDate_Click()
                    Else
                        MsgBox("There is no Topic(s) selected!", vbInformation, "Topic(s) to Date - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic(s) selected!", vbInformation, "Topic(s) to Date - No Topic Selected")
                End If
            Else
                ' Shown when no document is open.
                MsgBox("There is no Map open!", vbInformation, "Topic(s) to Date - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsTopicToDate.Show(p_Point)
        End If

    End Sub
    ''' <summary>
    ''' Ribbon toggle for Topics to Date, backed by Topic2DateEnabled and cmd_MapTopicToDate.
    ''' </summary>
    Private Sub TopicToDateEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicToDateEnabledInRibbon.Click
        'SET THE ENABLED STATUS AS IT IS DISPLAYED AND REVERSE IT
        If My.Settings.Topic2DateEnabled = True Then
            My.Settings.Topic2DateEnabled = False

            TopicToDateEnabledInRibbon.Image = My.Resources.Resources.flag_red
            TopicToDateEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btntopicToDate.FlatAppearance.BorderColor = Drawing.Color.Red
            btntopicToDate.FlatAppearance.BorderSize = 2
            ' Hides the Topics to Date command in the ribbon.
            Connect.cmd_MapTopicToDate.VisibleInRibbon = False

        Else
            My.Settings.Topic2DateEnabled = True

            TopicToDateEnabledInRibbon.Image = My.Resources.Resources.flag_green
            TopicToDateEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btntopicToDate.FlatAppearance.BorderColor = Drawing.Color.Olive
            btntopicToDate.FlatAppearance.BorderSize = 2
            Connect.cmd_MapTopicToDate.VisibleInRibbon = True

        End If

        'SETTINGS
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Bound to TopicToDateFavorite.Click through its Handles clause. It flips settTopic2DateFav
    ''' and updates btntopicToDate's Tag and colour to match, using the "Topic Actions" pair.
    ''' </summary>
    Private Sub ToolStripMenuItem191_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicToDateFavorite.Click
        If My.Settings.settTopic2DateFav = True Then
            My.Settings.settTopic2DateFav = False

            TopicToDateFavorite.Image = My.Resources.Resources.pin_red
            TopicToDateFavorite.Text = "Add to My Favorites"
            ' Not a favourite: no asterisk on the Tag.
            btntopicToDate.Tag = "Topic Actions"
            btntopicToDate.ForeColor = System.Drawing.SystemColors.ControlText

        ElseIf My.Settings.settTopic2DateFav = False Then
            My.Settings.settTopic2DateFav = True

            TopicToDateFavorite.Image = My.Resources.Resources.pin_green
            TopicToDateFavorite.Text = "Remove from My Favorites"
            ' A favourite: the Tag has the asterisk and the text turns RoyalBlue, as with the
            ' other favourite buttons.
            btntopicToDate.Tag = "Topic Actions*"
            btntopicToDate.ForeColor = System.Drawing.Color.RoyalBlue

        End If

        'SETTINGS
        My.Settings.Save()
    End Sub
End Class
End Namespace
