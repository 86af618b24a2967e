' Lets the user pick a target folder and extraction options for images and icons, and writes each
' choice to application settings as soon as it changes. The constructor loads the saved values
' into the controls. Those assignments can fire the change handlers, which save the same values
' back. The extract button is enabled only while the path text names an existing directory.
Namespace Capabilities.ImageExtractor
Public Class F_ImageExtractor
    'this will hold our reference to our animator
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    ''' <summary>
    ''' Only OK stores the path. Setting the text fires TextChanged, which decides whether
    ''' extraction is allowed. The dialog is disposed on both branches.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim fbd As New Windows.Forms.FolderBrowserDialog

        Select Case fbd.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                txtPathToExtract.Text = fbd.SelectedPath
                My.Settings.SettImgExtractorPath = txtPathToExtract.Text
                My.Settings.Save()
                fbd.Dispose()
            Case Else
                fbd.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so it can run once for each button whose state
    ''' changes. Each run writes and saves the current state of all three.
    ''' </summary>
    Private Sub rbImages_CheckChanged(sender As Object, e As EventArgs) Handles rbIcons.CheckChanged, rbImages.CheckChanged, rbBoth.CheckChanged
        My.Settings.SettImgExtractorIncludeImages = rbImages.Checked
        My.Settings.SettImgExtractorIncludeIcons = rbIcons.Checked
        My.Settings.SettImgExtractorIncludeBoth = rbBoth.Checked
        My.Settings.Save()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim includeImages As Boolean = My.Settings.SettImgExtractorIncludeImages
        Dim includeIcons As Boolean = My.Settings.SettImgExtractorIncludeIcons
        Dim includeBoth As Boolean = My.Settings.SettImgExtractorIncludeBoth
        rbImages.Checked = includeImages
        ' Each assignment can raise CheckChanged, which rewrites all three settings, so the saved
        ' values are read first.
        rbIcons.Checked = includeIcons
        rbBoth.Checked = includeBoth

        ' Setting CheckState can raise CheckStateChanged, which saves the same value back.
        If My.Settings.SettImgExtractorClearDirectory = True Then
            cbxDeleteExisting.CheckState = Windows.Forms.CheckState.Checked
        ElseIf My.Settings.SettImgExtractorClearDirectory = False Then
            cbxDeleteExisting.CheckState = Windows.Forms.CheckState.Unchecked
        End If

        If My.Settings.SettImgExtractorOpenFolderOnExtraction = True Then
            cbxOpenOnExtraction.CheckState = Windows.Forms.CheckState.Checked
        ElseIf My.Settings.SettImgExtractorOpenFolderOnExtraction = False Then
            cbxOpenOnExtraction.CheckState = Windows.Forms.CheckState.Unchecked
        End If

        ' If this changes the text, TextChanged checks the restored path and enables or disables
        ' the extract button.
        txtPathToExtract.Text = My.Settings.SettImgExtractorPath
    End Sub

    Private Sub txtPathToExtract_TextChanged(sender As Object, e As EventArgs) Handles txtPathToExtract.TextChanged
        ' This runs on every edit. Directory.Exists returns False for an empty or malformed path,
        ' so the button stays disabled.
        If System.IO.Directory.Exists(txtPathToExtract.Text) Then
            btnExtract.Enabled = True
        Else
            btnExtract.Enabled = False
        End If
    End Sub

    Private Sub cbxDeleteExisting_CheckStateChanged(sender As Object, e As EventArgs) Handles cbxDeleteExisting.CheckStateChanged
        ' An Indeterminate state matches neither branch and leaves the setting unchanged, although
        ' Save still runs.
        If cbxDeleteExisting.CheckState = CheckState.Checked Then
            My.Settings.SettImgExtractorClearDirectory = True
        ElseIf cbxDeleteExisting.CheckState = CheckState.Unchecked Then
            My.Settings.SettImgExtractorClearDirectory = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub cbxOpenOnExtraction_CheckStateChanged(sender As Object, e As EventArgs) Handles cbxOpenOnExtraction.CheckStateChanged
        ' This follows the same pattern as the delete-existing checkbox, so Indeterminate leaves
        ' the stored value as it was.
        If cbxOpenOnExtraction.CheckState = CheckState.Checked Then
            My.Settings.SettImgExtractorOpenFolderOnExtraction = True
        ElseIf cbxOpenOnExtraction.CheckState = CheckState.Unchecked Then
            My.Settings.SettImgExtractorOpenFolderOnExtraction = False
        End If
        My.Settings.Save()
    End Sub
End Class
End Namespace
