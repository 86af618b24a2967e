Namespace Capabilities.HTML5Export
Module F_Html5Export

    ''' <summary>
    ''' Shows the HTML5 export progress form modally, either centred on screen or at a position near
    ''' a corner of the host rectangle.
    ''' </summary>
    Public Sub PrepHtml5Export()
        Dim frmHtml5Export As New MAPforMindManager.Capabilities.Html5Export.F_Html5ExportProgress

        frmHtml5Export.Location = Connect.NewFormScreenPosition(frmHtml5Export)

        If Connect.OMapMm.Options.LeftHandedUserInterface = False Then
            ' The form is inset 10 pixels from the top-right corner of the host rectangle, or from
            ' the top-left corner when the left-handed interface is on.
            Connect.FormScreenPosition = New Point((Connect._rect.Right - (frmHtml5Export.Width + 10)), (Connect._rect.Top + 10))
        Else
            Connect.FormScreenPosition = New Point((Connect._rect.Left + 10), (Connect._rect.Top + 10))
        End If

        If My.Settings.settDisplayFormsCenterScreen = True Then
            frmHtml5Export.StartPosition = FormStartPosition.CenterScreen
        ElseIf My.Settings.settDisplayFormsCenterScreen = False Then
            frmHtml5Export.Location = Connect.FormScreenPosition
        End If

        frmHtml5Export.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' the dialog returns.
        frmHtml5Export.Dispose()

    End Sub

End Module
End Namespace
