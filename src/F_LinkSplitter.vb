''' <summary>
''' Sets up a dialog whose two check boxes choose between hyperlinks and attachments, based on the
''' primary topic of the current map selection. The constructor compares both counts against zero
''' and enables only the boxes whose kind exists, pre-checking one so the form opens with a usable
''' choice.
''' </summary>
Public Class F_LinkSplitter
    ''' <summary>
    ''' Animator bound to this form, sliding it in one direction and back in the other.
    ''' </summary>
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Hyperlinks.Count > 0 And Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Attachments.Count > 0 Then
            ' When the topic has both kinds, both boxes are usable and hyperlinks are preselected;
            ' for example, 2 hyperlinks and 1 attachment leaves only Hyperlinks checked.
            Me.cbxAttachments.Enabled = True
            Me.cbxHyperlinks.Enabled = True
            Me.cbxAttachments.CheckState = CheckState.Unchecked
            Me.cbxHyperlinks.CheckState = CheckState.Checked
            Exit Sub
        ElseIf Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Hyperlinks.Count > 0 And Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Attachments.Count = 0 Then
            Me.cbxAttachments.Enabled = False
            Me.cbxHyperlinks.Enabled = True
            Me.cbxAttachments.CheckState = CheckState.Unchecked
            Me.cbxHyperlinks.CheckState = CheckState.Checked
            Exit Sub
        ElseIf Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Hyperlinks.Count = 0 And Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Attachments.Count > 0 Then
            ' With attachments only, the hyperlink box is disabled and the attachment box becomes
            ' the checked choice.
            Me.cbxAttachments.Enabled = True
            Me.cbxHyperlinks.Enabled = False
            Me.cbxAttachments.CheckState = CheckState.Checked
            Me.cbxHyperlinks.CheckState = CheckState.Unchecked
        Else
            ' A topic with neither hyperlinks nor attachments gets both boxes disabled and
            ' unchecked.
            Me.cbxAttachments.Enabled = False
            Me.cbxHyperlinks.Enabled = False
            Me.cbxAttachments.CheckState = CheckState.Unchecked
            Me.cbxHyperlinks.CheckState = CheckState.Unchecked
        End If

    End Sub
End Class
