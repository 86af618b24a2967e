''' <summary>
''' Navigation menu form that animates itself with a FormAnimator, closes with an OK result from its
''' exit item, and also opens the drop-downs of its home-topic and map-tracker items on a
''' right-click.
''' </summary>
Public Class frm_NavigationMenu
    ''' <summary>
    ''' The animator is built with this form, a slide method, Down and Up directions and 200.
    ''' </summary>
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)


    Private Sub ts_Navigation_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_Navigation_Exit.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to
        ' the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ts_Navigation_HomeTopic_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ts_Navigation_HomeTopic.MouseDown

        ' Other buttons are ignored here, so a right-click opens the item's drop-down as well.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Me.ts_Navigation_HomeTopic.ShowDropDown()
        End If

    End Sub

    Private Sub Ts_Navigation_MapTracker_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ts_Navigation_MapTracker.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Me.ts_Navigation_MapTracker.ShowDropDown()
        End If

    End Sub


End Class
