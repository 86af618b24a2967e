Imports Mindjet.MindManager.Interop

Namespace Capabilities.MediaPlayer
    Module M_MediaPlayerTaskPane

        ''' <summary>
        ''' The pane embeds the form by its window handle. It is added hidden and shown when a video
        ''' is played. The notes pages it shows are written to the resource directory.
        ''' </summary>
        Public tp_MediaPlayerTaskPane As Mindjet.MindManager.Interop.TaskPane
        Public frm_MediaPlayerTaskPane As F_MediaPlayerTaskPane
        Public s_MediaPlayerResourcePath As String = Connect.str_GeneralTempFolder & "\MediaPlayer\"
        Public s_MediaPlayerUrl As String = ""
        Public s_MediaPlayerInfoUrl As String = ""

        Sub InitialiseMediaPlayerTaskPane()

            frm_MediaPlayerTaskPane = New F_MediaPlayerTaskPane
            tp_MediaPlayerTaskPane = Connect.OMapMm.TaskPanes.Add(frm_MediaPlayerTaskPane.Handle.ToInt32(), Connect.str_MapAppPath & "\Images\YouTube.ico", "YouTube Video Player", "Media Player")
            tp_MediaPlayerTaskPane.TabVisible = False
            tp_MediaPlayerTaskPane.Width = 440
            tp_MediaPlayerTaskPane.Visible = False

        End Sub

        Sub DeinitialiseMediaPlayerTaskPane()

            If tp_MediaPlayerTaskPane IsNot Nothing Then
                tp_MediaPlayerTaskPane.Visible = False
                tp_MediaPlayerTaskPane.TabVisible = False
                tp_MediaPlayerTaskPane = Nothing
                frm_MediaPlayerTaskPane.Dispose()
            End If

        End Sub

        ''' <summary>
        ''' Empties the resource directory; it runs even when the pane was never created.
        ''' </summary>
        Sub sub_ClearResourceDirectory()
            Dim di_Resources As New IO.DirectoryInfo(s_MediaPlayerResourcePath)
            If di_Resources.Exists Then
                For Each fi_Resource As IO.FileInfo In di_Resources.GetFiles()
                    fi_Resource.Delete()
                Next
            End If
        End Sub

        ''' <summary>
        ''' Plays the topic's video in the pane from the attributes F_MediaPlayerNewTopic wrote. The
        ''' video starts by itself when its AutoPlay option is set or bPlayNow is True. The upper
        ''' browser shows the topic's notes, or its URL when the topic was set to show the URL.
        ''' </summary>
        Sub PlayMedia(ByVal oTopic As Topic, ByVal bPlayNow As Boolean)

            Dim s_VideoID As String = oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeVideoID")
            Dim b_AutoPlay As Boolean = bPlayNow OrElse oTopic(Connect.uri_MediaPlayer).GetAttributeValue("AutoPlay") = "True"
            s_MediaPlayerUrl = Connect.url_YouTubeVideoTopicBrowser2DefaultUrl & "?v=" & Uri.EscapeDataString(s_VideoID) & "&autoplay=" & If(b_AutoPlay, "1", "0")

            If oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicNotes") = "False" Then
                s_MediaPlayerInfoUrl = oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicUrl")
            Else
                IO.Directory.CreateDirectory(s_MediaPlayerResourcePath)
                s_MediaPlayerInfoUrl = IO.Path.Combine(s_MediaPlayerResourcePath, oTopic.Guid & ".html")
                IO.File.WriteAllText(s_MediaPlayerInfoUrl, "<html><body><h3>" & Net.WebUtility.HtmlEncode(oTopic.Text) & "</h3><pre>" & Net.WebUtility.HtmlEncode(oTopic.Notes.Text) & "</pre></body></html>")
            End If

            tp_MediaPlayerTaskPane.TabVisible = True
            tp_MediaPlayerTaskPane.Visible = True
            frm_MediaPlayerTaskPane.wbMediaPlayer.Navigate(s_MediaPlayerUrl)
            frm_MediaPlayerTaskPane.WebBrowser1.Navigate(s_MediaPlayerInfoUrl)

        End Sub

    End Module
End Namespace
