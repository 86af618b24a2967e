''' <summary>
''' Menu form for imports and exports that slides in and out through its animator, closes with an OK
''' result from its exit item, and opens the image-export drop-down on a right click.
''' </summary>
Public Class frm_ImportsExportsMenu

    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)

    Private Sub ts_ImportExport_Exit_Click(sender As Object, e As EventArgs) Handles ts_ImportExport_Exit.Click
        ' Setting DialogResult closes the form when it was shown with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ts_ImageExport_MouseDown(sender As Object, e As MouseEventArgs) Handles ts_ImageExport.MouseDown
        ' Only the right button opens the drop-down here.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ts_ImageExport.ShowDropDown()
        End If
    End Sub

    Private Sub Ts_QuickPDF_Click(sender As Object, e As EventArgs) Handles ts_QuickPDF.Click

    End Sub


End Class
