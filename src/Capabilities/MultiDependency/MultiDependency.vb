' Asks the user for a dependency type and direction through F_MultiDependency, then links topics
' in the active MindManager document. sub_MultiDependencyStart copies the dialog's choices into
' the module fields, closes the dialog, and only then calls sub_MultiDependency, which reads those
' fields. The first selected topic is the anchor, and every other selected topic gets one
' dependency with it. Calling sub_MultiDependency without the dialog uses the last stored choices.
Imports Mindjet.MindManager.Interop

Namespace Capabilities.MultiDependency
Module MultiDependency
    ''' <summary>
    ''' Stays empty until a dialog is confirmed, and an empty value matches no Case below, so no
    ''' dependency is created.
    ''' </summary>
    Private s_Type As String = String.Empty
    ''' <summary>
    ''' True makes the anchor the caller of SetDependency for each other topic; False reverses that.
    ''' </summary>
    Private bool_OneToMany As Boolean = True

    Public Sub sub_MultiDependencyStart()
        Dim frm_MulDep As New F_MultiDependency

        frm_MulDep.Location = Connect.NewFormScreenPosition(frm_MulDep)

        If frm_MulDep.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A blank combo box falls back to Start->Finish.
            If frm_MulDep.cbxDependencyType.Text.Length < 1 Then
                s_Type = "Start->Finish"
            Else
                s_Type = frm_MulDep.cbxDependencyType.Text
            End If

            bool_OneToMany = frm_MulDep.rbOneToMany.Checked
            frm_MulDep.Close()
            frm_MulDep.Dispose()

            sub_MultiDependency()
        Else
            frm_MulDep.Close()
            frm_MulDep.Dispose()
        End If
    End Sub

    Public Sub sub_MultiDependency()
        Dim doc_Current As Document = Connect.OMapMm.ActiveDocument
        Dim oSel As Selection = doc_Current.Selection
        Dim OurTopic As Topic
        Dim oParent As Topic = Nothing
        Dim first As Boolean = False
        ' Only the first Topic in the selection becomes the anchor. It is removed from the
        ' document's own selection so the loops below never link it to itself.
        For Each OurTopic In doc_Current.Selection.OfType(Of Topic)()
            If first = False Then
                oParent = OurTopic
                first = True
                oSel.Remove(oParent)
                Exit For
            End If
        Next

        ' For example, a selection of A, B, C with Finish->Start runs A.SetDependency(B) and then
        ' A.SetDependency(C).
        If bool_OneToMany = True Then
            For Each OurTopic In oSel.OfType(Of Topic)()
                ' Matching is by exact text, so any other wording creates nothing.
                Select Case s_Type
                    Case "Start->Finish"
                        oParent.SetDependency(OurTopic, MmDependencyType.MmDependencyStartToFinish)
                    Case "Finish->Start"
                        oParent.SetDependency(OurTopic, MmDependencyType.MmDependencyFinishToStart)
                    Case "Start->Start"
                        oParent.SetDependency(OurTopic, MmDependencyType.MmDependencyStartToStart)
                    Case "Finish->Finish"
                        oParent.SetDependency(OurTopic, MmDependencyType.MmDependencyFinishToFinish)
                End Select
            Next
        ElseIf bool_OneToMany = False Then
            ' Reversed: B.SetDependency(A), then C.SetDependency(A).
            For Each OurTopic In oSel.OfType(Of Topic)()
                Select Case s_Type
                    Case "Start->Finish"
                        OurTopic.SetDependency(oParent, MmDependencyType.MmDependencyStartToFinish)
                    Case "Finish->Start"
                        OurTopic.SetDependency(oParent, MmDependencyType.MmDependencyFinishToStart)
                    Case "Start->Start"
                        OurTopic.SetDependency(oParent, MmDependencyType.MmDependencyStartToStart)
                    Case "Finish->Finish"
                        OurTopic.SetDependency(oParent, MmDependencyType.MmDependencyFinishToFinish)
                End Select
            Next
        End If
    End Sub
End Module
End Namespace
