' Form for the topic duplicator, which slides down when shown and up when hidden.
Option Explicit On
Namespace Capabilities.TopicDuplicator
Public Class f_TopicDuplicator
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

End Class
End Namespace
