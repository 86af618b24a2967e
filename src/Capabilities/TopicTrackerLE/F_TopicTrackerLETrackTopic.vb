' A small form that shows the topic tracker folder setting in a text box and saves each edit to
' the settings at once. The form slides in and out using a 250 animation duration.
Imports Syncfusion.Windows.Forms

Namespace Capabilities.TopicTrackerLE
Public Class F_TopicTrackerLETrackTopic
    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TextBox1.Text = My.Settings.SettTopicTrackerLEFolder.ToString

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Settings.Save runs on every keystroke.
        My.Settings.SettTopicTrackerLEFolder = Me.TextBox1.Text.ToString
        My.Settings.Save()
    End Sub

End Class
End Namespace
