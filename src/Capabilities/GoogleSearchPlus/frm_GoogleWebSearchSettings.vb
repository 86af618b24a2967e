' Lets the user store a Google API key and custom search engine ID in the application's user
' settings. The constructor loads the saved values into two text boxes. Those boxes' change
' handlers keep the OK button enabled only while both hold text. Clicking it saves both values,
' and the link labels open web consoles or a bundled map.
Namespace Capabilities.GoogleSearchPlus
Public Class frm_GoogleWebSearchSettings
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        txtApiKey.Text = My.Settings.settGoogleApiKey
        txtCseId.Text = My.Settings.settCustomSearchEngineId
        ' The caption reads "Update" when both values were already saved, and "OK" with the button
        ' disabled otherwise.
        If txtApiKey.Text.Length > 0 And txtCseId.Text.Length > 0 Then
            btnOK.Enabled = True
            btnOK.Text = "Update"
        Else
            btnOK.Enabled = False
            btnOK.Text = "OK"
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The boxes are not checked here, because the button is disabled unless both hold text.
        My.Settings.settGoogleApiKey = txtApiKey.Text
        My.Settings.settCustomSearchEngineId = txtCseId.Text
        My.Settings.Save()
    End Sub

    Private Sub llCreateCseId_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llCreateCseId.LinkClicked
        System.Diagnostics.Process.Start("https://cse.google.com/cse/all")
    End Sub

    Private Sub llCreateApiKey_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llCreateApiKey.LinkClicked
        System.Diagnostics.Process.Start("https://console.developers.google.com/")
    End Sub

    Private Sub txtApiKey_TextChanged(sender As Object, e As EventArgs) Handles txtApiKey.TextChanged
        ' Repeats the constructor's check on every edit, so clearing the key box disables the
        ' button and resets its caption to "OK".
        If txtApiKey.Text.Length > 0 And txtCseId.Text.Length > 0 Then
            btnOK.Enabled = True
            btnOK.Text = "Update"
        Else
            btnOK.Enabled = False
            btnOK.Text = "OK"
        End If
    End Sub

    Private Sub txtCseId_TextChanged(sender As Object, e As EventArgs) Handles txtCseId.TextChanged
        ' Mirrors the key handler, and both must match the constructor's check, or the button
        ' state would depend on which box changed last.
        If txtApiKey.Text.Length > 0 And txtCseId.Text.Length > 0 Then
            btnOK.Enabled = True
            btnOK.Text = "Update"
        Else
            btnOK.Enabled = False
            btnOK.Text = "OK"
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The form is closed and disposed first, then the map is opened from the Maps folder under
        ' the application path.
        Me.Close()
        Me.Dispose()
        MAPforMindManager.Connect.OMapMm.Documents(False).Open(MAPforMindManager.Connect.str_MapAppPath & "\Maps\Google Search Plus.mmap", "", True)
    End Sub
End Class
End Namespace
