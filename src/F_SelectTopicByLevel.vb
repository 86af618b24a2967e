' Shows a form with a slide animator whose level selector spans level 1 to the deepest topic level
' in the active map.
Imports System.Windows.Forms

Public Class F_SelectTopicByLevel
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        Dim oActiveDocument As Mindjet.MindManager.Interop.Document = Connect.OMapMm.ActiveDocument
        Dim iMinLevel As Integer = 1
        Dim iMaxLevel As Integer = 0

        ' The loop scans every topic and keeps the largest Level, which becomes the selector's
        ' upper bound.
        For Each oTopic As Mindjet.MindManager.Interop.Topic In oActiveDocument.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics)
            If iMaxLevel < oTopic.Level Then
                iMaxLevel = oTopic.Level
            End If
        Next

        nLevel.Minimum = iMinLevel
        nLevel.Maximum = iMaxLevel

    End Sub
End Class
