' Edits the saved target height and width for resizing topic images, plus an aspect lock that
' fixes one of the two. The constructor copies the settings into the checkboxes and text boxes.
' Because the checkbox handlers are already wired, setting a box there runs its handler, which
' disables the other dimension's text box. Lock changes are saved at once, while typed sizes are
' saved only when Close is pressed.
Namespace Controls
Public Class UcResizeTopicImagesFrm

    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' If both locks were saved as set, height wins: its handler clears the width lock in
        ' settings before the width setting is read below.
        If My.Settings.settImageResizeHeightLocked = True Then
            cbxAspectLockHeight.CheckState = CheckState.Checked
        Else
            cbxAspectLockHeight.CheckState = CheckState.Unchecked
        End If

        If My.Settings.settImageResizeWidthLocked = True Then
            cbxAspectLockWidth.CheckState = CheckState.Checked
        Else
            cbxAspectLockWidth.CheckState = CheckState.Unchecked
        End If

        ' Add any initialization after the InitializeComponent() call.
        txtResizeHeight.Text = My.Settings.ResizeImageHeight
        txtResizeWidth.Text = My.Settings.ResizeImageWidth
    End Sub


    Private Sub cbxAspectLockHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAspectLockHeight.CheckedChanged
        If cbxAspectLockHeight.CheckState = CheckState.Checked Then
            ' Unchecking the width box first runs its handler, which clears both lock settings.
            ' The settings writes below must come after it, or the height lock would be lost.
            cbxAspectLockWidth.CheckState = CheckState.Unchecked
            txtResizeWidth.Enabled = False
            My.Settings.settImageResizeHeightLocked = True
            My.Settings.settImageResizeWidthLocked = False
            My.Settings.Save()
        ElseIf cbxAspectLockHeight.CheckState = CheckState.Unchecked Then
            txtResizeWidth.Enabled = True
            My.Settings.settImageResizeHeightLocked = False
            My.Settings.settImageResizeWidthLocked = False
            My.Settings.Save()
        End If
    End Sub


    Private Sub cbxAspectLockWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAspectLockWidth.CheckedChanged
        If cbxAspectLockWidth.CheckState = CheckState.Checked Then
            ' Same order as the height handler: the cascade from unchecking height runs before the
            ' width lock is stored.
            cbxAspectLockHeight.CheckState = CheckState.Unchecked
            txtResizeHeight.Enabled = False
            My.Settings.settImageResizeHeightLocked = False
            My.Settings.settImageResizeWidthLocked = True
            My.Settings.Save()
        ElseIf cbxAspectLockWidth.CheckState = CheckState.Unchecked Then
            txtResizeHeight.Enabled = True
            My.Settings.settImageResizeHeightLocked = False
            My.Settings.settImageResizeWidthLocked = False
            My.Settings.Save()
        End If
    End Sub

    Private Sub btnClose_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' A box left empty or holding text that is not a number keeps its saved size.
        If IsNumeric(txtResizeHeight.Text) Then My.Settings.ResizeImageHeight = CType(txtResizeHeight.Text, Single)
        If IsNumeric(txtResizeWidth.Text) Then My.Settings.ResizeImageWidth = CType(txtResizeWidth.Text, Single)
        My.Settings.Save()
        ' Setting DialogResult closes a modally shown form and reports OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
End Namespace
