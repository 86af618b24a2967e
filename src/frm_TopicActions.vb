' A tool form that hands itself to a FormAnimator, closes with an OK result from its exit item,
' and opens two items' dropdowns on right click.
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json.Linq
Imports ExpTreeLib
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Drawing.Color
Imports PdfSharp.Fonts
Imports System.Windows.Forms

Public Class frm_TopicActions
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, _
             FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)

    Private Sub ts_TopicActionss_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_TopicActions_Exit.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub ts_CombineSubTopics_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ts_CombineSubTopics.MouseDown
        ' Only a right click opens the dropdown here; other buttons get the item's default
        ' handling.
        If e.Button = Windows.Forms.MouseButtons.Right Then ts_CombineSubTopics.ShowDropDown()

    End Sub

    Private Sub ts_QuickSort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ts_QuickSort.MouseDown
        ' Same right-click rule as the combine item.
        If e.Button = Windows.Forms.MouseButtons.Right Then ts_QuickSort.ShowDropDown()

    End Sub

End Class
