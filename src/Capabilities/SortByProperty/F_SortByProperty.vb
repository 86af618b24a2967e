' Fills a drop-down with the custom property names found on the direct sub-topics of the active
' map's primary selected topic, and enables the sort button only while the drop-down holds text.
' The constructor runs the designer setup before filling the list, so the list reflects the
' selection at the moment the form is created.
Imports Mindjet.MindManager.Interop

Namespace Capabilities.SortByProperty

    Public Class F_SortByProperty
        Dim _myAnimator As New FormAnimator(Me, 
                                        FormAnimator.AnimationMethod.Slide, 
                                        FormAnimator.AnimationDirection.Down, 
                                        FormAnimator.AnimationDirection.Up, 250)

        Private Sub PopulateProperties()
            'Clear the list
            cbxPropertyList.Items.Clear()

            Dim TopicX = Connect.oMapMM.ActiveDocument.Selection.PrimaryTopic

            For Each Sub_Topic As Topic In TopicX.SubTopics
                ' Only sub-topics whose data container holds custom properties are read; the rest
                ' add nothing.
                If Sub_Topic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    For Each X_Prop As CustomProperty In Sub_Topic.DataContainer.CustomProperties.CustomPropertyCollection
                        ' The Contains check lists each name once when several sub-topics share
                        ' it; string equality is case-sensitive, so "Cost" and "cost" both appear.
                        If Not cbxPropertyList.Items.Contains(X_Prop.CustomPropertyName) Then
                            cbxPropertyList.Items.Add(X_Prop.CustomPropertyName)
                        End If
                    Next
                End If
            Next

        End Sub

        Public Sub New()

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            PopulateProperties()

        End Sub

        Private Function GoodToGo() As Boolean

            ' Any non-empty text counts as a choice; this does not check that the name exists on
            ' the topics.
            If cbxPropertyList.Text.Length > 0 Then
                Return True
            Else
                Return False
            End If

        End Function

        Private Sub cbxPropertyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPropertyList.SelectedIndexChanged
            If GoodToGo() Then
                btnSort.Enabled = True
            Else
                btnSort.Enabled = False
            End If
        End Sub
    End Class

End Namespace
