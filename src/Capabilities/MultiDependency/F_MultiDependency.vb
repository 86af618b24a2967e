' Dialog form that owns a FormAnimator bound to itself, sliding it down and up.
Namespace Capabilities.MultiDependency
Public Class F_MultiDependency
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
