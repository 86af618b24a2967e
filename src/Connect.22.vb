Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Drawing
Imports System.Windows.Forms

Imports Mindjet.MindManager.Interop

Imports MAPforMindManager.MMapSettings
Imports MAPforMindManager.Utilities
Imports MAPforMindManager.Capabilities
Imports MAPforMindManager.Modules.MTaskPaneMap2
Imports MAPforMindManager.Forms

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region "Shared Variables"
    ''' <summary>
    ''' This is an instance field, unlike the commands below it, so only instance members can reach
    ''' it.
    ''' </summary>
    Public WithEvents cmd_ExtractMapPackResources As Mindjet.MindManager.Interop.Command
#End Region


#Region "Task Painter sub routines"


    ''' <summary>For the specified document, uses Task Painter to extract, resources, dates, priority, progress and stock markers.</summary>
    Public Shared Sub cMapTaskPainter_Click() Handles cmd_MapTaskPainter.Click

        ' This is compared against the saved flag in the Select Case below.
        Dim b_Set As Boolean = True
        ' The primary topic is read on every click, including the clearing branch that does not
        ' use it.
        Dim pTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

        'If markers "Loaded" set False ELSE if "UnLoaded" set True
        Select Case My.Settings.settMarkersLoaded
            ' b_Set is always True, so this branch is the "already loaded" half of the toggle. A
            ' second click clears everything the first click captured.
            Case b_Set
                'Empty arrays
                ary_MapCustomMarkerList.Clear()
                ary_MapPriorityMarkerList.Clear()
                ary_MapProgressMarkerList.Clear()
                ary_MapStockMarkerList.Clear()
                'Empty string
                str_MapTaskResources = ""
                'Empty boolean
                bool_MapTaskMilestone = False
                'Empty date
                dat_MapTaskStartDate = Nothing
                ' Nothing assigned to a Date gives DateTime.MinValue, and Nothing assigned to an
                ' enum gives its zero value.
                dat_MapTaskDueDate = Nothing
                'Empty duration unit
                enu_MapTaskDurationUnit = Nothing
                'Empty duration value
                int_MapTaskDuration = 0
                'Empty duration unit
                enu_MapTaskEffortDuration = Nothing
                'Empty duration value
                int_MapEffortDuration = 0
                'Set the flag back to false.

                My.Settings.settMarkersLoaded = False

                'Ensure button colour is reset
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.BackColor = Color.FromName("ControlLightLight")
                'Save the setting

                My.Settings.Save()

            Case Else

                Try

                    ' Icons are sorted into four lists by type, and icons of any other type are
                    ' ignored.
                    If pTopic.AllIcons.Count > 0 Then
                        Dim the_Icon As Mindjet.MindManager.Interop.Icon
                        For Each the_Icon In pTopic.AllIcons
                            If the_Icon.Type = MmIconType.mmIconTypeCustom Then
                                ary_MapCustomMarkerList.Add(the_Icon)
                            Else
                                If the_Icon.Type = MmIconType.mmIconTypeStock Then
                                    ary_MapStockMarkerList.Add(the_Icon)
                                Else
                                    If the_Icon.Type = MmIconType.mmIconTypeAutomaticTaskComplete Then
                                        ary_MapProgressMarkerList.Add(the_Icon)
                                    Else
                                        If the_Icon.Type = MmIconType.mmIconTypeAutomaticTaskPriority Then
                                            ary_MapPriorityMarkerList.Add(the_Icon)
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Resources are copied only when present, otherwise the value from the last
                    ' clear is kept. Milestone, by contrast, is always overwritten.
                    If pTopic.Task.Resources.Length > 0 Then
                        str_MapTaskResources = pTopic.Task.Resources.ToString
                    End If

                    If pTopic.Task.Milestone = True Then
                        bool_MapTaskMilestone = True
                    Else
                        bool_MapTaskMilestone = False
                    End If

                    If pTopic.Task.HasStartDate = True Then
                        dat_MapTaskStartDate = pTopic.Task.StartDate
                    End If

                    If pTopic.Task.HasDueDate = True Then
                        dat_MapTaskDueDate = pTopic.Task.DueDate
                    End If

                    ' "=" binds tighter than "And", so this reads HasStartDate And (HasDueDate =
                    ' True), and both operands are always evaluated. Duration and effort are
                    ' captured only when the task has both dates.
                    If pTopic.Task.HasStartDate And pTopic.Task.HasDueDate = True Then
                        ' A duration or effort of zero is not stored, so the value set by the last
                        ' clear (0) remains.
                        If pTopic.Task.GetDuration(pTopic.Task.DurationUnit) > 0 Then
                            enu_MapTaskDurationUnit = pTopic.Task.DurationUnit
                            int_MapTaskDuration = pTopic.Task.GetDuration(pTopic.Task.DurationUnit)
                        End If

                        If pTopic.Task.GetEffort(pTopic.Task.EffortUnit) > 0 Then
                            enu_MapTaskEffortDuration = pTopic.Task.EffortUnit
                            int_MapEffortDuration = pTopic.Task.GetEffort(pTopic.Task.EffortUnit)
                        End If
                    End If

                    'Set the flag to True A.K.A. "Loaded".
                    My.Settings.settMarkersLoaded = True


                    'Set button colour to highlighted
                    Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.BackColor = Color.Khaki

                    'Save the Setting
                    My.Settings.Save()

                Catch ex As Exception
                    ' An exception here leaves the flag unset. Any icons already added to the
                    ' lists stay there until the next clear.
                    MsgBox(ex.Message)
                End Try

        End Select

    End Sub
    ''' <summary>updates the ICommand state and caption</summary>
    Public Shared Sub cMapTaskPainter_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTaskPainter.UpdateState

        'Hide the Task Painter button if this feature is not wanted..
        If My.Settings.TaskPainterEnabled = True Then
            ' Visibility follows the setting each time this runs.
            cmd_MapTaskPainter.VisibleInRibbon = True

            'Depending on the state of My.settings.settMarkersLoaded set pChecked to change the button state.
            If My.Settings.settMarkersLoaded = True Then
                ' The task pane button colour is repainted here as well, so it stays in step with
                ' the saved flag.
                pChecked = True
                'Set button colour to highlighted
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.BackColor = Color.Khaki
            ElseIf My.Settings.settMarkersLoaded = False Then     'Ensure button colour is reset
                pChecked = False
                Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnTaskPainter.BackColor = Color.FromName("ControlLightLight")
            End If

            ' "And" evaluates both operands, so ActiveDocument is read even when no document is
            ' open. pEnabled is left as passed in when there is no document or the selection is
            ' empty.
            If (OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing) Then
                Dim activeDoc As Document = OMapMm.ActiveDocument
                If (activeDoc.Selection.IsEmpty = False) Then
                    'Checks if the user is able  to select a particular selection.
                    If (activeDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If
        Else
            cmd_MapTaskPainter.VisibleInRibbon = False
        End If
    End Sub

#End Region

#Region "Topic Calculator Sub-Routines"
    ''' <summary>Shows the Topic Calculator form with the selected Topic value populating.</summary>
    Public Shared Sub optiAddinsTopicCalculator_Click() Handles cmd_MapTopicCalculator.Click
        ' This matches a whole or decimal number anywhere in the text, e.g. "12" or "3.75". It
        ' does not require the text to be only a number.
        Dim MyRegexChecker As New Regex("\b\d+(\.\d+)?\b")
        Try
            'Check that a topic is selected
            Dim t As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
            ' and that a numeric Topic value is present (ensuring that a decimal point in the topic value is not missed)
            Dim outtahere As String = t.Text
            If (MyRegexChecker.IsMatch(outtahere)) Then

                'Line added to centre the form when launched
                Dim form As New frmTcalc
                form.Location = NewFormScreenPosition(form)

                'sets the form combo boxes
                form.ComboBox1.Visible = True
                form.ComboBox2.Visible = False
                form.ComboBox3.Visible = False

                Dim theTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
                Dim dblTopic As Double
                ' The whole topic text is converted with the current culture. Text that cannot
                ' convert throws, and the Catch below shows the message.
                dblTopic = theTopic.Text
                form.TextBox1.Text = "0"
                form.Label1.Text = dblTopic.ToString
                form.Label4.Text = "No Result to Display"
                ' If OK is pressed with neither radio button checked, no topic is added.
                If form.ShowDialog() = DialogResult.OK Then
                    Dim myNewTopic As Topic
                    If form.RadioButton4.Checked Then
                        theTopic.AddSubTopic(form.Label6.Text.ToString)
                    End If
                    If form.RadioButton5.Checked Then
                        myNewTopic = theTopic.AddSubTopic(form.Label6.Text.ToString)
                        ' The new subtopic is re-inserted into the selected topic's callout
                        ' collection at index 0.
                        myNewTopic.ParentTopic.CalloutTopics.Insert(myNewTopic, 0)
                    End If

                    form.Close()
                    form.Dispose()
                Else
                    form.Close()
                    form.Dispose()
                End If
            Else
                ' This message is shown only when no number at all is found in the topic text.
                MsgBox("One of the selected Topics contains non-numerical characters.", MsgBoxStyle.Information, "Topic Calculator - Invalid Characters Detected")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>updates the ICommand state and caption</summary>
    Public Shared Sub cMapTopicCalculator_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopicCalculator.UpdateState
        If My.Settings.TopicCalculatorEnabled = True Then
            cmd_MapTopicCalculator.VisibleInRibbon = True
            pChecked = False
            ' Same rule as the Task Painter state: pEnabled is changed only when a document is
            ' open and something is selected.
            If (OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing) Then
                Dim activeDoc As Document = OMapMm.ActiveDocument
                If (activeDoc.Selection.IsEmpty = False) Then
                    'Checks if the user is able  to select a particular selection.
                    If (activeDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If
        Else
            cmd_MapTopicCalculator.VisibleInRibbon = False
        End If
    End Sub
#End Region

#Region "Topic 2 Date"

    ''' <summary>Completely adds text to a topic. Based off the users selection input date range date input range. </summary>
    Public Shared Sub cMapTopicToDate_Click() Handles cmd_MapTopicToDate.Click
        Try
            ' An empty selection stops here, before the form is shown.
            If (OMapMm.ActiveDocument.Selection.IsEmpty = True) Then
                MsgBox("You have not selected a Topic.", MsgBoxStyle.Exclamation, "Topic(s) to Date - No Topic Selected")
                Return
            Else
                Dim thetopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

                'Shows the UI. (User Interface) allowing the user to input checkbox, Date start and date end.
                Dim form As New frmT2Date
                'Calls it via the subroutine to locate the form in the certain location respective to the users screen.
                form.Location = NewFormScreenPosition(form)

                Dim dtDate As Date
                Dim dtSepDate1 As Date
                Dim dtSepDate2 As Date

                ' User presses the ok on the frmT2Date form.
                If (form.ShowDialog = DialogResult.OK) Then

                    dtSepDate1 = form.DateTimePicker1.Value
                    dtSepDate2 = form.DateTimePicker2.Value

                    'Checks if the user would like to use the range check-box.
                    If (form.CheckBox2.Checked) Then
                        ' Do...Loop While runs the body at least once, so the start date always
                        ' gets a subtopic even when it is after the end date. Both dates are
                        ' inclusive: a range from the 1st to the 3rd adds three subtopics.
                        Do

                            'Check if the user would like to use the days check-box.
                            If (form.CheckBox1.Checked) Then

                                'Incorporates days and the date in the string. removing the need to actul enter text.
                                thetopic = thetopic.AddSubTopic(dtSepDate1.ToString("dddd", CultureInfo.CurrentCulture) + " " + dtSepDate1.ToString("d", CultureInfo.CurrentCulture))
                                ' AddSubTopic returns the new child. Stepping back to its parent
                                ' keeps the originally selected topic as the parent of every date,
                                ' so the dates become siblings instead of a chain.
                                thetopic = thetopic.ParentTopic
                                dtSepDate1 = dtSepDate1.AddDays(1)

                            Else

                                'Adds days to the string. removing the need to actul enter text.
                                thetopic = thetopic.AddSubTopic(dtSepDate1.ToString("d", CultureInfo.CurrentCulture))
                                thetopic = thetopic.ParentTopic
                                dtSepDate1 = dtSepDate1.AddDays(1)

                            End If

                            'Handles DateTimePicker2 it checks the DateTimePicker2 range date start and end.
                        Loop While DateTime.Compare(dtSepDate1, dtSepDate2) <= 0

                    Else ' ELSE if its only on one date. Only adds text for that date instead of other range dates.

                        ' Without a range, the selected topic's own title is replaced instead of
                        ' adding subtopics.
                        If (form.CheckBox1.Checked) Then
                            'Incorporates days and the date in the string. removing the need to actul enter text.
                            thetopic.Title.Text = dtSepDate1.ToString("dddd", CultureInfo.CurrentCulture) + " " + dtSepDate1.ToString("d", CultureInfo.CurrentCulture)
                        Else
                            'Adds days to the string. removing the need to actul enter text.
                            thetopic.Title.Text = dtSepDate1.ToString("d", CultureInfo.CurrentCulture)
                        End If
                    End If

                    dtDate = dtSepDate1.AddDays(1)

                    'Closes the UI.
                    form.Close()
                    form.Dispose()

                Else

                    'No Text will be added if the convert to date function is cancelled. Closes the UI. (User Interface) allowing the user to input checkbox, Date start and date end.
                    form.Close()
                    form.Dispose()

                End If ' #### En of UI

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>updates the ICommand state and caption</summary>
    Public Shared Sub cMapTopicToDate_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopicToDate.UpdateState

        If My.Settings.Topic2DateEnabled = True Then
            cmd_MapTopicToDate.VisibleInRibbon = True
            pChecked = False
            If (OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing) Then
                Dim activeDoc As Document = OMapMm.ActiveDocument
                If (activeDoc.Selection.IsEmpty = False) Then
                    'Checks if the user is able  to select a particular selection.
                    If (activeDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If
        Else
            cmd_MapTopicToDate.VisibleInRibbon = False
        End If
    End Sub


#End Region

#Region "Topic Linker"


    ''' <summary>Links selected topics</summary>
    Public Shared Sub cMapTopicLinker_Click() Handles cmd_MapTopicLinker.Click
        Dim myTopic, myNewTopic As Topic
        Dim myDocument As Document = OMapMm.ActiveDocument
        Try
            If myDocument.Selection.IsMultiple Then
                ' Assume selection is two Topics.
                If myDocument.Selection.Count = 2 Then
                    myTopic = CType(myDocument.Selection.Item(1), Topic)
                    myNewTopic = CType(myDocument.Selection.Item(2), Topic)
                    ' The links are created in both directions, so each topic points to the other.
                    myTopic.CreateHyperlinkToTopicByGuid(myNewTopic.Guid, "")
                    myNewTopic.CreateHyperlinkToTopicByGuid(myTopic.Guid, "")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>updates the ICommand state and caption</summary>
    Public Shared Sub cMapTopicLinker_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopicLinker.UpdateState
        If My.Settings.Topic2TopicEnabled = True Then
            cmd_MapTopicLinker.VisibleInRibbon = True
            pChecked = False
            If (OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing) Then
                Dim activeDoc As Document = OMapMm.ActiveDocument
                If (activeDoc.Selection.IsEmpty = False) Then
                    'Checks if the user is able  to select a particular selection.
                    If (activeDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End If

        Else
            cmd_MapTopicLinker.VisibleInRibbon = False
        End If
    End Sub
#End Region

#Region "Vertical Topic Text"

    Public Shared Sub cMapVerticalTopicText_Click() Handles cmd_MapVerticalTopicText.Click

        Dim pDocument As Document
        Dim pTopic As Topic
        Dim sngWideLoop As Integer
        Dim sngCount As Integer = 0

        pDocument = OMapMm.ActiveDocument

        ' The command requires exactly one selected item.
        If pDocument.Selection.Count = 0 Then
            MsgBox("You must select a Topic.", MsgBoxStyle.Exclamation, "Vertical Topic Text - No Topic Selected")
            Exit Sub
        Else
            If pDocument.Selection.Count > 1 Then
                MsgBox("You must only select one Topic.", MsgBoxStyle.Exclamation, "Vertical Topic Text - too Many Topics Selected.")
                Exit Sub
            End If
        End If

        Try
            pTopic = pDocument.Selection.PrimaryTopic
            Dim strTopicText As String = pTopic.Text
            ' For empty text the upper bound is -1, giving an empty array, and the loop below does
            ' not run.
            Dim arySplitString(Len(strTopicText) - 1) As String
            ' Mid is 1-based while the array is 0-based, hence the offset of one.
            For sngWideLoop = 1 To Len(strTopicText)
                arySplitString(sngWideLoop - 1) = Mid(strTopicText, sngWideLoop, 1)
            Next sngWideLoop

            Dim sngTopicTextLength As Integer

            ' This is the same length as strTopicText and sets the loop bound below.
            sngTopicTextLength = Len(pTopic.Text)

            Dim blnIsBoundary As Boolean = False
            Dim frmVerticalText As New frmVerticalText
            Dim sngIterations As Integer

            'Code added to centre the form when launched
            frmVerticalText.Location = NewFormScreenPosition(frmVerticalText)

            If frmVerticalText.ShowDialog = DialogResult.OK Then
                'Collates the required number of iterations of the process.
                sngIterations = (frmVerticalText.ComboBox1.Text)
                'Stores the value as to whether a Boundary is applied to the Topic or not.
                If frmVerticalText.CheckBox1.CheckState = CheckState.Checked Then
                    blnIsBoundary = True
                ElseIf frmVerticalText.CheckBox1.CheckState = CheckState.Unchecked Then
                    blnIsBoundary = False
                End If
                'Hides the user form used to collect the necessary paramaters.
                frmVerticalText.Close()
                frmVerticalText.Dispose()
            Else
                frmVerticalText.Close()
                frmVerticalText.Dispose()
                Exit Sub
            End If

            'Clean the target Topic of any Text.
            pTopic.Text = ""


            ' sngCount only advances inside the three branches below, so the loop relies on the
            ' combo value being 1, 2 or 3. Each pass appends one character followed by that many
            ' CrLf pairs.
            While (sngCount < sngTopicTextLength)
                If sngIterations = 1 Then

                    'Line feed only.
                    pTopic.Text = pTopic.Text & arySplitString(sngCount) + ControlChars.CrLf
                    sngCount = sngCount + 1
                End If

                If sngIterations = 2 Then

                    'Line feed only.
                    pTopic.Text = pTopic.Text & arySplitString(sngCount) + ControlChars.CrLf + ControlChars.CrLf
                    sngCount = sngCount + 1
                End If

                If sngIterations = 3 Then

                    'Line feed only.
                    pTopic.Text = pTopic.Text & arySplitString(sngCount) + ControlChars.CrLf + ControlChars.CrLf + ControlChars.CrLf
                    sngCount = sngCount + 1
                End If

            End While

            ' This removes the line breaks left after the last character. For "AB" with 2 it turns
            ' "A" CrLf CrLf "B" CrLf CrLf into "A" CrLf CrLf "B". It also drops any trailing
            ' whitespace the original text ended with.
            pTopic.Text = pTopic.Text.TrimEnd()

            If blnIsBoundary Then
                ' The selection is re-read here, and the boundary is applied only to a non-central
                ' topic.
                Dim aTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

                ' Without a primary topic, or on the central topic, the text change is kept and no
                ' boundary is added.
                If aTopic Is Nothing Then
                    Exit Sub
                Else
                    If aTopic.IsCentralTopic Then
                        Exit Sub
                    Else
                        'Creates a Custom Boundary in the vertical Topic to make it explicit where the Topic starts an ends+


                        'BUG REPORT FIX: 0000235 Vertical Topic Text does not work in MM 2010
                        aTopic.CreateBoundary().Shape = MmBoundaryShape.mmBoundaryShapeSummaryShearedElbow
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>updates the ICommand state and caption</summary>
    Public Shared Sub cMapVerticalTopicText_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapVerticalTopicText.UpdateState

        If My.Settings.Topic2VerticalEnabled = True Then
            cmd_MapVerticalTopicText.VisibleInRibbon = True
            pChecked = False
            If (OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing) Then
                Dim activeDoc As Document = OMapMm.ActiveDocument
                If (activeDoc.Selection.IsEmpty = False) Then
                    'Checks if the user is able  to select a particular selection.
                    If (activeDoc.Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If

            End If
        Else
            cmd_MapVerticalTopicText.VisibleInRibbon = False
        End If
    End Sub
#End Region

#Region "User & Website Commands"
    ''' <summary>About Splash Screen shown (modally)</summary>
    Public Sub cMapAbout_Click() Handles cmd_MapAbout.Click
        Try
            Commons.p_ModalSplash(True, False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>Shows About dialogue</summary>
    Public Sub cMapAbout_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapAbout.UpdateState
        pEnabled = True

    End Sub

    ''' <summary>Opens the .MMAP version of the MAP for MindManager User Guide in Mindmanager.</summary>
    Public Sub cMapUserGuide_Click() Handles cmd_MapUserGuide.Click
        Try
            ' The guide map opens in the host.
            OMapMm.Documents.Open(str_MapAppPath & "\Resources\MAP for MindManager.mmap")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Makes the MAP It User Guide available.</summary>
    Public Sub cMapUserGuide_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapUserGuide.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>Extracts specified resources (images, templates, Maps etc.) from an ancillary .DAT file(s) to ensure that the installation package does not unfeasibly large.</summary>
    Public Sub cmdExtractMapPackResources_Click() Handles cmd_ExtractMapPackResources.Click

        'Ensuring that, if done via the Menu, the resources will now be unpacked and this option will then disappear.
        My.Settings.settResourcesUnpackedDate = Date.Today
        ' The date is saved before the dialog opens, so it is recorded even if extraction is
        ' cancelled or throws.
        My.Settings.Save()

        Try
            'Shows the UI
            Dim frmZipProgress As New frmZipExtractionProgress

            If frmZipProgress.ShowDialog = DialogResult.OK Then

                ' OK was returned - hide the form
                frmZipProgress.Close()

            Else
                ' Cancel or any other value was returned - hide the form
                frmZipProgress.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>Hides the "Extract Map Package Resources" menu item if the resources have already been unpacked.</summary>
    Public Sub cmdExtractMapPackResources_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_ExtractMapPackResources.UpdateState

        Dim strImageDirectory As String
        strImageDirectory = f_GetMMLocalLibraryDirectory()
        ' The extracted images are checked for under the host's local library directory.
        strImageDirectory = strImageDirectory & "\Images\MAP"
        Dim dirInfoImage As DirectoryInfo = New DirectoryInfo(Path:=strImageDirectory)
        If dirInfoImage.Exists Then
            'Set up to remove the item from the menu if it already exists.
            Dim dtLastUpdateDate As Date = My.Settings.settLastUpdateDate
            ' The menu item is hidden only when the unpack date is strictly later than the last
            ' update date. On an equal date it stays visible.
            If My.Settings.settResourcesUnpackedDate > dtLastUpdateDate Then
                cmd_ExtractMapPackResources.VisibleInRibbon = False
            Else
                cmd_ExtractMapPackResources.VisibleInRibbon = True
            End If
        Else
            cmd_ExtractMapPackResources.VisibleInRibbon = True
        End If
        pEnabled = True
    End Sub
#End Region

#Region "Set Open Resources Task Pane at Startup"

#End Region

#Region "Open Settings User Form Setup"

    Public Sub cMapSettings_Click() Handles cmd_MapSettings.Click
        Try
            'dim form and set the start location for it
            Dim frmMap As New FrmMapOptions
            frmMap.Location = NewFormScreenPosition(frmMap)

            If frmMap.ShowDialog = DialogResult.OK Then
                frmMap.Close()
                frmMap.Dispose()

            Else
                frmMap.Close()
                frmMap.Dispose()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>updates the ICommand state and caption to show the settings for the add-in</summary>
    Public Sub cMapSettings_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSettings.UpdateState
        pEnabled = True

    End Sub

#End Region

#Region "Website and Email Links"
    ''' <summary>Link to website. Clicking menu command opens the MAP for MindManager Website URL.</summary>
    Public Sub cMapWebsiteLink_Click() Handles cmd_MapWebsiteLink.Click
        Try
            System.Diagnostics.Process.Start("xdg-open", My.Resources.Web_URL)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub cMapWebsiteLink_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapWebsiteLink.UpdateState
        pEnabled = True
    End Sub


    ''' <summary>Link to download site. Clicking the menu command opens the MAP for MindManager Download URL.</summary>
    Public Sub cMapUpdateAvailable_Click() Handles cmd_MapCheckForUpdates.Click
        Try
            System.Diagnostics.Process.Start("xdg-open", My.Resources.Download_URL)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub cMapUpdateAvailable_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCheckForUpdates.UpdateState
        ' The caption and visibility of the update command both follow the saved flag.
        If My.Settings.settUpdateAvailable Then
            'Turn icon on and label text
            cmd_MapCheckForUpdates.Caption = "MAP update available!"
            cmd_MapCheckForUpdates.VisibleInRibbon = True
            pChecked = True
        Else
            cmd_MapCheckForUpdates.VisibleInRibbon = False
            pChecked = False
        End If

        pEnabled = True
    End Sub
#End Region

#Region "Implementation of MindManager host and IDTExtensibility2"

    ''' <summary>As the add-in is shut down</summary>
    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown

    End Sub

    ''' <summary>when the user or MM adds or removes add-ins</summary>
    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate

    End Sub

    ''' <summary>gets when MM is ready for the add-in to do final initialization</summary>
    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete

        If My.Settings.settCheckForUpdates Then
            ' The update check runs only when the user has enabled it in the settings.
            M_CheckForUpdates.UpdateThread()
        End If

        ' The user is prompted only when the host has no user name. The name is written back only
        ' on OK.
        If (OMapMm.Options.UserName = "") Then
            Dim form As New FrmMindManagerUserSettings
            'Kind of limited information to collect but critically important at start-up (another form could use default values from the Resources file)
            form.txbName.Text = OMapMm.Options.UserName
            If form.ShowDialog = DialogResult.OK Then
                'save to MM as no argeement to use existing on file
                OMapMm.Options.UserName = form.txbName.Text

            Else
                form.Close()
                form.Dispose()
            End If
        End If

        'Check that MAP is not running on the wrong version and save some custom task panes to the MM registry if TRUE
        Dim x As Integer = f_GetRunningHostVersionMajor()
        ' Task pane registry keys and panes are set up only when the host's major version is 19 or
        ' lower.
        If x <= 19 Then
            CreateTaskPaneRegistryKeys()
            InitializeTaskPanes()
        End If

        'Check to see if the Auto-Snap setting in MAP for MindManager's settings is TRUE. If it is then we must enable it.
        If My.Settings.MS_AutoSnapEnabled Then
            M_MapSnapTimer.EnableAutoSnap()
        End If

        'Delete any files that are in the temporary QuickPub PDF directory.
        Dim dirTempPDF As New DirectoryInfo(str_QuickPDFTempFolder)
        Dim fileTempFile() As FileInfo = dirTempPDF.GetFiles()
        Dim outTypeDoc As FileInfo
        For Each outTypeDoc In fileTempFile
            outTypeDoc.Delete()
        Next outTypeDoc

    End Sub

#End Region

End Class
