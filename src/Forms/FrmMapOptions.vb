' An options dialog for the map's user details and display behaviour. The constructor loads name,
' email and the left-handed layout from Connect.OMapMm.Options, and several flags from
' My.Settings, into the controls. Most checkboxes write and save My.Settings as soon as they
' change. Name and email are written only by Update, which closes with OK. Close returns Cancel
' but does not undo settings or the left-handed option already applied by the checkbox handlers.
Imports System.ComponentModel
Imports ExpTreeLib
Imports System.Windows.Forms.ComponentModel.Com2Interop


Namespace Forms
Public Class FrmMapOptions
    ' Member _myAnimator will animate the form
    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Private Sub btnClose_Clicked(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TextBox1.Text = Connect.OMapMm.Options.UserName
        TextBox2.Text = Connect.OMapMm.Options.UserEmail
        ' The handlers are wired by InitializeComponent, so any check state set here that differs
        ' from the designer default raises its CheckedChanged handler, which saves the same value
        ' again.
        If Connect.OMapMm.Options.LeftHandedUserInterface = True Then
            cbUseLeftHandInterface.CheckState = CheckState.Checked
        Else
            cbUseLeftHandInterface.CheckState = CheckState.Unchecked
        End If
        If My.Settings.settDisplayFormsCenterScreen = True Then
            cbDisplayFormsInCenterScreen.CheckState = CheckState.Checked
        ElseIf My.Settings.settDisplayFormsCenterScreen = False Then
            cbDisplayFormsInCenterScreen.CheckState = CheckState.Unchecked
        End If
        cbxSmartForms.Checked = My.Settings.settUseSmartForms
        cbEnableDualRibbons.Checked = My.Settings.settDualRibbonEnabled
        cbEnableCheckForUpdatesDialog.Checked = My.Settings.settCheckForUpdates
        cbEnabledTopicChangeReviewLog.Checked = My.Settings.settLogTopicChnageToReview
    End Sub

    Private Sub btnUpdate_Clicked(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Connect.OMapMm.Options.UserName = TextBox1.Text
        Connect.OMapMm.Options.UserEmail = TextBox2.Text
        ' This box is not loaded in the constructor, so it starts at its designer state; only when
        ' it is checked do the name and email also go into the active document's properties.
        If cbUseUsernameForCurrentMap.CheckState = CheckState.Checked Then
            Connect.OMapMm.ActiveDocument.Properties.AuthorName = TextBox1.Text
            Connect.OMapMm.ActiveDocument.Properties.EmailAddress = TextBox2.Text
        End If
        ' The checkbox handler has already applied this value, so this step only writes it again.
        If cbUseLeftHandInterface.CheckState = CheckState.Checked Then
            Connect.OMapMm.Options.LeftHandedUserInterface = True
        Else : Connect.OMapMm.Options.LeftHandedUserInterface = False
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Center-screen and smart-forms are mutually exclusive: checking this clears the smart-forms
    ''' setting and its box. Clearing that box raises its own handler, which saves False. Unchecking
    ''' leaves smart forms off, so both can be off.
    ''' </summary>
    Private Sub cbDisplayFormsInCenterScreen_CheckedChanged(sender As Object, e As EventArgs) Handles cbDisplayFormsInCenterScreen.CheckedChanged
        If cbDisplayFormsInCenterScreen.CheckState = CheckState.Checked Then
            My.Settings.settDisplayFormsCenterScreen = True
            My.Settings.settUseSmartForms = False
            cbxSmartForms.Checked = False
        ElseIf cbDisplayFormsInCenterScreen.CheckState = CheckState.Unchecked Then
            My.Settings.settDisplayFormsCenterScreen = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub cbEnableDualRibbons_CheckedChanged(sender As Object, e As EventArgs) Handles cbEnableDualRibbons.CheckedChanged
        My.Settings.settDualRibbonEnabled = cbEnableDualRibbons.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbEnableCheckForUpdatesDialog_CheckedChanged(sender As Object, e As EventArgs) Handles cbEnableCheckForUpdatesDialog.CheckedChanged
        My.Settings.settCheckForUpdates = cbEnableCheckForUpdatesDialog.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Applied to the live options at once, not stored in My.Settings.
    ''' </summary>
    Private Sub CbUseLeftHandInterface_CheckedChanged(sender As Object, e As EventArgs) Handles cbUseLeftHandInterface.CheckedChanged
        If cbUseLeftHandInterface.Checked = True Then
            Connect.OMapMm.Options.LeftHandedUserInterface = True
        Else: Connect.OMapMm.Options.LeftHandedUserInterface = False
        End If
    End Sub

    Private Sub CbxSmartForms_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSmartForms.CheckedChanged

        ' This mirrors the center-screen handler: checking it clears the center-screen setting and
        ' box, while unchecking enables neither.
        If cbxSmartForms.Checked = True Then
            My.Settings.settUseSmartForms = True
            My.Settings.settDisplayFormsCenterScreen = False
            cbDisplayFormsInCenterScreen.Checked = False
        ElseIf cbxSmartForms.Checked = False Then
            My.Settings.settUseSmartForms = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub CbEnabledTopicChangeReviewLog_CheckedChanged(sender As Object, e As EventArgs) Handles cbEnabledTopicChangeReviewLog.CheckedChanged
        My.Settings.settLogTopicChnageToReview = cbEnabledTopicChangeReviewLog.Checked
        My.Settings.Save()
    End Sub
End Class

End Namespace
