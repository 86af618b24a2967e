' Hosts the shared F_MyMapsPlusTaskPane2 form as a MindManager task pane. Initialise registers it
' by window handle with an icon and title. Deinitialise hides it and releases the COM pane, so
' Initialise must have run first, since tp_MyMapsPlusTaskPane is used without a null check.
Imports Microsoft.Office.Interop
Imports Mindjet.MindManager.Interop

Namespace Capabilities.MyMapsPlus
    Module M_MyMapsPlusTaskPane

        Public tp_MyMapsPlusTaskPane As Mindjet.MindManager.Interop.TaskPane
        Public frm_MyMapsPlusTaskPane As New F_MyMapsPlusTaskPane2

        Sub InitialiseMyMapsPlusTaskPane()

            ' CodeBase is a file URI, so its directory name keeps a "file:\" prefix, which is
            ' stripped here.
            M_Variables.s_MyMapsPlusIconPath = M_Variables.s_MyMapsPlusIconPath.Replace("file:\", "")
            tp_MyMapsPlusTaskPane = Connect.OMapMm.TaskPanes.Add(frm_MyMapsPlusTaskPane.Handle.ToInt32(), Connect.str_MapAppPath & "\Images\My_Maps_App_16.png", "MyMapsPlus", "MyMapsPlus")
            tp_MyMapsPlusTaskPane.TabVisible = True
            tp_MyMapsPlusTaskPane.Width = 310

        End Sub

        Sub DeinitialiseMyMapsPlusTaskPane()

            tp_MyMapsPlusTaskPane.Visible = False
            tp_MyMapsPlusTaskPane.TabVisible = False
            If System.Runtime.InteropServices.Marshal.IsComObject(tp_MyMapsPlusTaskPane) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(tp_MyMapsPlusTaskPane)

        End Sub

    End Module

End Namespace
