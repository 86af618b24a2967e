' Keeps the copy-values checkbox in step with the saved SettCopyPropertyValues setting. The
' constructor loads the setting into the box, and each change of the box writes it back and saves
' it.
Namespace Controls
Public Class UcPropertyClipboardFrm

    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()
        InitializeComponent()

        ' This runs after InitializeComponent, so cbCopyValues already exists.
        If My.Settings.SettCopyPropertyValues = False Then
            Me.cbCopyValues.CheckState = CheckState.Unchecked
        Else
            Me.cbCopyValues.CheckState = CheckState.Checked

        End If
    End Sub


    Private Sub cbCopyValues_CheckedChanged(sender As Object, e As EventArgs) Handles cbCopyValues.CheckedChanged
        If Me.cbCopyValues.Checked = True Then
            My.Settings.SettCopyPropertyValues = True
        Else
            My.Settings.SettCopyPropertyValues = False
        End If
        ' Saving on every toggle keeps the choice across restarts.
        My.Settings.Save()
    End Sub
End Class
End Namespace
