Imports Mindjet

Namespace Capabilities.FilterByProperty
''' <summary>
''' The list is built once, in the constructor, from the document active at that moment, so later
''' changes to the map are not reflected.
''' </summary>
Public Class F_FilterByProperty

    ' Object used for animations
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, _
                                         FormAnimator.AnimationDirection.Up, 250)

    Private Sub PopulateProperties()

        ' Clear the combo box items list
        cbxPropertyList.Items.Clear()

        ' Get the the active document
        Dim MyDocument As MindManager.Interop.Document
        MyDocument = Connect.OMapMm.ActiveDocument

        ' Get the primary topic of the selection
        Dim MyTopic As MindManager.Interop.Topic
        MyTopic = MyDocument.Selection.PrimaryTopic

        ' Topic
        Dim Topic_SelectedTopic As MindManager.Interop.Topic

        ' Custom Property
        Dim Custom_Prop As MindManager.Interop.CustomProperty

        ' For each topic in the active document...
        For Each Topic_SelectedTopic In MyDocument.Range(MindManager.Interop.MmRange.mmRangeAllTopics, False)

            ' If this topic has a data container it will have custom properties...
            If Topic_SelectedTopic.DataContainer.DataContainerType = MindManager.Interop.MmDataContainerType. _
                                    mmDataContainerTypeCustomProperties Then
                For Each Custom_Prop In Topic_SelectedTopic.DataContainer.CustomProperties.CustomPropertyCollection
                    ' Items.Contains keeps each property name once, however many topics carry it.
                    If Not cbxPropertyList.Items.Contains(Custom_Prop.CustomPropertyName) Then
                        cbxPropertyList.Items.Add(Custom_Prop.CustomPropertyName)
                    End If
                Next
            End If
        Next
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cbxIgnoreCase.Checked = bool_FilterByPropertyIgnoreCase
        Call PopulateProperties()

    End Sub

    Private Function GoodToGo() As Boolean

        If cbxPropertyList.Text.Length > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' The Filter button starts disabled, and this handler is the only place it is enabled.
    ''' </summary>
    Private Sub cbxPropertyList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxPropertyList.SelectedIndexChanged
        If GoodToGo() = True Then
            btnFilter.Enabled = True
        Else
            btnFilter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The flag lives in the module, so it outlives this dialog and changes only when the box is
    ''' toggled; Indeterminate leaves it as it was.
    ''' </summary>
    Private Sub cbxIgnoreCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxIgnoreCase.CheckedChanged
        If cbxIgnoreCase.CheckState = CheckState.Checked Then
            bool_FilterByPropertyIgnoreCase = True
        ElseIf cbxIgnoreCase.CheckState = CheckState.Unchecked Then
            bool_FilterByPropertyIgnoreCase = False
        End If

    End Sub

End Class
End Namespace
