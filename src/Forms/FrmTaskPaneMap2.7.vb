' Wires the task-pane buttons and their right-click menus to add-in commands: the Outlook mail
' map, the property clipboard, the property manager, quick PDF and quick sort. Each button reacts
' on MouseDown: a left press runs its command, sometimes after checks on the open map and
' selection, and a right press opens the button's context menu beside it. The menu opens on the
' left of the button, or on the right when MindManager's left-handed option is on. Menu items that
' toggle "Show in Ribbon" or "My Favorites" flip a My.Settings flag, restyle the menu item and the
' button, push the change to the matching Connect command, and save the settings at once. The
' quick sort menu items repeat the left-press checks before each calls its own sort routine in
' Connect.
Imports System.Runtime.InteropServices
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Modules
Imports MAPforMindManager.Controls

Namespace Forms
Partial Public Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

#Region "Topic Tools"

#Region "Out Map"

    ''' <summary>
    ''' MouseDown is used instead of Click because Click does not report which mouse button was
    ''' pressed. The menu position is worked out before the button test, even though only the
    ''' right-press branch uses it. It is computed on the button held by
    ''' MTaskPaneMap2.FrmTaskPaneMap2, while the menu width comes from this instance, so both must
    ''' refer to the same pane for the menu to line up.
    ''' </summary>
    Private Sub btnOutMap_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOutMap.MouseDown
        Dim pLocation As Point
        ' Right-handed layout: the offset (-menu width, 0) puts the menu's left edge one menu
        ' width to the left of the button, so its right edge meets the button's left edge. For
        ' example, a 200 px menu and a button at screen x 1000 give a menu at x 800, level with
        ' the button's top.
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnOutMap.PointToScreen(New Point(-cmsOutMap.Width, 0))
        Else
            ' Left-handed layout: the menu starts 3 px inside the button's right edge. A 120 px
            ' button at screen x 1000 gives 1000 + 117 = 1117.
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnOutMap.PointToScreen(New Point(MTaskPaneMap2.FrmTaskPaneMap2.btnOutMap.Width - 3, 0))
        End If
        ' The checks are nested so ActiveDocument is only read when at least one document is open,
        ' and Selection.PrimaryObject only when the selection is not empty. Each failed check
        ' shows its own message and nothing runs.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                If Connect.OMapMm.ActiveDocument.Selection.Count > 0 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            ' Only the existence of a process named OUTLOOK is tested. The
                            ' mail-map command is started only when one is found, and no attempt
                            ' is made to launch Outlook.
                            If Process.GetProcessesByName("OUTLOOK").Any Then
                                Connect.cmd_OutMap_Click()
                            Else
                                MsgBox("Outlook does not appear to be running. Please start Outlook and try again.", MsgBoxStyle.Information, "Outlook Mail Map - Outlook Closed")
                            End If
                        Else
                            MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Outlook Mail Map - No Topic Selected")
                        End If
                    Else
                        MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Outlook Mail Map - No Topic Selected")
                    End If
                Else
                    MsgBox("There is no Topic(s) selected!", MsgBoxStyle.Information, "Outlook Mail Map - No Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Outlook Mail Map - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only left and right presses do anything. A middle press or any other button leaves
            ' the pane unchanged.
            cmsOutMap.Show(pLocation)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon-visibility toggle. Disabling gives a red flag and a red border, and enabling gives a
    ''' green flag and an olive border, with border size 2 in both states so the button keeps its
    ''' outline. Setting VisibleInRibbon on the Connect command applies the change to the ribbon
    ''' straight away. Save persists the flag so the state holds across sessions.
    ''' </summary>
    Private Sub OutMapShowInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutMapShowInRibbon.Click
        If My.Settings.settOutMapIsEnabledInRibbon Then
            My.Settings.settOutMapIsEnabledInRibbon = False
            OutMapShowInRibbon.Image = My.Resources.flag_red
            OutMapShowInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnOutMap.FlatAppearance.BorderColor = Color.Red
            btnOutMap.FlatAppearance.BorderSize = 2
            Connect.cmd_OutMap.VisibleInRibbon = False
        Else
            My.Settings.settOutMapIsEnabledInRibbon = True
            OutMapShowInRibbon.Image = My.Resources.flag_green
            OutMapShowInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnOutMap.FlatAppearance.BorderColor = Color.Olive
            btnOutMap.FlatAppearance.BorderSize = 2
            Connect.cmd_OutMap.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourites toggle. The button's Tag keeps its category name, and a trailing asterisk marks
    ''' it as a favourite; a RoyalBlue ForeColor shows the same state on screen. For a Boolean
    ''' setting the ElseIf Not test always matches when the first test fails, so exactly one branch
    ''' runs.
    ''' </summary>
    Private Sub OutMapShowInFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutMapShowInFavorites.Click
        If My.Settings.settOutMapFav Then
            My.Settings.settOutMapFav = False
            OutMapShowInFavorites.Image = My.Resources.pin_red
            OutMapShowInFavorites.Text = "Add to My Favorites"
            btnOutMap.Tag = "Exports"
            btnOutMap.ForeColor = SystemColors.ControlText
        ElseIf Not My.Settings.settOutMapFav Then
            My.Settings.settOutMapFav = True
            OutMapShowInFavorites.Image = My.Resources.pin_green
            OutMapShowInFavorites.Text = "Remove from My Favorites"
            btnOutMap.Tag = "Exports*"
            btnOutMap.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region

#Region "Property Clipboard"

    ''' <summary>
    ''' A left press here never runs the command and only tells the user to use the ribbon. A right
    ''' press still opens the menu, positioned by the same left/right rule as the other buttons.
    ''' </summary>
    Private Sub btnPropertyClipboard_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPropertyClipboard.MouseDown
        Dim pLocation As Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnPropertyClipboard.PointToScreen(New Point(-cmsPropertyClipboard.Width, 0))
        Else
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnPropertyClipboard.PointToScreen(New Point(MTaskPaneMap2.FrmTaskPaneMap2.btnPropertyClipboard.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MsgBox("This command must be run from the MAP ribbon menu!", MsgBoxStyle.Information,
            "Property Clipboard - Run from Ribbon Menu")
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsPropertyClipboard.Show(pLocation)
        End If
    End Sub

    ''' <summary>
    ''' This and the following painter menu items forward straight to Connect with no checks on the
    ''' map or selection here. Any validation for a missing map or wrong selection is left to the
    ''' Connect routines they call.
    ''' </summary>
    Private Sub CustomPropertiesFormulasAutocalcsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomPropertiesFormulasAutocalcsToolStripMenuItem.Click
        Call Connect.cMapPropertyPainterAll_Click()
    End Sub

    Private Sub CustomPropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomPropertiesToolStripMenuItem.Click
        Call Connect.cMapPropertyPainterCustom_Click()
    End Sub

    Private Sub AutocalcFormulasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutocalcFormulasToolStripMenuItem.Click
        Call Connect.cMapPropertyPainterFormula_Click()
    End Sub

    Private Sub ExcelLinkedPropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelLinkedPropertiesToolStripMenuItem.Click
        Call Connect.cMapPropertyPainterExcel_Click()
    End Sub

    Private Sub EmbeddedSpreadsheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbeddedSpreadsheetToolStripMenuItem.Click
        Call Connect.cMapPropertyPainterTable_Click()
    End Sub

    ''' <summary>
    ''' Clearing goes through Connect as well, so whatever the painter items stored is reset by the
    ''' same owner that filled it.
    ''' </summary>
    Private Sub ClearPropertyClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearPropertyClipboardToolStripMenuItem.Click
        Call Connect.cMapClearProperties_Click()
    End Sub

    ''' <summary>
    ''' The same toggle pattern as the other ribbon items, driven by SettCopyPropertiesEnabled. The
    ''' ribbon command changed here is cmd_MapPropertyPainterDefault, which is the only painter
    ''' command whose ribbon visibility this menu controls.
    ''' </summary>
    Private Sub PropertyClipboardEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyClipboardEnabledInRibbon.Click
        If My.Settings.SettCopyPropertiesEnabled Then
            My.Settings.SettCopyPropertiesEnabled = False
            PropertyClipboardEnabledInRibbon.Image = My.Resources.flag_red
            PropertyClipboardEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnPropertyClipboard.FlatAppearance.BorderColor = Color.Red
            btnPropertyClipboard.FlatAppearance.BorderSize = 2
            Connect.cmd_MapPropertyPainterDefault.VisibleInRibbon = False
        Else
            My.Settings.SettCopyPropertiesEnabled = True
            PropertyClipboardEnabledInRibbon.Image = My.Resources.flag_green
            PropertyClipboardEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnPropertyClipboard.FlatAppearance.BorderColor = Color.Olive
            btnPropertyClipboard.FlatAppearance.BorderSize = 2
            Connect.cmd_MapPropertyPainterDefault.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The favourites Tag uses the category "Topic Properties", the same category the Property
    ''' Manager button uses. Favourite and non-favourite states differ only by the trailing
    ''' asterisk, matching the convention used for the other buttons.
    ''' </summary>
    Private Sub PropertyClipboardFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyClipboardFavorite.Click
        If My.Settings.SettCopyPropertiesQL Then
            My.Settings.SettCopyPropertiesQL = False
            PropertyClipboardFavorite.Image = My.Resources.pin_red
            PropertyClipboardFavorite.Text = "Add to My Favorites"
            btnPropertyClipboard.Tag = "Topic Properties"
            btnPropertyClipboard.ForeColor = SystemColors.ControlText
        ElseIf Not My.Settings.SettCopyPropertiesQL Then
            My.Settings.SettCopyPropertiesQL = True
            PropertyClipboardFavorite.Image = My.Resources.pin_green
            PropertyClipboardFavorite.Text = "Remove from My Favorites"
            btnPropertyClipboard.Tag = "Topic Properties*"
            btnPropertyClipboard.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens the property clipboard settings form modally, at the position
    ''' Connect.NewFormScreenPosition computes for it. Both dialog results lead to the same Close
    ''' and Dispose, so the result changes nothing in this handler. Dispose is needed because a form
    ''' shown with ShowDialog is only hidden, not disposed, when it closes.
    ''' </summary>
    Private Sub PropertyClipboardSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyClipboardSettings.Click
        Dim frmPropertyClipboard As New UcPropertyClipboardFrm
        frmPropertyClipboard.Location = Connect.NewFormScreenPosition(frmPropertyClipboard)
        If frmPropertyClipboard.ShowDialog = DialogResult.Cancel Then
            frmPropertyClipboard.Close()
            frmPropertyClipboard.Dispose()
        Else
            frmPropertyClipboard.Close()
            frmPropertyClipboard.Dispose()
        End If
    End Sub

#End Region

#Region "Property Manager"

    ''' <summary>
    ''' The left press runs the property manager with no map or selection checks here. The right
    ''' press uses the same menu placement rule as the other buttons.
    ''' </summary>
    Private Sub btnPropertyManager_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPropertyManager.MouseDown
        Dim pLocation As Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnPropertyManager.PointToScreen(New Point(-cmsPropertyManager.Width, 0))
        Else
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnPropertyManager.PointToScreen(New Point(MTaskPaneMap2.FrmTaskPaneMap2.btnPropertyManager.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cmd_PropertyManager_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsPropertyManager.Show(pLocation)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle for the property manager, driven by PropertyManagerEnabled. The steps match
    ''' the other toggles: flip the flag, restyle the item and the button border, update
    ''' cmd_PropertyManager, then save.
    ''' </summary>
    Private Sub PropertyManagerEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyManagerEnabledInRibbon.Click
        If My.Settings.PropertyManagerEnabled Then
            My.Settings.PropertyManagerEnabled = False
            PropertyManagerEnabledInRibbon.Image = My.Resources.flag_red
            PropertyManagerEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnPropertyManager.FlatAppearance.BorderColor = Color.Red
            btnPropertyManager.FlatAppearance.BorderSize = 2
            Connect.cmd_PropertyManager.VisibleInRibbon = False
        Else
            My.Settings.PropertyManagerEnabled = True
            PropertyManagerEnabledInRibbon.Image = My.Resources.flag_green
            PropertyManagerEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnPropertyManager.FlatAppearance.BorderColor = Color.Olive
            btnPropertyManager.FlatAppearance.BorderSize = 2
            Connect.cmd_PropertyManager.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourites toggle for the property manager, driven by PropertyManagerFav. The Tag switches
    ''' between "Topic Properties" and "Topic Properties*", and the text colour follows that state.
    ''' </summary>
    Private Sub PropertyManagerFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyManagerFav.Click
        If My.Settings.PropertyManagerFav Then
            My.Settings.PropertyManagerFav = False
            PropertyManagerFav.Image = My.Resources.pin_red
            PropertyManagerFav.Text = "Add to My Favorites"
            btnPropertyManager.Tag = "Topic Properties"
            btnPropertyManager.ForeColor = SystemColors.ControlText
        ElseIf Not My.Settings.PropertyManagerFav Then
            My.Settings.PropertyManagerFav = True
            PropertyManagerFav.Image = My.Resources.pin_green
            PropertyManagerFav.Text = "Remove from My Favorites"
            btnPropertyManager.Tag = "Topic Properties*"
            btnPropertyManager.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region

#End Region

#Region "Map Tools"

#Region "QuickPDF"

    ''' <summary>
    ''' The left press calls the quick PDF routine directly. Any handling of a missing map happens
    ''' inside Connect, not here.
    ''' </summary>
    Private Sub btnQuickPdf_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnQuickPdf.MouseDown
        Dim pLocation As Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnQuickPdf.PointToScreen(New Point(-cmsQuickPdf.Width, 0))
        Else
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnQuickPdf.PointToScreen(New Point(MTaskPaneMap2.FrmTaskPaneMap2.btnQuickPdf.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Connect.cQuickPDF_Click()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsQuickPdf.Show(pLocation)
        End If
    End Sub

    ''' <summary>
    ''' Ribbon toggle driven by SettQuickPdfEnabled. It updates cmd_QuickPDF's ribbon visibility and
    ''' saves the flag immediately.
    ''' </summary>
    Private Sub QuickPdfEnabledInRibbon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickPdfEnabledInRibbon.Click
        If My.Settings.SettQuickPdfEnabled Then
            My.Settings.SettQuickPdfEnabled = False
            QuickPdfEnabledInRibbon.Image = My.Resources.flag_red
            QuickPdfEnabledInRibbon.Text = "Show in Ribbon Menu (Disabled)"
            btnQuickPdf.FlatAppearance.BorderColor = Color.Red
            btnQuickPdf.FlatAppearance.BorderSize = 2
            Connect.cmd_QuickPDF.VisibleInRibbon = False

        Else
            My.Settings.SettQuickPdfEnabled = True
            QuickPdfEnabledInRibbon.Image = My.Resources.flag_green
            QuickPdfEnabledInRibbon.Text = "Show in Ribbon Menu (Enabled)"
            btnQuickPdf.FlatAppearance.BorderColor = Color.Olive
            btnQuickPdf.FlatAppearance.BorderSize = 2
            Connect.cmd_QuickPDF.VisibleInRibbon = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Favourites toggle driven by SettQuickPdfQL. It uses the "Exports" category, the same
    ''' category as the Out Map button.
    ''' </summary>
    Private Sub QuickPdfFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickPdfFavorite.Click
        If My.Settings.SettQuickPdfQL Then
            My.Settings.SettQuickPdfQL = False
            QuickPdfFavorite.Image = My.Resources.pin_red
            QuickPdfFavorite.Text = "Add to My Favorites"
            btnQuickPdf.Tag = "Exports"
            btnQuickPdf.ForeColor = SystemColors.ControlText
        ElseIf Not My.Settings.SettQuickPdfQL Then
            My.Settings.SettQuickPdfQL = True
            QuickPdfFavorite.Image = My.Resources.pin_green
            QuickPdfFavorite.Text = "Remove from My Favorites"
            btnQuickPdf.Tag = "Exports*"
            btnQuickPdf.ForeColor = Color.RoyalBlue
        End If
        My.Settings.Save()
    End Sub

#End Region

#Region "Quick Pri/Seq"

    ''' <summary>
    ''' The quick sort checks are stricter than Out Map's: the selection count must be exactly 1,
    ''' and the one selected topic must report more than one entry from SubTopics(False). For
    ''' example, a topic with one subtopic gets the "insufficient" message, while a topic with two
    ''' or more starts the default sort.
    ''' </summary>
    Private Sub btnQuickSort_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnQuickSort.MouseDown
        Dim pLocation As Point
        If Not Connect.OMapMm.Options.LeftHandedUserInterface Then
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnQuickSort.PointToScreen(New Point(-cmsQuickSort.Width, 0))
        Else
            pLocation = MTaskPaneMap2.FrmTaskPaneMap2.btnQuickSort.PointToScreen(New Point(MTaskPaneMap2.FrmTaskPaneMap2.btnQuickSort.Width - 3, 0))
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Connect.OMapMm.AllDocuments.Count > 0 Then
                ' A count of 0 and a count of 2 or more both fall to the same "single Topic"
                ' message. The test for the wrong object type gives the same text, so the user
                ' sees one message for all three cases.
                If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        ' Sorting needs at least two items, so a count of 0 or 1 is refused here,
                        ' before any Connect sort routine is entered.
                        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                            Call Connect._cMapQuickSortMain_Click()
                        Else
                            MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                                "Quick Sort - Insufficient Sub-Topics to Sort")
                        End If
                    Else
                        MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - No Single Topic Selected")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            cmsQuickSort.Show(pLocation)
        End If
    End Sub

    ''' <summary>
    ''' Each sort-key menu item repeats the left-press check chain word for word and differs only in
    ''' the Connect routine it calls. A change to the rules must therefore be made in every copy, or
    ''' the button and the menu items will accept different selections.
    ''' </summary>
    Private Sub TextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        ' Sorts by topic text once the checks pass.
                        Call Connect._cMapQuickSortTopicText_click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                    "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Priority sort, under the same four checks: an open map, one selected item, a topic, and more
    ''' than one subtopic.
    ''' </summary>
    Private Sub PriorityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriorityToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        ' Only reached when every check passes; each failure stops at its own
                        ' message and no sort runs.
                        Call Connect._cMapQuickSortPriority_Click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                    "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Progress sort, under the same checks as the other sort items.
    ''' </summary>
    Private Sub ProgressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        Call Connect._cMapQuickSortProgress_click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                    "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Start-date sort. A document must be open before ActiveDocument is read, as in the other
    ''' handlers.
    ''' </summary>
    Private Sub StartDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartDateToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        Call Connect._cMapQuickSortStartDate_Click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                    "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Due-date sort, under the same checks; only the Connect routine differs.
    ''' </summary>
    Private Sub DueDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueDateToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        Call Connect._cMapQuickSortDueDate_Click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                    "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' Duration sort, the last of the sort keys. Its checks are identical to the others, and a
    ''' failure at any step shows that step's message without calling Connect.
    ''' </summary>
    Private Sub DurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DurationToolStripMenuItem.Click
        If Connect.OMapMm.AllDocuments.Count > 0 Then
            If Connect.OMapMm.ActiveDocument.Selection.Count = 1 Then
                If Connect.OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False).Count > 1 Then
                        Call Connect._cMapQuickSortDuration_Click()
                    Else
                        MsgBox("There are insufficient Sub-Topics to sort!", MsgBoxStyle.Information,
                            "Quick Sort - Insufficient Sub-Topics to Sort")
                    End If
                Else
                    MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                        "Quick Sort - No Single Topic Selected")
                End If
            Else
                MsgBox("You must select a single Topic containing Sub-Topics to sort!", MsgBoxStyle.Information,
                    "Quick Sort - No Single Topic Selected")
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Quick Sort - No Map Open")
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
