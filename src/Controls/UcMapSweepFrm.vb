' Keeps a panel of check boxes in step with a group of boolean user settings, each box mapped to
' one My.Settings entry with a matching name. The constructor copies each stored value into its
' box, and each box's CheckedChanged handler writes the new state back and saves at once, so no
' separate apply step exists. Because the Handles clauses are live once InitializeComponent has
' run, the constructor's own CheckState assignments can fire those handlers and write the same
' values back. A FormAnimator is built with this instance, a slide method and Down and Up
' directions.
Namespace Controls
Public Class UcMapSweepFrm
    ''' <summary>
    ''' Built as a field initializer, so it is created with Me before the constructor body and
    ''' InitializeComponent run.
    ''' </summary>
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If My.Settings.MsAttachments = True Then
            ' If the designer default was Unchecked, this change raises
            ' cbMsAttachments_CheckedChanged, which stores True again and calls Save, so loading
            ' writes to settings storage.
            cbMsAttachments.CheckState = CheckState.Checked
        Else
            cbMsAttachments.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsCallOuts = True Then
            cbMsCallOuts.CheckState = CheckState.Checked
        Else
            cbMsCallOuts.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsHyperlinks = True Then
            cbMsHyperlinks.CheckState = CheckState.Checked
        Else
            cbMsHyperlinks.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsIcons = True Then
            cbMsIcons.CheckState = CheckState.Checked
        Else
            cbMsIcons.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsImages = True Then
            cbMsImages.CheckState = CheckState.Checked
        Else
            cbMsImages.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsNotes = True Then
            cbMsNotes.CheckState = CheckState.Checked
        Else
            cbMsNotes.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsRelationships = True Then
            cbMsRelationships.CheckState = CheckState.Checked
        Else
            cbMsRelationships.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsResources = True Then
            cbMsResources.CheckState = CheckState.Checked
        Else
            cbMsResources.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsReviews = True Then
            cbMsReviews.CheckState = CheckState.Checked
        Else
            cbMsReviews.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsTasks = True Then
            cbMsTasks.CheckState = CheckState.Checked
        Else
            cbMsTasks.CheckState = CheckState.Unchecked
        End If
        ' Each block maps True to Checked and False to Unchecked, so a box never starts
        ' Indeterminate from this constructor.
        If My.Settings.MsBoundary = True Then
            cbMsBoundary.CheckState = CheckState.Checked
        Else
            cbMsBoundary.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsBoundary = True Then
            cbMsBoundary.CheckState = CheckState.Checked
        Else
            cbMsBoundary.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsBullets = True Then
            cbMsBullets.CheckState = CheckState.Checked
        Else
            cbMsBullets.CheckState = CheckState.Unchecked
        End If
        ' Visual Basic names are case-insensitive, so CbMsFormulas and CbMsProperties refer to the
        ' same kind of field as the lower-case cb names.
        If My.Settings.MsFormulas = True Then
            CbMsFormulas.CheckState = CheckState.Checked
        Else
            CbMsFormulas.CheckState = CheckState.Unchecked
        End If
        If My.Settings.MsProperties = True Then
            CbMsProperties.CheckState = CheckState.Checked
        Else
            CbMsProperties.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Maps the box state to the setting: Checked stores True and Unchecked stores False. An
    ''' Indeterminate state matches neither branch, so the stored value stays as it was.
    ''' </summary>
    Private Sub cbMsAttachments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsAttachments.CheckedChanged
        If cbMsAttachments.CheckState = CheckState.Checked Then
            My.Settings.MsAttachments = True
        ElseIf cbMsAttachments.CheckState = CheckState.Unchecked Then
            My.Settings.MsAttachments = False
        End If
        ' Saving on every change persists each toggle at once, so closing the panel without
        ' another step loses nothing; each click costs one settings write.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same pattern for the boundary setting; the constructor sets this box twice, and the second
    ''' assignment has the same value, so it does not raise the handler again.
    ''' </summary>
    Private Sub cbMsBoundary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsBoundary.CheckedChanged
        If cbMsBoundary.CheckState = CheckState.Checked Then
            My.Settings.MsBoundary = True
        ElseIf cbMsBoundary.CheckState = CheckState.Unchecked Then
            My.Settings.MsBoundary = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Writes the call-outs setting from its box and persists it straight away.
    ''' </summary>
    Private Sub cbMsCallOuts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsCallOuts.CheckedChanged
        If cbMsCallOuts.CheckState = CheckState.Checked Then
            My.Settings.MsCallOuts = True
        ElseIf cbMsCallOuts.CheckState = CheckState.Unchecked Then
            My.Settings.MsCallOuts = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Keeps the icons setting equal to its box; an Indeterminate state leaves the setting
    ''' unchanged but still calls Save.
    ''' </summary>
    Private Sub cbMsIcons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsIcons.CheckedChanged
        If cbMsIcons.CheckState = CheckState.Checked Then
            My.Settings.MsIcons = True
        ElseIf cbMsIcons.CheckState = CheckState.Unchecked Then
            My.Settings.MsIcons = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same two-branch mapping for the images setting, followed by an immediate save.
    ''' </summary>
    Private Sub cbMsImages_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsImages.CheckedChanged
        If cbMsImages.CheckState = CheckState.Checked Then
            My.Settings.MsImages = True
        ElseIf cbMsImages.CheckState = CheckState.Unchecked Then
            My.Settings.MsImages = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Hyperlinks handler: Checked stores True, Unchecked stores False, then the whole settings set
    ''' is saved.
    ''' </summary>
    Private Sub cbMsHyperlinks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsHyperlinks.CheckedChanged
        If cbMsHyperlinks.CheckState = CheckState.Checked Then
            My.Settings.MsHyperlinks = True
        ElseIf cbMsHyperlinks.CheckState = CheckState.Unchecked Then
            My.Settings.MsHyperlinks = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Notes handler, following the pattern of the other handlers; Save writes all current user
    ''' settings, not only this one.
    ''' </summary>
    Private Sub cbMsNotes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsNotes.CheckedChanged
        If cbMsNotes.CheckState = CheckState.Checked Then
            My.Settings.MsNotes = True
        ElseIf cbMsNotes.CheckState = CheckState.Unchecked Then
            My.Settings.MsNotes = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Relationships handler; runs when the user toggles the box and also when the constructor
    ''' changes its state.
    ''' </summary>
    Private Sub cbMsRelationships_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsRelationships.CheckedChanged
        If cbMsRelationships.CheckState = CheckState.Checked Then
            My.Settings.MsRelationships = True
        ElseIf cbMsRelationships.CheckState = CheckState.Unchecked Then
            My.Settings.MsRelationships = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Resources handler with the same write-then-save order.
    ''' </summary>
    Private Sub cbMsResources_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsResources.CheckedChanged
        If cbMsResources.CheckState = CheckState.Checked Then
            My.Settings.MsResources = True
        ElseIf cbMsResources.CheckState = CheckState.Unchecked Then
            My.Settings.MsResources = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Reviews handler; the setting is assigned before Save so the saved copy holds the new state.
    ''' </summary>
    Private Sub cbMsReviews_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsReviews.CheckedChanged
        If cbMsReviews.CheckState = CheckState.Checked Then
            My.Settings.MsReviews = True
        ElseIf cbMsReviews.CheckState = CheckState.Unchecked Then
            My.Settings.MsReviews = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Tasks handler, mirroring the box into its setting and saving.
    ''' </summary>
    Private Sub cbMsTasks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsTasks.CheckedChanged
        If cbMsTasks.CheckState = CheckState.Checked Then
            My.Settings.MsTasks = True
        ElseIf cbMsTasks.CheckState = CheckState.Unchecked Then
            My.Settings.MsTasks = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Bullets handler, following the same pattern.
    ''' </summary>
    Private Sub cbMsBullets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsBullets.CheckedChanged
        If cbMsBullets.CheckState = CheckState.Checked Then
            My.Settings.MsBullets = True
        ElseIf cbMsBullets.CheckState = CheckState.Unchecked Then
            My.Settings.MsBullets = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The method name uses a lower-case cb, but the Handles clause ties it to CbMsFormulas; the
    ''' Handles clause decides which event it handles, not the method name.
    ''' </summary>
    Private Sub cbMsFormulas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbMsFormulas.CheckedChanged
        If CbMsFormulas.CheckState = CheckState.Checked Then
            My.Settings.MsFormulas = True
        ElseIf CbMsFormulas.CheckState = CheckState.Unchecked Then
            My.Settings.MsFormulas = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Properties handler, bound through Handles to CbMsProperties like the formulas handler.
    ''' </summary>
    Private Sub cbMsProperties_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbMsProperties.CheckedChanged
        If CbMsProperties.CheckState = CheckState.Checked Then
            My.Settings.MsProperties = True
        ElseIf CbMsProperties.CheckState = CheckState.Unchecked Then
            My.Settings.MsProperties = False
        End If
        ' Final save for the properties toggle, the same step every handler in this class ends
        ' with.
        My.Settings.Save()
    End Sub
End Class
End Namespace
