' Creates the add-in's own task pane around a form's window and removes it again. InitMap2TaskPane
' must run before DeinitMap2TaskPane, which releases the COM pane object.
Namespace Modules
Module MTaskPaneMap2
    Public TpMap2 As Mindjet.MindManager.Interop.TaskPane

    Public FrmTaskPaneMap2 As New Forms.FrmTaskPaneMap2

    Sub InitMap2TaskPane()
        TpMap2 = Connect.OMapMm.TaskPanes.Add(FrmTaskPaneMap2.Handle.ToInt32, Connect.str_MapAppPath & "\Images\BW_About_32.png", "MAP - Commands && Settings", "MAP")
        TpMap2.TabVisible = True
        TpMap2.Width = 310

        ' On host major versions 20 and above, the button to configure task panes is disabled and
        ' hidden.
        If CInt(Utilities.f_GetRunningHostVersionMajor()) > 19 Then
            FrmTaskPaneMap2.btnConfigureTaskPanes.Enabled = False
            FrmTaskPaneMap2.btnConfigureTaskPanes.Visible = False
        End If

    End Sub

    Sub DeinitMap2TaskPane()
        TpMap2.Visible = False
        TpMap2.TabVisible = False
        If System.Runtime.InteropServices.Marshal.IsComObject(TpMap2) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(TpMap2)
    End Sub

End Module
End Namespace
