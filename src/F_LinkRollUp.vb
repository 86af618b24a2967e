' Sets up a roll-up form whose hyperlink and attachment checkboxes reflect what the primary
' selected topic's subtopics contain. Each checkbox is enabled only when some subtopic has that
' kind of item, and hyperlinks are pre-checked when both kinds exist.
Imports Mindjet.MindManager.Interop
Public Class F_LinkRollUp
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)

    Sub New()
        InitializeComponent()
        Dim mHasAttach As Boolean = False
        Dim mHasLinks As Boolean = False

        ' Needs an active document with a primary selected topic; the loop only notes whether any
        ' subtopic has a hyperlink or an attachment.
        For Each m As Topic In Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.SubTopics(False)
            If m.Hyperlinks.Count > 0 Then
                mHasLinks = True
            End If
            If m.Attachments.Count > 0 Then
                mHasAttach = True
            End If
        Next
        ' If neither kind is found, no branch runs and both checkboxes keep the states set by
        ' InitializeComponent.
        If mHasLinks = True And mHasAttach = True Then
            'Show both options
            Me.cbxAttachments.Enabled = True
            Me.cbxHyperlinks.Enabled = True
            Me.cbxAttachments.CheckState = CheckState.Unchecked
            Me.cbxHyperlinks.CheckState = CheckState.Checked
        ElseIf mHasAttach = True Then
            'Show only attachments
            Me.cbxAttachments.Enabled = True
            Me.cbxHyperlinks.Enabled = False
            Me.cbxAttachments.CheckState = CheckState.Checked
            Me.cbxHyperlinks.CheckState = CheckState.Unchecked
        ElseIf mHasLinks = True Then
            'Show only links
            Me.cbxAttachments.Enabled = False
            Me.cbxHyperlinks.Enabled = True
            Me.cbxAttachments.CheckState = CheckState.Unchecked
            Me.cbxHyperlinks.CheckState = CheckState.Checked
        End If
    End Sub
End Class
