Public Class frm_MapActions
    ''' <summary>
    ''' Created together with the form and handed this instance, so the slide animation is set up
    ''' before the form is shown.
    ''' </summary>
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)
    Private Sub Ts_MapActions_Exit_Click(sender As Object, e As EventArgs) Handles ts_MapActions_Exit.Click
        ' Setting DialogResult closes a modally shown form and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Ts_MapSweep_MouseDown(sender As Object, e As MouseEventArgs) Handles ts_MapSweep.MouseDown

        ' A right click opens the sweep item's drop-down by code.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ts_MapSweep.ShowDropDown()
        End If
    End Sub
End Class
