' Applies the dialog's numeric values straight to the topics selected in the active map document
' as each value changes, with nothing to confirm. The pixel control sets each selected topic's
' image width, and the margin control sets its top or bottom shape margins, chosen by the radio
' buttons. The close button only ends the dialog.
Imports Syncfusion.Tools.Windows
Imports Mindjet.MindManager.Interop
Imports Syncfusion.Windows.Forms
Namespace Forms
Partial Public Class FrmCustomFixedWidth
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDownPixels.ValueChanged

        Dim oSelection As Selection = Connect.OMapMm.ActiveDocument.Selection
        If oSelection.Count > 0 Then
            ' OfType skips selected objects that are not topics.
            For Each oTopic As Topic In oSelection.OfType(Of Topic)()
                ' The pixel value is scaled by 0.265, so 100 gives a width of 26.5.
                oTopic.Image.Width = CSng(System.Convert.ToDouble(Me.numUpDownPixels.Value) * 0.265)
            Next oTopic
        End If
    End Sub

    Private Sub numUpDownMargin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDownMargin.ValueChanged
        Dim dMargin As Single = System.Convert.ToSingle(Me.numUpDownMargin.Value)
        ' The one margin value is passed for all three margin arguments.
        Dim dMargin2 As Single = System.Convert.ToSingle(Me.numUpDownMargin.Value)
        Dim dMargin3 As Single = System.Convert.ToSingle(Me.numUpDownMargin.Value)
        Dim oSelection As Selection = Connect.OMapMm.ActiveDocument.Selection
        If oSelection.Count > 0 Then
            For Each oTopic As Topic In oSelection.OfType(Of Topic)()
                ' If neither radio button is checked, no margins change.
                If rbBottom.Checked Then
                    oTopic.Shape.SetBottomMargins(dMargin, dMargin2, dMargin3)
                ElseIf rbTop.Checked Then
                    oTopic.Shape.SetTopMargins(dMargin, dMargin2, dMargin3)
                End If
            Next oTopic
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' When the form is shown modally, setting DialogResult closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
End Namespace
