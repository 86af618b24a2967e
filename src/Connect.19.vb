' Applies a preset quick-task configuration, read entirely from My.Settings, to each topic in the
' active MindManager document's selection; the same handler runs for both the main and home
' quick-task commands. For each selected topic it turns the stored priority and progress codes
' into task values. It then optionally sets a start date offset from today with a duration,
' followed by effort, resources and the milestone flag. Each topic is handled inside its own Try
' block, so a failure on one topic shows a message box and processing moves on to the next
' selected topic.
Imports System.Windows.Forms
Imports Mindjet.MindManager

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region "menu procedure"
    ''' <summary>
    ''' Quick Task Settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub cMapQuickTaskMain_Click() Handles cmd_MapQuickTaskMain.Click, cmd_MapQuickTaskHome.Click
        Dim cCurrentDoc As Mindjet.MindManager.Interop.Document
        Dim cCurrentTopic, cCurrentSubTopic As Mindjet.MindManager.Interop.Topic
        ' Declared outside the loop and assigned only on a matching code, so with priority code
        ' "0" or any unlisted value it keeps its default zero value for every topic.
        Dim mmTskPriority As Mindjet.MindManager.Interop.MmTaskPriority
        ' Likewise defaults to 0, so progress codes "0" and "1" both end up writing 0 percent
        ' complete.
        Dim mmIntProgress As Integer
        ' Holds True so it can serve as the second Case value of the milestone Select below.
        Dim bolQuickTaskMilestone As Boolean = True
        ' All changes go to the document that is active in OMapMm when the command fires.
        cCurrentDoc = OMapMm.ActiveDocument

        ' OfType keeps only Topic objects from the selection, so other selected objects are
        ' skipped without error.
        For Each cCurrentTopic In cCurrentDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If cCurrentTopic.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                Try
                    ' The priority setting is a code from 0 to 9. Codes 1 to 9 map to the matching
                    ' MmTaskPriority member, and 0 leaves mmTskPriority untouched.
                    Select Case My.Settings.settQtPriority.ToString
                        Case "0"
                        Case "1"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority1
                        Case "2"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority2
                        Case "3"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority3
                        Case "4"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority4
                        Case "5"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority5
                        Case "6"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority6
                        Case "7"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority7
                        Case "8"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority8
                        Case "9"
                            mmTskPriority = Mindjet.MindManager.Interop.MmTaskPriority.mmTaskPriority9
                    End Select
                    ' Progress codes map to fixed percentages, not even steps. For example, code
                    ' "4" gives 35 and code "9" gives 100, and the result is written to
                    ' Task.Complete below.
                    Select Case My.Settings.settQtProgress.ToString
                        Case "0"
                        Case "1"
                            mmIntProgress = 0
                        Case "2"
                            mmIntProgress = 10
                        Case "3"
                            mmIntProgress = 25
                        Case "4"
                            mmIntProgress = 35
                        Case "5"
                            mmIntProgress = 50
                        Case "6"
                            mmIntProgress = 65
                        Case "7"
                            mmIntProgress = 75
                        Case "8"
                            mmIntProgress = 90
                        Case "9"
                            mmIntProgress = 100
                    End Select
                    With cCurrentTopic
                        ' Priority and completion are written for every selected topic, even when
                        ' both codes are 0.
                        .Task.Priority = mmTskPriority
                        .Task.Complete = mmIntProgress

                        ' Start date and duration are applied only when a positive duration is
                        ' stored. With 0, any start date and duration already on the topic remain.
                        If My.Settings.settQtDuration > 0 Then
                            ' Unit names are matched in English, French and German. For example,
                            ' settQtStartDateInteger 2 with "Week" gives today plus 14 days, and
                            ' with "Month" gives today plus two calendar months. An unmatched unit
                            ' leaves the start date unchanged.
                            Select Case My.Settings.settQtStartDateDuration
                                Case "Day", "Jour", "Tag"
                                    .Task.StartDate = Date.Today.AddDays(My.Settings.settQtStartDateInteger)
                                Case "Week", "Semaine", "Woche"
                                    .Task.StartDate = Date.Today.AddDays(My.Settings.settQtStartDateInteger * 7)
                                Case "Month", "Mois", "Monat"
                                    .Task.StartDate = Date.Today.AddMonths(My.Settings.settQtStartDateInteger)
                            End Select

                            ' SetDuration receives the unit and amount, and DurationUnit is then
                            ' set to the same unit. An unrecognised unit string skips both,
                            ' leaving the duration as it was.
                            Select Case My.Settings.settQtDurrationUnit
                                Case "Minute(s)", "Minute(n)"
                                    .Task.SetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute, My.Settings.settQtDuration)
                                    .Task.DurationUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute
                                Case "Hour(s)", "Heure(s)", "Stunde(n)"
                                    .Task.SetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitHour, My.Settings.settQtDuration)
                                    .Task.DurationUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitHour
                                Case "Workday(s)", "Journée(s)", "Arbeitstag(s)"
                                    .Task.SetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitDay, My.Settings.settQtDuration)
                                    .Task.DurationUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitDay
                                Case "Week(s)", "Semaine(s)", "Woche(n)"
                                    .Task.SetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitWeek, My.Settings.settQtDuration)
                                    .Task.DurationUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitWeek
                                Case "Month(s)", "Mois(s)", "Monat(e)"
                                    .Task.SetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMonth, My.Settings.settQtDuration)
                                    .Task.DurationUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMonth
                            End Select
                        End If

                        ' Effort follows the same pattern as duration but has its own amount and
                        ' unit settings and no start date.
                        If My.Settings.settQtEffortDuration > 0 Then
                            Select Case My.Settings.settQtEffortDurrationUnit
                                Case "Minute(s)", "Minute(n)"
                                    .Task.SetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute, My.Settings.settQtEffortDuration)
                                    .Task.EffortUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute
                                Case "Hour(s)", "Heure(s)", "Stunde(n)"
                                    .Task.SetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitHour, My.Settings.settQtEffortDuration)
                                    .Task.EffortUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitHour
                                Case "Workday(s)", "Journée(s)", "Arbeitstag(s)"
                                    .Task.SetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitDay, My.Settings.settQtEffortDuration)
                                    .Task.EffortUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitDay
                                Case "Week(s)", "Semaine(s)", "Woche(n)"
                                    .Task.SetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitWeek, My.Settings.settQtEffortDuration)
                                    .Task.EffortUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitWeek
                                Case "Month(s)", "Mois(s)", "Monat(e)"
                                    .Task.SetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMonth, My.Settings.settQtEffortDuration)
                                    .Task.EffortUnit = Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMonth
                            End Select
                        End If

                        ' An empty resources string leaves the topic's existing resources in place
                        ' instead of clearing them.
                        Select Case My.Settings.settQtResources
                            Case ""
                            Case Else
                                .Task.Resources = My.Settings.settQtResources
                        End Select
                        ' False clears the milestone flag, and True matches the second case
                        ' through bolQuickTaskMilestone, so the flag is always written one way or
                        ' the other.
                        Select Case My.Settings.settQtMilestone
                            Case Is = False
                                .Task.Milestone = False
                            Case bolQuickTaskMilestone
                                .Task.Milestone = True
                        End Select
                    End With
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next

    End Sub
#End Region
End Class
