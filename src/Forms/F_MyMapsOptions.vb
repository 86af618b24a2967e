' Shows and edits the My Maps options: three checkbox flags and four sync-folder paths, one for
' each cloud storage service, all kept in My.Settings. The constructor copies the stored values
' into the controls. Each checkbox handler or folder-picker click then writes its value back and
' calls My.Settings.Save at once, so there is no separate apply step. The close button only closes
' the form.
Namespace Forms
Public Class F_MyMapsOptions

    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, _
    FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If My.Settings.settMyMapsPlusOneDrivePath.Length > 0 Then
            txbOneDriveSyncDirectory.Text = My.Settings.settMyMapsPlusOneDrivePath
        End If
        If My.Settings.settMyMapsPlusBoxPath.Length > 0 Then
            txbBoxSyncDirectory.Text = My.Settings.settMyMapsPlusBoxPath
        End If
        If My.Settings.settMyMapsPlusDropBoxPath.Length > 0 Then
            txbDropboxSyncDirectory.Text = My.Settings.settMyMapsPlusDropBoxPath
        End If
        If My.Settings.settMyMapsPlusGoogleDrivePath.Length > 0 Then
            txbGoogleDriveSyncDirectory.Text = My.Settings.settMyMapsPlusGoogleDrivePath
        End If

        ' Assigning Checked here raises CheckedChanged when the stored value differs from the
        ' designer's default. The handler then writes the same value back and saves, so loading
        ' never changes the stored flags.
        cbShowMapFilesOnly.Checked = My.Settings.settMyMapsPlusShowMindManagerFilesOnly
        cbEnhancedMode.Checked = My.Settings.settMyMapsPlusEnhancedMode
        cbShowNotifications.Checked = My.Settings.settMyMapsPlusNotifications1

    End Sub

    Private Sub cbShowMapFilesOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowMapFilesOnly.CheckedChanged
        My.Settings.settMyMapsPlusShowMindManagerFilesOnly = cbShowMapFilesOnly.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbEnhancedMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnhancedMode.CheckedChanged
        My.Settings.settMyMapsPlusEnhancedMode = cbEnhancedMode.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The picture boxes map to services in this order: 1 is Box, 2 is Dropbox, 3 is Google Drive
    ''' and 4 is OneDrive. This is not the order in which the constructor fills the text boxes.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim f As New FolderBrowserDialog
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txbBoxSyncDirectory.Text = f.SelectedPath
            My.Settings.settMyMapsPlusBoxPath = f.SelectedPath
        End If
        ' Save runs whether or not a folder was chosen. On cancel, both the text box and the
        ' stored path stay unchanged.
        My.Settings.Save()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim f As New FolderBrowserDialog
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txbDropboxSyncDirectory.Text = f.SelectedPath
            My.Settings.settMyMapsPlusDropBoxPath = f.SelectedPath
        End If
        My.Settings.Save()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim f As New FolderBrowserDialog
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txbGoogleDriveSyncDirectory.Text = f.SelectedPath
            My.Settings.settMyMapsPlusGoogleDrivePath = f.SelectedPath
        End If
        My.Settings.Save()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Dim f As New FolderBrowserDialog
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txbOneDriveSyncDirectory.Text = f.SelectedPath
            My.Settings.settMyMapsPlusOneDrivePath = f.SelectedPath
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Nothing is saved here, because every option was already saved when it changed.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cbShowNotifications_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowNotifications.CheckedChanged
        My.Settings.settMyMapsPlusNotifications1 = cbShowNotifications.Checked
        My.Settings.Save()
    End Sub
End Class
End Namespace
