' Shows the custom property names of the active MindManager document's primary selected topic, and
' enables btnRename only when a property is chosen and a new name is typed. The constructor fills
' the list once; both input handlers share one readiness check; closing returns Cancel.
Imports Mindjet.MindManager.Interop
Namespace Forms
Public Class FrmPropertyRenamer

    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Private Sub PopulateProperties()
        cbxPropertyList.Items.Clear()

        Dim t As Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic
        ' With no selected topic, or a topic without custom properties, the list stays empty.
        If t IsNot Nothing AndAlso t.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            For Each cp As CustomProperty In t.DataContainer.CustomProperties.CustomPropertyCollection

                cbxPropertyList.Items.Add(cp.CustomPropertyName)

            Next
        End If

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Must run after InitializeComponent, which creates cbxPropertyList.
        Me.PopulateProperties()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Function GoodToGo() As Boolean
        ' Both texts must be non-empty: a chosen property with a blank new name gives False.
        If cbxPropertyList.Text.Length > 0 And txtNewPropertyName.Text.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub cbxPropertyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPropertyList.SelectedIndexChanged
        If GoodToGo() Then
            btnRename.Enabled = True
        Else
            btnRename.Enabled = False
        End If
    End Sub

    Private Sub txtNewPropertyName_TextChanged(sender As Object, e As EventArgs) Handles txtNewPropertyName.TextChanged
        If GoodToGo() Then
            btnRename.Enabled = True
        Else
            btnRename.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Clicked(sender As Object, e As EventArgs) Handles btnClose.Click
        ' On a modal form, setting DialogResult closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
End Namespace
