' Lets the user give a PDF location by typing a path or URL or by browsing; the browse link writes
' into txtPdfPath, so the TextChanged handler alone decides whether btnLink is enabled.
Imports Syncfusion.Windows.Forms

Namespace Capabilities.PdfLinkToPage
Public Class F_PdfLinkToPage

    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, _
                                                            FormAnimator.AnimationDirection.Down, _
                                                            FormAnimator.AnimationDirection.Up, 250)

    Private Sub txtPdfPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPdfPath.TextChanged
        ' And binds tighter than Or, so each line is one pair of a location marker and ".pdf"
        ' anywhere in the lowercased text: "C:\a.pdf" enables the button, "a.pdf" does not.
        If txtPdfPath.Text.ToLower.Contains("http://") And txtPdfPath.Text.ToLower.Contains(".pdf") Or _
            txtPdfPath.Text.ToLower.Contains("https://") And txtPdfPath.Text.ToLower.Contains(".pdf") Or _
            txtPdfPath.Text.ToLower.Contains(":\") And txtPdfPath.Text.ToLower.Contains(".pdf") Then
            Me.btnLink.Enabled = True
        Else
            Me.btnLink.Enabled = False
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim dlgOpen As New OpenFileDialog

        dlgOpen.Title = "Select PDF file"

        If dlgOpen.ShowDialog = DialogResult.OK Then
            Me.txtPdfPath.Text = dlgOpen.FileName
        Else
            ' Cancelling clears the path, which raises TextChanged and disables btnLink.
            Me.txtPdfPath.Clear()
        End If
        dlgOpen.Dispose()

    End Sub

End Class
End Namespace
