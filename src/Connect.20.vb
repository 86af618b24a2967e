' Adds a preconfigured task subtopic and resizes topic images, with every value taken from the
' add-in's saved settings, and keeps the matching ribbon commands visible and enabled. Each
' handler is Shared and reads the running application through OMapMm, using its active document
' and the primary selection. The Quick Task click handler creates a "Quick_Task" subtopic under
' the primary topic and fills in its task fields. The UpdateState handlers hide or show their
' commands from the QuickTask or ResizeImage setting and enable them only while a document is
' open. The resize handler scales each selected topic image by the factor 0.265, keeping the
' aspect ratio when one side is locked.
Imports Syncfusion.Tools.Windows
Imports System.Windows.Forms

Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Imports Extensibility
Imports System.Runtime.InteropServices

Partial Public Class Connect
    Implements IDTExtensibility2


#Region "Quick Task"
    ''' <summary>
    ''' Shared by the main-tab and home-tab subtopic commands. Nothing happens unless the primary
    ''' selected object is a topic. The subtopic is added before the Try, so if a later task field
    ''' fails to set, the new topic stays in the map with only some of its fields set, and the error
    ''' is shown in a message box.
    ''' </summary>
    Public Shared Sub cMapQuickTaskSubTopicMain_Click() Handles cmd_MapQuickTaskSubTopicMain.Click, cmd_MapQuickTaskSubTopicHome.Click


        ' Holds True and serves as the True branch of the milestone Select Case further down.
        Dim bChecked As Boolean = True
        ' Left unassigned for setting "0" or any unexpected value, so the enum's zero value is
        ' what gets written to Task.Priority.
        Dim priority As MmTaskPriority
        ' Defaults to 0, so progress settings "0" and "1" both give a task that is 0% complete.
        Dim memcomplete As Integer


        Dim ActiveDocument As Document = OMapMm.ActiveDocument

        If (ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic) Then


            Dim mapmmtopic As Topic = ActiveDocument.Selection.PrimaryTopic.AddSubTopic("Quick_Task")
            Try

                ' Setting values "1" to "9" map straight to task priorities 1 to 9.
                Select Case CStr(My.Settings.settQtPriority)

                    Case "0"

                    Case "1"
                        priority = MmTaskPriority.mmTaskPriority1
                    Case "2"
                        priority = MmTaskPriority.mmTaskPriority2
                    Case "3"
                        priority = MmTaskPriority.mmTaskPriority3
                    Case "4"
                        priority = MmTaskPriority.mmTaskPriority4
                    Case "5"
                        priority = MmTaskPriority.mmTaskPriority5
                    Case "6"
                        priority = MmTaskPriority.mmTaskPriority6
                    Case "7"
                        priority = MmTaskPriority.mmTaskPriority7
                    Case "8"
                        priority = MmTaskPriority.mmTaskPriority8
                    Case "9"
                        priority = MmTaskPriority.mmTaskPriority9
                End Select

                ' The progress setting is an index into a fixed, uneven percentage table, not a
                ' percentage itself. For example, "4" gives 35% and "9" gives 100%.
                Select Case CStr(My.Settings.settQtProgress)

                    Case "0"

                    Case "1"
                        memcomplete = 0
                    Case "2"
                        memcomplete = 10
                    Case "3"
                        memcomplete = 25
                    Case "4"
                        memcomplete = 35
                    Case "5"
                        memcomplete = 50
                    Case "6"
                        memcomplete = 65
                    Case "7"
                        memcomplete = 75
                    Case "8"
                        memcomplete = 90
                    Case "9"
                        memcomplete = 100
                End Select

                With mapmmtopic

                    .Task.Priority = priority
                    .Task.Complete = memcomplete
                    ' The start date and the duration are applied only when a positive duration is
                    ' saved, so a start offset alone has no effect. The unit labels are matched in
                    ' English, French and German. For example, "Week" with an offset of 2 gives
                    ' today plus 14 days. AddMonths moves a day past the end of the target month
                    ' back to that month's last day.
                    If My.Settings.settQtDuration > 0 Then
                        Select Case CStr(My.Settings.settQtStartDateDuration)

                            Case "Day", "Jour", "Tag"
                                .Task.StartDate = Date.Today.AddDays(My.Settings.settQtStartDateInteger)
                            Case "Week", "Semaine", "Woche"
                                .Task.StartDate = Date.Today.AddDays(My.Settings.settQtStartDateInteger * 7)
                            Case "Month", "Mois", "Monat"
                                .Task.StartDate = Date.Today.AddMonths(My.Settings.settQtStartDateInteger)
                        End Select

                        ' An unknown unit label matches no case, so no duration is set, although
                        ' the start date above has already been written.
                        Select Case CStr(My.Settings.settQtDurrationUnit)

                            Case "Minute(s)", "Minute(n)"
                                ' The unit is set again after SetDuration so that the task reports
                                ' its duration in the same unit it was entered in.
                                mapmmtopic.Task.SetDuration(MmDurationUnit.mmDurationUnitMinute, My.Settings.settQtDuration)
                                mapmmtopic.Task.DurationUnit = MmDurationUnit.mmDurationUnitMinute
                            Case "Hour(s)", "Heure(s)", "Stunde(n)"
                                mapmmtopic.Task.SetDuration(MmDurationUnit.mmDurationUnitHour, My.Settings.settQtDuration)
                                mapmmtopic.Task.DurationUnit = MmDurationUnit.mmDurationUnitHour
                            Case "Workday(s)", "Journée(s)", "Arbeitstag(s)"
                                mapmmtopic.Task.SetDuration(MmDurationUnit.mmDurationUnitDay, My.Settings.settQtDuration)
                                mapmmtopic.Task.DurationUnit = MmDurationUnit.mmDurationUnitDay
                            Case "Week(s)", "Semaine(s)", "Woche(n)"
                                mapmmtopic.Task.SetDuration(MmDurationUnit.mmDurationUnitWeek, My.Settings.settQtDuration)
                                mapmmtopic.Task.DurationUnit = MmDurationUnit.mmDurationUnitWeek
                            Case "Month(s)", "Mois(s)", "Monat(e)"
                                mapmmtopic.Task.SetDuration(MmDurationUnit.mmDurationUnitMonth, My.Settings.settQtDuration)
                                mapmmtopic.Task.DurationUnit = MmDurationUnit.mmDurationUnitMonth
                        End Select

                    End If

                    ' Effort is checked separately from duration, so a task can get an effort
                    ' without a duration and the reverse. Its unit labels follow the same table as
                    ' the duration labels.
                    If My.Settings.settQtEffortDuration > 0 Then

                        Select Case CStr(My.Settings.settQtEffortDurrationUnit)

                            Case "Minute(s)", "Minute(n)"
                                mapmmtopic.Task.SetEffort(MmDurationUnit.mmDurationUnitMinute, My.Settings.settQtEffortDuration)
                                mapmmtopic.Task.EffortUnit = MmDurationUnit.mmDurationUnitMinute
                            Case "Hour(s)", "Heure(s)", "Stunde(n)"
                                mapmmtopic.Task.SetEffort(MmDurationUnit.mmDurationUnitHour, My.Settings.settQtEffortDuration)
                                mapmmtopic.Task.EffortUnit = MmDurationUnit.mmDurationUnitHour
                            Case "Workday(s)", "Journée(s)", "Arbeitstag(s)"
                                mapmmtopic.Task.SetEffort(MmDurationUnit.mmDurationUnitDay, My.Settings.settQtEffortDuration)
                                mapmmtopic.Task.EffortUnit = MmDurationUnit.mmDurationUnitDay
                            Case "Week(s)", "Semaine(s)", "Woche(n)"
                                mapmmtopic.Task.SetEffort(MmDurationUnit.mmDurationUnitWeek, My.Settings.settQtEffortDuration)
                                mapmmtopic.Task.EffortUnit = MmDurationUnit.mmDurationUnitWeek
                            Case "Month(s)", "Mois(s)", "Monat(e)"
                                mapmmtopic.Task.SetEffort(MmDurationUnit.mmDurationUnitMonth, My.Settings.settQtEffortDuration)
                                mapmmtopic.Task.EffortUnit = MmDurationUnit.mmDurationUnitMonth

                        End Select

                    End If

                    ' An empty resources setting leaves the task's resources as they are instead
                    ' of clearing them.
                    Select Case My.Settings.settQtResources
                        Case ""

                        Case Else
                            .Task.Resources = My.Settings.settQtResources

                    End Select

                    ' Because bChecked is True, the two cases cover both Boolean values and always
                    ' write Milestone.
                    Select Case My.Settings.settQtMilestone
                        Case False
                            .Task.Milestone = False
                        Case bChecked
                            .Task.Milestone = True
                    End Select

                End With

            Catch ex As Exception

                MsgBox(ex.Message)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' When QuickTask is off, the command is hidden and pEnabled and pChecked keep the values they
    ''' came in with. When it is on, both selection branches give the same result, so the command is
    ''' enabled whenever any document is open.
    ''' </summary>
    Public Shared Sub cMapQuickTaskMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickTaskMain.UpdateState

        If My.Settings.QuickTask = True Then

            cmd_MapQuickTaskMain.VisibleInRibbon = True

            If OMapMm.Documents.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pChecked = False
                    pEnabled = True
                Else
                    pChecked = False
                    pEnabled = True
                End If
            Else
                pChecked = False
                pEnabled = False
            End If

        Else

            cmd_MapQuickTaskMain.VisibleInRibbon = False

        End If

    End Sub

    ''' <summary>
    ''' Same enabling rules as the main-tab command, except that the ribbon visibility is not
    ''' changed here.
    ''' </summary>
    Public Shared Sub cMapQuickTaskSubTopicMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickTaskSubTopicMain.UpdateState

        If My.Settings.QuickTask = True Then

            If OMapMm.Documents.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pChecked = False
                    pEnabled = True
                Else
                    pChecked = False
                    pEnabled = True
                End If

            Else
                pChecked = False
                pEnabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same structure as the main-tab handler: the setting controls visibility, and an open
    ''' document enables the command whatever is selected.
    ''' </summary>
    Public Shared Sub CMapQuickTaskHome_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickTaskHome.UpdateState

        If My.Settings.QuickTask = True Then

            cmd_MapQuickTaskHome.VisibleInRibbon = True

            If OMapMm.Documents.Count > 0 Then

                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    pChecked = False
                    pEnabled = True
                Else
                    pChecked = False
                    pEnabled = True
                End If

            Else
                pChecked = False
                pEnabled = False
            End If

        Else

            cmd_MapQuickTaskHome.VisibleInRibbon = False

        End If

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one has no selection check at all: any open document enables
    ''' it while QuickTask is on.
    ''' </summary>
    Public Shared Sub CMapQuickTaskSubTopicHome_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapQuickTaskSubTopicHome.UpdateState

        If My.Settings.QuickTask = True Then

            If OMapMm.Documents.Count > 0 Then


                pChecked = False
                pEnabled = True

            Else
                pChecked = False
                pEnabled = False
            End If

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Resizes the image of each selected topic in place. Selected topics without an image are left
    ''' untouched.
    ''' </summary>
    Public Shared Sub cMapResizeImages_Click() Handles cmd_MapResizeImages.Click

        Try

            Dim activeMindmap As Document = OMapMm.ActiveDocument


            ' Selected items that are not topics are skipped; any other failure ends the loop
            ' and is reported by the message box below; topics already resized stay resized.
            For Each activeTopic As Topic In activeMindmap.Selection.OfType(Of Topic)()
                If activeTopic.HasImage Then
                    Dim resizeoption As Integer

                    ' The height lock is checked first, so when both locks are set, the height
                    ' lock applies.
                    If My.Settings.settImageResizeHeightLocked = True Then
                        resizeoption = 3
                    ElseIf My.Settings.settImageResizeWidthLocked = True Then
                        resizeoption = 2
                    Else
                        resizeoption = 1
                    End If
                    Select Case resizeoption
                        Case 1
                            ' Neither side is locked, so both saved sizes are applied on their own
                            ' and the image may be stretched. For example, a saved width of 400
                            ' becomes 106.
                            activeTopic.Image.Width = My.Settings.ResizeImageWidth * 0.265
                            activeTopic.Image.Height = My.Settings.ResizeImageHeight * 0.265
                        Case 2 'Only width locked
                            Dim curwidth As Single = activeTopic.Image.Width
                            Dim curheight As Single = activeTopic.Image.Height
                            Dim newheight As Single
                            ' Keeps the aspect ratio by taking the ratio from the current image
                            ' size before anything is changed. For example, with a current size of
                            ' 200x100 and a saved width of 400, newheight is 200, and after
                            ' scaling the image becomes 106 by 53.
                            newheight = My.Settings.ResizeImageWidth * (curheight / curwidth)
                            activeTopic.Image.Width = My.Settings.ResizeImageWidth * 0.265
                            activeTopic.Image.Height = newheight * 0.265
                        Case 3 'Only height locked
                            Dim curwidth As Single = activeTopic.Image.Width
                            Dim curheight As Single = activeTopic.Image.Height
                            Dim newwidth As Single
                            ' Mirror of the width-locked case. For example, with a current size of
                            ' 200x100 and a saved height of 50, newwidth is 100, and the image
                            ' becomes 26.5 by 13.25.
                            newwidth = My.Settings.ResizeImageHeight * (curwidth / curheight)
                            activeTopic.Image.Width = newwidth * 0.265
                            activeTopic.Image.Height = My.Settings.ResizeImageHeight * 0.265

                    End Select

                End If

            Next


        Catch ex As Exception

            MsgBox(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' The command is never shown as checked. It is disabled when the primary selected object is
    ''' not a topic, and with an empty selection or no open document, pEnabled keeps the value it
    ''' came in with.
    ''' </summary>
    Public Shared Sub cMapResizeImages_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapResizeImages.UpdateState

        If My.Settings.ResizeImage Then

            cmd_MapResizeImages.VisibleInRibbon = True

            pChecked = False

            If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then

                With OMapMm.ActiveDocument
                    If .Selection.IsEmpty = False Then
                        If .Selection.PrimaryObject.Type <> MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            pEnabled = False
                        Else : pEnabled = True
                        End If
                    End If
                End With

            End If

        Else

            ' Hidden while the ResizeImage setting is off. The enabled state is not touched in
            ' that case.
            cmd_MapResizeImages.VisibleInRibbon = False

        End If

    End Sub

End Class
