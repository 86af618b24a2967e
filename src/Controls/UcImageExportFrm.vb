' Mirrors the saved transparent-background choice for image export in a check box: the constructor
' loads it, and each toggle writes it back and saves settings immediately.
Imports Syncfusion.Windows.Forms

Namespace Controls
Public Class UcImageExportFrm
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Sub New()
        InitializeComponent()

        If My.Settings.SettUseTransparentBackground Then
            cbxUseTransparentImages.Checked = True
        Else
            cbxUseTransparentImages.Checked = False
        End If
    End Sub

    Private Sub cbxUseTransparentImages_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxUseTransparentImages.CheckedChanged
        ' An indeterminate state matches neither branch, so the setting keeps its previous value,
        ' though Save still runs.
        If cbxUseTransparentImages.CheckState = CheckState.Checked Then
            My.Settings.SettUseTransparentBackground = True
        ElseIf cbxUseTransparentImages.CheckState = CheckState.Unchecked Then
            My.Settings.SettUseTransparentBackground = False
        End If

        My.Settings.Save()
    End Sub
End Class
End Namespace
