Imports Mindjet.MindManager.Interop
Imports System.ComponentModel
Imports MAPforMindManager.PublicModule
Namespace Forms
Public Class FrmTaskStartDateShift

    Dim _datCurrentDate As Date
    Dim _datPreceedingDate As Date
    Private WithEvents TopicFinder1 As Mindjet.MindManager.Interop.TopicFinder
    Dim _tsNumberOfDaysToShift As TimeSpan

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim omapmm As Mindjet.MindManager.Interop.Application = Connect.OMapMm
        With omapmm.ActiveDocument.Selection
            Dim oTopic As Mindjet.MindManager.Interop.Topic = .PrimaryTopic
            Me._datCurrentDate = oTopic.Task.StartDate
            If oTopic.IsSubTopic = True Then
                ' This must run before the picker is set below, because setting it raises
                ' ValueChanged, which checks against this date.
                Me._datPreceedingDate = FPreceedingDate(oTopic)
            End If
            Me.Label2.Text = Me._datCurrentDate.ToShortDateString
            Me.dTP1.Value = Me._datCurrentDate
        End With
    End Sub

    Public Sub ChangeDates()
        Dim omapmm As Mindjet.MindManager.Interop.Application = Connect.OMapMm
        Dim oTopic As Topic = omapmm.ActiveDocument.Selection.PrimaryTopic
        Me.TopicFinder1 = oTopic.NewTopicFinder

        Try
            With Me.TopicFinder1
                .IncludeTopicTypes = 0
                .PassCriteria = MmIteratorPassCriteria.mmIteratorPassCriteriaAll
                .IncludeHiddenTopics = False
                .Start()
                ' Waits until the finder stops, so every TopicFound has run before ChangeDates
                ' returns.
                Do While .IsRunning
                    System.Threading.Thread.SpinWait(10)
                Loop
                .Stop()

            End With
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Me.TopicFinder1 = Nothing
    End Sub

    ''' <summary>
    ''' oTopic is ByRef and is walked up the tree, so the caller's variable ends on the last topic
    ''' visited. The walk stops at a main topic and returns the default Date if no start date is
    ''' found.
    ''' </summary>
    Public Function FPreceedingDate(ByRef oTopic As Topic) As Date
        Dim datReturnDate As Date

        Try
            Do While oTopic.IsMainTopic = False
                Dim oPTopic As Topic = oTopic.ParentTopic
                If oPTopic.Task.HasStartDate Then
                    datReturnDate = oPTopic.Task.StartDate
                    Return datReturnDate
                Else
                    oTopic = oTopic.ParentTopic
                End If
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return datReturnDate
    End Function

    Private Sub dTP1_ValueChanged(sender As Object, e As System.EventArgs) Handles dTP1.ValueChanged
        ' The preceding date stays at the default Date when the topic is not a subtopic or no
        ' ancestor has a start date, so no date is refused then.
        If dTP1.Value.ToUniversalTime < Me._datPreceedingDate.ToUniversalTime Then
            dTP1.Value = _datCurrentDate
            MsgBox("The date selected is older than a preceeding Task Start Date!", MsgBoxStyle.Information, "Move Task Start Date - Earlier Date Detected")
        End If
    End Sub

    Private Sub TopicFinder1_TopicFound(ByVal foundTopic As Topic) Handles TopicFinder1.TopicFound
        ' Topics without a start date are never changed, and milestones only when the box is
        ' checked.
        If foundTopic.Task.Milestone Then
            If Me.cbxMoveMilestones.CheckState = CheckState.Checked Then
                If foundTopic.Task.HasStartDate Then
                    Dim datFoundDate As Date = foundTopic.Task.StartDate
                    datFoundDate = datFoundDate.AddDays(_tsNumberOfDaysToShift.TotalDays)
                    ' A date landing on Sunday goes back two days and one on Saturday back one, so
                    ' both end on the Friday before.
                    If datFoundDate.DayOfWeek = DayOfWeek.Sunday Then
                        datFoundDate = datFoundDate.AddDays(-2)
                    ElseIf datFoundDate.DayOfWeek = DayOfWeek.Saturday Then
                        datFoundDate = datFoundDate.AddDays(-1)
                    End If
                    foundTopic.Task.StartDate = datFoundDate
                End If
            End If
        Else
            If foundTopic.Task.HasStartDate Then
                Dim datFoundDate As Date = foundTopic.Task.StartDate
                datFoundDate = datFoundDate.AddDays(_tsNumberOfDaysToShift.TotalDays)
                If datFoundDate.DayOfWeek = DayOfWeek.Sunday Then
                    datFoundDate = datFoundDate.AddDays(-2)
                ElseIf datFoundDate.DayOfWeek = DayOfWeek.Saturday Then
                    datFoundDate = datFoundDate.AddDays(-1)
                End If
                foundTopic.Task.StartDate = datFoundDate
            End If
        End If
    End Sub

    Private Sub btnMove_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMove.Click
        Try
            ' This must be set before ChangeDates, which reads it in TopicFound. A start on the
            ' 3rd moved to the 10th gives a 7-day shift.
            _tsNumberOfDaysToShift = dTP1.Value.ToUniversalTime - _datCurrentDate.ToUniversalTime
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ChangeDates()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnClose_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

End Class
End Namespace
