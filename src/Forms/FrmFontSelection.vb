' Dialog form that is closed with an OK result from its close button, with a FormAnimator created
' alongside it.
Option Explicit On
Imports Syncfusion.Windows.Forms


Namespace Forms
Public Class FrmFontSelection

    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Private Sub btnClose_Clicked(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Setting DialogResult on a modal form closes it, so the caller's ShowDialog returns OK.
        DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
