Imports Mindjet.MindManager.Interop

Namespace Capabilities.MediaPlayer
''' <summary>
''' The "cs_MediaPlayer" icon that F_MediaPlayerNewTopic adds to YouTube video topics: a click
''' plays the video, and its menu plays or edits it.
''' </summary>
Module M_MediaPlayerControlStrips
    ''' <summary>
    ''' These fields are WithEvents, so the Handles clauses below bind to whatever objects
    ''' InitialiseMediaPlayerControlStrips assigns to them. Setting the fields to Nothing in
    ''' DeInintialiseMediaPlayerControlStrips detaches those handlers again.
    ''' </summary>
    Public WithEvents cs_MediaPlayer As ControlStripType
    Public WithEvents cmd_MediaPlayerPlay As Command
    Public WithEvents cmd_MediaPlayerEdit As Command

    ''' <summary>
    ''' Both commands report themselves as enabled in every state, so neither menu entry is ever
    ''' greyed out.
    ''' </summary>
    Sub cmd_MediaPlayerPlay_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MediaPlayerPlay.UpdateState
        enabled = True
    End Sub
    Sub cmd_MediaPlayerPlay_Click() Handles cmd_MediaPlayerPlay.Click
        ' The video plays for the active selection's primary topic. bPlayNow is True, so PlayMedia
        ' starts playback even when the topic's AutoPlay attribute is not "True".
        PlayMedia(OMapMm.ActiveDocument.Selection.PrimaryTopic, True)
    End Sub

    Sub cmd_MediaPlayerEdit_UpdateState(ByRef enabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MediaPlayerEdit.UpdateState
        enabled = True
    End Sub
    Sub cmd_MediaPlayerEdit_Click() Handles cmd_MediaPlayerEdit.Click
        ' The topic dialog opens in edit mode for a topic that already holds a video.
        Connect.cmd_MediaPlayerTopic_Click()
    End Sub

    Public Sub InitialiseMediaPlayerControlStrips()
        Try
            cmd_MediaPlayerPlay = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_MediaPlayerPlay")
            cmd_MediaPlayerPlay.Caption = "Play YouTube Video"
            cmd_MediaPlayerPlay.ImagePath = str_MapAppPath & "\Images\YouTubeTopicPlay.ico"

            cmd_MediaPlayerEdit = OMapMm.Commands.Add("MAPforMindManager.Connect", "cmd_MediaPlayerEdit")
            cmd_MediaPlayerEdit.Caption = "Edit YouTube Video Topic"
            cmd_MediaPlayerEdit.ImagePath = str_MapAppPath & "\Images\YouTube.ico"

            ' The strip is registered after both commands exist, because its Command and its
            ' context menu refer to them.
            cs_MediaPlayer = OMapMm.ControlStripTypeRegistry.RegisterControlStripType("cs_MediaPlayer", str_MapAppPath & "\Images\YouTube.ico", False)
            cs_MediaPlayer.FriendlyName = "YouTube Video Topic"
            cs_MediaPlayer.Command = cmd_MediaPlayerPlay
            ' Command is set and ShowContextMenuOnClick is False, so a click on the icon runs the
            ' Play command directly.
            cs_MediaPlayer.ShowContextMenuOnClick = False

            cs_MediaPlayer.ContextMenu.AddLabel("YouTube Video Topic", 0)
            cs_MediaPlayer.ContextMenu.AddButton(cmd_MediaPlayerPlay, 0)
            cs_MediaPlayer.ContextMenu.AddButton(cmd_MediaPlayerEdit, 0)
        Catch ex As Exception
            ' A failure part-way through leaves any fields assigned before the error in place.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub DeInintialiseMediaPlayerControlStrips()
        ' The strip is unregistered under the same name that RegisterControlStripType used.
        OMapMm.ControlStripTypeRegistry.UnRegisterControlStripType("cs_MediaPlayer")
        cs_MediaPlayer = Nothing
        cmd_MediaPlayerPlay = Nothing
        cmd_MediaPlayerEdit = Nothing
    End Sub

End Module
End Namespace
