' Hides itself when its picture is clicked, and one button toggles between maximized and normal
' size while its image changes to match.
Namespace Forms

Public Class FrmMapPreview

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding rather than closing leaves the form undisposed, so it can be shown again.
        Me.Hide()
    End Sub

    Private Sub btnMaxWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMaxWindow.Click
        ' A minimized window matches neither branch, so a click then does nothing.
        If WindowState = 0 Then 'Windowstate = 0 -> Normal
            Me.WindowState = FormWindowState.Maximized
            Me.btnMaxWindow.BackgroundImage = My.Resources.NormalWindow
        ElseIf WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.btnMaxWindow.BackgroundImage = My.Resources.MaxWindow
        End If
    End Sub

End Class
End Namespace
