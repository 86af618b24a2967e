' Manages the right-click control strips and commands that MindManager shows on tracked topics.
' InitialiseTopicTrackerLEControlStrips registers a connected strip and a disconnected strip, each
' with its own command, and creates four shared commands that fill both strips' context menus. The
' click handlers read the TTLE custom attributes stored on the selected topic under
' uri_TopicTrackerLE, then pass control to M_TopicTrackerLE or open a form.
' DeInintialiseTopicTrackerLEControlStrips reverses the setup using the same strip type names.
' Topics in M_TopicTrackerLE attach and detach those names.
Imports MAPforMindManager.Capabilities.TopicTrackerLE.M_TopicTrackerLE
Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Namespace Capabilities.TopicTrackerLE
Module M_TopicTrackeLEControlStrips
    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to these objects once they are assigned. They
    ''' stay Nothing until InitialiseTopicTrackerLEControlStrips runs.
    ''' </summary>
    Public WithEvents cs_RefreshTrackedTopic As ControlStripType
    Public WithEvents cmd_RefreshTrackedTopic As Command
    Public WithEvents cs_RefreshTrackedTopicDisconnected As ControlStripType
    Public WithEvents cmd_RefreshTrackedTopicDisconnected As Command
    Public WithEvents cmd_OpenSourceMap As Command
    Public WithEvents cmd_ClearTrackedTopic As Command
    Public WithEvents cmd_UpdateContext As Command
    Public WithEvents cmd_UpdateMap As Command

    ''' <summary>
    ''' The host calls UpdateState handlers through ByRef parameters. Each one here always reports
    ''' the command as enabled and leaves the checked state untouched.
    ''' </summary>
    Sub cmd_RefreshTrackedTopic_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_RefreshTrackedTopic.UpdateState
        enabled = True
    End Sub
    ''' <summary>
    ''' Clicking a strip shows its context menu because ShowContextMenuOnClick is set during
    ''' initialisation. The work is done by the menu's commands.
    ''' </summary>
    Sub cmd_RefreshTrackedTopic_Click() Handles cmd_RefreshTrackedTopic.Click
    End Sub

    Sub cmd_RefreshTrackedTopicDisconnected_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_RefreshTrackedTopicDisconnected.UpdateState
        enabled = True
    End Sub
    Sub cmd_RefreshTrackedTopicDisconnected_Click() Handles cmd_RefreshTrackedTopicDisconnected.Click

    End Sub


    Sub cmd_UpdateContext_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_UpdateContext.UpdateState
        enabled = True
        ' The caption is rebuilt every time the host queries state, so the menu shows the selected
        ' topic's stored TTLELastUpdateDate in brackets. For example, a topic updated at noon
        ' would read "Update Topic: (<that date and time>)".
        cmd_UpdateContext.Caption = "Update Topic: (" & OMapMm.ActiveDocument.Selection.PrimaryTopic.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLELastUpdateDate") & ")"
    End Sub
    Sub cmd_UpdateContext_Click() Handles cmd_UpdateContext.Click
        ' Refreshes only the primary selected topic from its source map. Strip swapping and
        ' attribute rewriting happen in sub_UpdateTrackedTopics.
        sub_UpdateTrackedTopics(OMapMm.ActiveDocument.Selection.PrimaryTopic)
    End Sub
    Sub cmd_OpenSourceMap_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_OpenSourceMap.UpdateState
        enabled = True
    End Sub
    Sub cmd_OpenSourceMap_Click() Handles cmd_OpenSourceMap.Click
        ' The GUID and path were written by Sub_TrackTopic and are rewritten after each successful
        ' update.
        Dim sourceTopicGuid As String = OMapMm.ActiveDocument.Selection.PrimaryTopic.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLESourceTopicGUID")
        Dim sourceFullname As String = OMapMm.ActiveDocument.Selection.PrimaryTopic.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLESourceMapPath")
        Dim sourceDoc As Document = Nothing
        Try
            ' Any failure to open the stored path, such as a moved or deleted file, shows a
            ' message and stops before the topic search.
            sourceDoc = OMapMm.Documents.Open(sourceFullname)
        Catch ex As Exception
            MsgBox("The Source Map could not be opened!", MsgBoxStyle.Information, "Topic TrackerLE: Source Map is unreachable!")
            Exit Sub
        End Try
        ' Searches every topic in the source map for the stored GUID and focuses the first match.
        ' If no topic matches, the source map stays open and nothing is focused.
        For Each top As Topic In sourceDoc.Range(MmRange.mmRangeAllTopics)
            If top.Guid = sourceTopicGuid Then
                top.Focus()
                Exit Sub
            End If
        Next
    End Sub

    Sub cmd_ClearTrackedTopic_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_ClearTrackedTopic.UpdateState
        enabled = True
    End Sub
    Sub cmd_ClearTrackedTopic_Click() Handles cmd_ClearTrackedTopic.Click
        ' The folder is the sanitised Location saved by Sub_TrackTopic.
        Dim folder As String = OMapMm.ActiveDocument.Selection.PrimaryTopic.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLEMapPartPath")
        ' Sanitising the current topic text here gives the same file name Sub_TrackTopic produced
        ' from the source topic's text. If the topic has been renamed since it was tracked, the
        ' names differ and only the topic is removed.
        Dim filename As String = MakeValidFilename(OMapMm.ActiveDocument.Selection.PrimaryTopic.Text) & ".mmmp"
        ' The path is map-parts directory + folder + "\" + file name. This must match the formula
        ' Sub_TrackTopic uses when saving the part.
        If IO.File.Exists(OMapMm.Path(MmDirectory.mmDirectoryMapParts) & folder & "\" & filename) Then
            IO.File.Delete(OMapMm.Path(MmDirectory.mmDirectoryMapParts) & folder & "\" & filename)
        End If
        ' The topic is deleted whether or not a map part file was found.
        OMapMm.ActiveDocument.Selection.PrimaryTopic.Delete()
    End Sub
    Sub cmd_UpdateMap_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_UpdateMap.UpdateState
        enabled = True
    End Sub
    Sub cmd_UpdateMap_Click() Handles cmd_UpdateMap.Click
        If OMapMm.Documents.Count > 0 Then
            ' An active map whose path is shorter than five characters is treated as unsaved.
            If OMapMm.ActiveDocument.Path.Length >= 5 Then
                Dim form As New F_TopicTrackerLERefresh
                form.Location = NewFormScreenPosition(form)
                ' ShowDialog makes the form modal, so the user must close it before continuing in
                ' MindManager.
                form.ShowDialog()
            Else
                MsgBox("The Map needs to be saved before you can update the Topics!", MsgBoxStyle.Information, "Topic TrackerLE: Map Not Saved!")
            End If
        Else
            MsgBox("There are no open Maps to update!", MsgBoxStyle.Information, "Topic TrackeLE: Information")
        End If

    End Sub

    ''' <summary>
    ''' Must run before any topic is given either strip type name. The names registered here are the
    ''' strings that M_TopicTrackerLE passes to AddControlStripType.
    ''' </summary>
    Public Sub InitialiseTopicTrackerLEControlStrips()
        ' Any exception stops the remaining registrations and shows the full exception text. The
        ' setup can therefore end up partly done.
        Try
            cs_RefreshTrackedTopic = OMapMm.ControlStripTypeRegistry.RegisterControlStripType("cs_RefreshTrackedTopic", str_MapAppPath & "\Images\TTLE_Refresh.ico", False)
            cs_RefreshTrackedTopic.FriendlyName = "Topic TrackerLE: Refresh Topic"
            cmd_RefreshTrackedTopic = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_RefreshTrackedTopic")
            cs_RefreshTrackedTopic.Command = cmd_RefreshTrackedTopic
            ' Clicking the strip opens its context menu instead of firing the strip's own command.
            cs_RefreshTrackedTopic.ShowContextMenuOnClick = True

            cs_RefreshTrackedTopicDisconnected = OMapMm.ControlStripTypeRegistry.RegisterControlStripType("cs_RefreshTrackedTopicDisconnected", str_MapAppPath & "\Images\TTLE_Warning.ico", False)
            cs_RefreshTrackedTopicDisconnected.FriendlyName = "Topic TrackerLE: Source Map is unreachable!"
            cmd_RefreshTrackedTopicDisconnected = OMapMm.Commands.Add("MAPforMindManager.Connect", "cs_RefreshTrackedTopicDisconnected")
            cs_RefreshTrackedTopicDisconnected.Command = cmd_RefreshTrackedTopicDisconnected
            cs_RefreshTrackedTopicDisconnected.ShowContextMenuOnClick = True

            cmd_UpdateContext = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_UpdateContext")
            cmd_UpdateContext.Caption = "Update Topic:"
            cmd_UpdateContext.ImagePath = str_MapAppPath & "\Images\TTLE_Update_Topic_16.png"

            cmd_UpdateMap = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_UpdateMap")
            cmd_UpdateMap.Caption = "Update all TTLE Topics in the current Map"
            cmd_UpdateMap.ImagePath = str_MapAppPath & "\Images\TTLE_Refresh_Map_16.png"

            cmd_OpenSourceMap = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_OpenSourceMap")
            cmd_OpenSourceMap.Caption = "Open Source Map"
            cmd_OpenSourceMap.ImagePath = str_MapAppPath & "\Images\TTLE_Open_Source_Map_16.png"

            cmd_ClearTrackedTopic = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_ClearTrackedTopic")
            cmd_ClearTrackedTopic.Caption = "Remove Tracked Topic from Map && TTLE Map Parts"
            cmd_ClearTrackedTopic.ImagePath = str_MapAppPath & "\Images\TTLE_Delete_Map_Part_16.png"

            'Build cs_RefreshTrackedTopic Control Strip
            cs_RefreshTrackedTopic.ContextMenu.AddLabel("Topic TrackerLE", 0)
            cs_RefreshTrackedTopic.ContextMenu.AddButton(cmd_UpdateContext, 0)
            cs_RefreshTrackedTopic.ContextMenu.AddButton(cmd_UpdateMap, 0)
            cs_RefreshTrackedTopic.ContextMenu.AddButton(cmd_OpenSourceMap, 0)
            cs_RefreshTrackedTopic.ContextMenu.AddButton(cmd_ClearTrackedTopic, 0)

            cs_RefreshTrackedTopicDisconnected.ContextMenu.AddLabel("Topic TrackerLE", 0)
            cs_RefreshTrackedTopicDisconnected.ContextMenu.AddButton(cmd_UpdateContext, 0)
            cs_RefreshTrackedTopicDisconnected.ContextMenu.AddButton(cmd_UpdateMap, 0)
            cs_RefreshTrackedTopicDisconnected.ContextMenu.AddButton(cmd_OpenSourceMap, 0)
            cs_RefreshTrackedTopicDisconnected.ContextMenu.AddButton(cmd_ClearTrackedTopic, 0)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Each strip type is unregistered by name before its COM wrapper is released. The four shared
    ''' menu commands are released last, after both strips that used them.
    ''' </summary>
    Public Sub DeInintialiseTopicTrackerLEControlStrips()
        OMapMm.ControlStripTypeRegistry.UnRegisterControlStripType("cs_RefreshTrackedTopic")
        ' The IsComObject checks skip any field that is not a COM object. This covers the case
        ' where initialisation failed before assigning it.
        If Runtime.InteropServices.Marshal.IsComObject(cs_RefreshTrackedTopic) Then Runtime.InteropServices.Marshal.ReleaseComObject(cs_RefreshTrackedTopic)
        If Runtime.InteropServices.Marshal.IsComObject(cmd_RefreshTrackedTopic) Then Runtime.InteropServices.Marshal.ReleaseComObject(cmd_RefreshTrackedTopic)
        OMapMm.ControlStripTypeRegistry.UnRegisterControlStripType("cs_RefreshTrackedTopicDisconnected")
        If Runtime.InteropServices.Marshal.IsComObject(cs_RefreshTrackedTopicDisconnected) Then Runtime.InteropServices.Marshal.ReleaseComObject(cs_RefreshTrackedTopicDisconnected)
        If Runtime.InteropServices.Marshal.IsComObject(cmd_RefreshTrackedTopicDisconnected) Then Runtime.InteropServices.Marshal.ReleaseComObject(cmd_RefreshTrackedTopicDisconnected)
        If Runtime.InteropServices.Marshal.IsComObject(cmd_OpenSourceMap) Then Runtime.InteropServices.Marshal.ReleaseComObject(cmd_OpenSourceMap)
        If Runtime.InteropServices.Marshal.IsComObject(cmd_ClearTrackedTopic) Then Runtime.InteropServices.Marshal.ReleaseComObject(cmd_ClearTrackedTopic)
        If Runtime.InteropServices.Marshal.IsComObject(cmd_UpdateContext) Then Runtime.InteropServices.Marshal.ReleaseComObject(cmd_UpdateContext)
        If Runtime.InteropServices.Marshal.IsComObject(cmd_UpdateMap) Then Runtime.InteropServices.Marshal.ReleaseComObject(cmd_UpdateMap)
    End Sub

End Module
End Namespace
