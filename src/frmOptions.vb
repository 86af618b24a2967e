' Dialog whose two buttons close it with a result that the ShowDialog caller can read: OK from
' btnSendTo and Cancel from btnClose.
Imports System

Public Class frmOptions
    Dim _myAnimator As New FormAnimator(Me, _
        FormAnimator.AnimationMethod.Slide, _
        FormAnimator.AnimationDirection.Down, _
        FormAnimator.AnimationDirection.Up, 250)

    Private Sub btnClose_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' On a modal form, assigning DialogResult by itself closes the form, so no Close call is
        ' needed.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSendTo_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTo.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
