' Keeps the numbering checkbox in step with the saved SettTopicToNotesNumbering setting. The
' constructor sets the checkbox from the setting. Each later change of the checkbox writes the
' setting back and saves it straight away.
Imports Mindjet.MindManager

Namespace Controls
Public Class UcSubTopicsToNotesFrm

    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If My.Settings.SettTopicToNotesNumbering = True Then
            cbxSubTopicToNotesNumbering.CheckState = CheckState.Checked
        Else
            cbxSubTopicToNotesNumbering.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub cbxSubTopicToNotesNumbering_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSubTopicToNotesNumbering.CheckedChanged
        If cbxSubTopicToNotesNumbering.CheckState = CheckState.Checked Then
            My.Settings.SettTopicToNotesNumbering = True
        ElseIf cbxSubTopicToNotesNumbering.CheckState = CheckState.Unchecked Then
            My.Settings.SettTopicToNotesNumbering = False
        End If
        ' An indeterminate checkbox matches neither branch, so the setting keeps its old value,
        ' but it is still saved.
        My.Settings.Save()
    End Sub
End Class
End Namespace
