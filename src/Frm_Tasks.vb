' Tasks window that slides down when shown and up when hidden, closes with an OK result, and opens
' its quick-task drop-down on a right click.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class frm_Tasks

    'Test Animator
    Private _myAnimator As FormAnimator

    Public Sub New()
        _myAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)

        ' This call is required by the designer.
        InitializeComponent()
    End Sub


    Private Sub ts_Tasks_Exit_Click(sender As Object, e As EventArgs) Handles ts_Tasks_Exit.Click
        ' Setting DialogResult on a modally shown form closes it.
        Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub ts_QuickTask_MouseDown(sender As Object, e As MouseEventArgs) Handles ts_QuickTask.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-button press also opens the drop-down.
            ts_QuickTask.ShowDropDown()
        End If
    End Sub
End Class
