''' <summary>
''' Dialog form whose settings start from the selection in Connect.OMapMm's active document. The
''' checkbox switches between using the selected topics and a manual topic count, while style index
''' 1 limits that count to 26 and warns about larger selections.
''' </summary>
Public Class F_TopicPrefix
    Dim _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        cboPrefixStyle.SelectedIndex = 1
        ' With two or more topics selected, the selection is used; with zero or one, the count
        ' starts at 1.
        If Connect.OMapMm.ActiveDocument.Selection.Count > 1 Then
            nupNumberOfTopics.Enabled = False
            cbxSelection.CheckState = CheckState.Checked
        Else
            nupNumberOfTopics.Enabled = True
            nupNumberOfTopics.Value = 1
            cbxSelection.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub cbxSelection_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbxSelection.CheckedChanged
        If cbxSelection.CheckState = CheckState.Checked Then
            nupNumberOfTopics.Enabled = False
            nupNumberOfTopics.Value = 1
        ElseIf cbxSelection.CheckState = CheckState.Unchecked Then
            nupNumberOfTopics.Enabled = True
            nupNumberOfTopics.Value = 1
        End If
    End Sub

    Private Sub nupNumberOfTopics_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nupNumberOfTopics.ValueChanged
        ' The 1 to 26 range is applied only after a value change and only for style 1.
        If cboPrefixStyle.SelectedIndex = 1 Then
            nupNumberOfTopics.Minimum = 1
            nupNumberOfTopics.Maximum = 26
        End If
    End Sub

    Private Sub cboPrefixStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrefixStyle.SelectedIndexChanged
        If cboPrefixStyle.SelectedIndex = 1 AndAlso Connect.OMapMm.ActiveDocument.Selection.Count > 26 Then
            MsgBox("You have more than 26 Topics selected. Please reduce the number of selected Topics to 26 or less.", MsgBoxStyle.Information, "MAP Notification")
        End If
    End Sub


End Class
