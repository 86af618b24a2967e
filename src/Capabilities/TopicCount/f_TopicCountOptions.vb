' Options form for the topic count feature. The constructor copies stored user settings into the
' text boxes and check boxes. Each control's change handler then writes its value straight back to
' My.Settings and saves at once, so there is no separate apply step. The three display check boxes
' share one rule, checked in each of their handlers: when both call-out and properties are off,
' the message-box option is forced on.
Namespace Capabilities.TopicCount
Public Class f_TopicCountOptions
    ''' <summary>
    ''' The animator is created with this form as its target and set to a slide animation.
    ''' </summary>
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        '=========================================================================
        ' grab stored settings
        '=========================================================================


        txtChildren.Text = My.Settings.SettTopicCountSubTopicLabel
        txtDescendants.Text = My.Settings.SettTopicCountDescendantTopicLabel


        If My.Settings.SettTopicCountDisplayMessage = True Then
            cbxDisplayMsgBox.CheckState = CheckState.Checked
        Else
            cbxDisplayMsgBox.CheckState = CheckState.Unchecked
        End If


        If My.Settings.SettTopicCountDisplayCallOut = True Then
            cbxCallOut.CheckState = CheckState.Checked
        Else
            cbxCallOut.CheckState = CheckState.Unchecked
        End If


        If My.Settings.SettTopicCountDisplayProperties = True Then
            cbxProperties.CheckState = CheckState.Checked
        Else
            cbxProperties.CheckState = CheckState.Unchecked
        End If


        If My.Settings.SettTopicCountDefaultOn = True Then
            cbxDefault.CheckState = CheckState.Checked
        Else
            cbxDefault.CheckState = CheckState.Unchecked
        End If


        If My.Settings.SettTopicCountDescIncChild = True Then
            cbxDescendantsIncChild.CheckState = CheckState.Checked
        Else
            cbxDescendantsIncChild.CheckState = CheckState.Unchecked
        End If

        If My.Settings.SettTopicCountDefaultOn = True Then
            cbxDefault.CheckState = CheckState.Checked
        Else
            cbxDefault.CheckState = CheckState.Unchecked
        End If


    End Sub

    Private Sub txtChildren_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtChildren.TextChanged
        ' Saves on every keystroke, so a partly typed label is stored as it stands.
        My.Settings.SettTopicCountSubTopicLabel = txtChildren.Text
        My.Settings.Save()
    End Sub

    Private Sub txtDescendants_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescendants.TextChanged
        My.Settings.SettTopicCountDescendantTopicLabel = txtDescendants.Text
        My.Settings.Save()
    End Sub

    Private Sub cbxDisplayMsgBox_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbxDisplayMsgBox.CheckStateChanged
        My.Settings.SettTopicCountDisplayMessage = cbxDisplayMsgBox.Checked

        ' For example, unchecking the message box while call-out and properties are both off first
        ' stores False. The box is then re-checked, which raises this handler again, stores True
        ' and leaves the box checked.
        If cbxCallOut.Checked = False And cbxProperties.Checked = False Then
            cbxDisplayMsgBox.CheckState = CheckState.Checked
        End If

        My.Settings.Save()
    End Sub

    Private Sub cbxCallOut_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbxCallOut.CheckStateChanged
        My.Settings.SettTopicCountDisplayCallOut = cbxCallOut.Checked

        ' Unchecking call-out while properties is already off turns the message box on. Its own
        ' handler then stores DisplayMessage as True.
        If cbxCallOut.Checked = False And cbxProperties.Checked = False Then
            cbxDisplayMsgBox.CheckState = CheckState.Checked
        End If


        My.Settings.Save()
    End Sub

    Private Sub cbxProperties_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbxProperties.CheckStateChanged
        My.Settings.SettTopicCountDisplayProperties = cbxProperties.Checked

        ' Same rule as the call-out handler, raised from the properties side.
        If cbxCallOut.Checked = False And cbxProperties.Checked = False Then
            cbxDisplayMsgBox.CheckState = CheckState.Checked
        End If


        My.Settings.Save()
    End Sub

    Private Sub cbxDescendantsIncChild_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbxDescendantsIncChild.CheckStateChanged
        ' Each remaining option is independent, with no cross-checks before saving.
        My.Settings.SettTopicCountDescIncChild = cbxDescendantsIncChild.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbxDefault_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbxDefault.CheckStateChanged
        My.Settings.SettTopicCountDefaultOn = cbxDefault.Checked
        My.Settings.Save()
    End Sub

    Private Sub btnCount_Click(sender As System.Object, e As System.EventArgs) Handles btnCount.Click

    End Sub
End Class
End Namespace
