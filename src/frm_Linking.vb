Public Class frm_Linking

    ' Animation object for animating menus (both dropDown and popups)
    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)

    Private Sub Ts_Linking_Exit_Click(sender As Object, e As EventArgs) Handles ts_Linking_Exit.Click
        ' Any value but None closes a form shown with ShowDialog and is returned to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
