' Tracks a selected topic by copying it into a MindManager map part (.mmmp) file and keeps that
' copy in step with its source. Sub_TrackTopic builds the part from a template and stamps the
' copied topic with custom attributes under uri_TopicTrackerLE: source topic GUID, source map
' path, part folder, sub-topic flag and last update date. sub_UpdateTrackedTopics later reads
' those attributes, reopens the source map and finds the topic by GUID. It overwrites the tracked
' topic's XML, rewrites the attributes, and swaps between the connected and disconnected control
' strips. MakeValidFilename is used both here and by the strip commands, so saved and deleted part
' paths are computed the same way.
Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Namespace Capabilities.TopicTrackerLE
Module M_TopicTrackerLE

    'Refactored Constants:
    Public ReadOnly s_TopicTrackerLEDefaultDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\My Maps\Topic Tracker LE Dashboards\"

    ''' <summary>
    ''' Namespace key for every TTLE custom attribute read or written in these modules. Changing it
    ''' would make attributes stored on existing topics invisible to this code.
    ''' </summary>
    Public uri_TopicTrackerLE As String = "http://OlympicTopicTrackerLE"

    ''' <summary>
    ''' Location is ByRef and is overwritten with its sanitised form, so the caller's variable
    ''' changes too.
    ''' </summary>
    Public Sub Sub_TrackTopic(ByRef IncludeSubTopics As Boolean, ByRef Location As String)
        Dim IncludeSubTopicsBoolean As Boolean = IncludeSubTopics
        Dim dateNow As DateTime = Date.Now
        Location = MakeValidFilename(Location)
        ' Sanitising can empty the name. For example, "?#" becomes "", and the part then goes into
        ' the "Topic TrackerLE" folder.
        If Location.Length < 1 Then Location = "Topic TrackerLE"
        Dim sourceDoc As Document = OMapMm.ActiveDocument
        Dim sourceFullName As String = sourceDoc.FullName
        ' A full name shorter than five characters is treated as an unsaved map. The routine exits
        ' without the completion sound.
        If sourceFullName.Length < 5 Then
            MsgBox("You must save the Map before you can track a Topic!", MsgBoxStyle.Information, "Topic TrackerLE Map Not Saved!")
            Exit Sub
        End If
        Dim sourceTopic As Topic = sourceDoc.Selection.PrimaryTopic
        Dim sourceTopicGuid As String = sourceTopic.Guid

        Try
            Dim templateFile As String = str_MapAppPath & "\Resources\MAP Map Part Template.mmap"
            Dim newDoc As Document = OMapMm.Documents.AddFromTemplate(templateFile)
            Dim nt As Topic = newDoc.CentralTopic.SubTopics.Add
            ' Copying the XML can bring the source's sub-topics along. That is why they are
            ' deleted below when the flag is False.
            nt.Xml = sourceTopic.Xml
            ' The attributes are set after the XML copy so that the copy does not overwrite them.
            Dim CustomAttribute As CustomAttributes = nt.Custom(uri_TopicTrackerLE)
            CustomAttribute.SetAttributeValue("TTLESourceTopicGUID", sourceTopicGuid)
            CustomAttribute.SetAttributeValue("TTLESourceMapPath", sourceFullName)
            CustomAttribute.SetAttributeValue("TTLEMapPartPath", Location)
            CustomAttribute.SetAttributeValue("TTLETrackSourceSubTopics", IncludeSubTopicsBoolean.ToString)
            CustomAttribute.SetAttributeValue("TTLELastUpdateDate", dateNow)
            ' The strip name must match one registered by InitialiseTopicTrackerLEControlStrips.
            nt.AddControlStripType("cs_RefreshTrackedTopic")
            If IncludeSubTopicsBoolean Then
                nt.Collapsed = True
            Else
                Try
                    ' The collection is 1-based. Deleting Item(1) until Count reaches 0 avoids
                    ' skipping items as the indexes shift.
                    While nt.SubTopics.Count > 0
                        nt.SubTopics.Item(1).Delete()
                    End While
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
            ' Uses the same formula cmd_ClearTrackedTopic_Click uses to find this file later.
            Dim partFilename As String = MakeValidFilename(sourceTopic.Text)
            Dim filepath As String = OMapMm.Path(MmDirectory.mmDirectoryMapParts) & Location & "\" & partFilename & ".mmmp"
            Dim partfolder As String = OMapMm.Path(MmDirectory.mmDirectoryMapParts) & Location
            If Not IO.Directory.Exists(partfolder) Then
                IO.Directory.CreateDirectory(partfolder)
            End If
            ' The part is saved and closed, then Resave opens, saves and closes it once more.
            newDoc.SaveAs(filepath)
            newDoc.Close()
            Resave(filepath)
        Catch ex As Exception
            ' Any failure shows the full exception text. The asterisk sound still plays
            ' afterwards.
            MsgBox(ex.ToString)
        End Try
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
    End Sub

    ''' <summary>
    ''' Removes # * % ? and double quotes, and turns ; / \ : | &lt; &gt; into hyphens. For example,
    ''' "Q3: Plan/Budget?" becomes "Q3- Plan-Budget". Empty input returns empty.
    ''' </summary>
    Function MakeValidFilename(ByVal filename As String) As String
        filename = Replace(filename, "#", "")
        filename = Replace(filename, "*", "")
        filename = Replace(filename, "%", "")
        filename = Replace(filename, ";", "-")
        filename = Replace(filename, "/", "-")
        filename = Replace(filename, "\", "-")
        filename = Replace(filename, ":", "-")
        filename = Replace(filename, "|", "-")
        filename = Replace(filename, "<", "-")
        filename = Replace(filename, ">", "-")
        filename = Replace(filename, "?", "")
        filename = Replace(filename, """", "")
        MakeValidFilename = filename
    End Function

    Sub Resave(ByVal filename As String)
        Dim TZDoc As Document = OMapMm.Documents.Open(filename)
        TZDoc.Save()
        TZDoc.Close()
    End Sub

    Public Sub sub_UpdateTrackedTopics(ByRef topic_Selected As Topic)
        Dim success As Boolean = True
        ' Event hooks are switched off during the update and switched back on in Finally. There is
        ' no Catch, so an exception still propagates, but only after the hooks are restored.
        E_TopicTrackerLEMapPartAdded.EventDeInit()
        Try
            Dim UpdateSuccessful As Boolean = False
            Dim sourceTopicGuid As String = topic_Selected.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLESourceTopicGUID")
            Dim sourceFullname As String = topic_Selected.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLESourceMapPath")
            ' Converts the stored "True" or "False" text back to a Boolean.
            Dim includesubtopics As Boolean = topic_Selected.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLETrackSourceSubTopics")
            Dim mapPartPath As String = topic_Selected.Custom(uri_TopicTrackerLE).GetAttributeValue("TTLEMapPartPath")
            Dim dateNow As Date = Date.Now
            Dim sourceDoc As Document
            Dim sourceWasAlreadyOpen As Boolean = False
            Dim collapsed As Boolean = False

            ' The collapsed state is captured now because the XML overwrite below replaces it. It
            ' is restored afterwards.
            If topic_Selected.Collapsed Then collapsed = True Else collapsed = False
            ' A missing source file switches the topic to the disconnected strip. UpdateSuccessful
            ' stays False, so the Else branch at the end also runs and plays the exclamation
            ' sound.
            If IO.File.Exists(sourceFullname) = True Then
                ' The flag ends False once a document with the same full name is found. It ends
                ' True only if at least one document was checked and none matched.
                For Each doc As Document In OMapMm.AllDocuments
                    If doc.FullName = sourceFullname Then
                        sourceWasAlreadyOpen = False
                        Exit For
                    Else
                        sourceWasAlreadyOpen = True
                    End If
                Next
                sourceDoc = OMapMm.Documents.Open(sourceFullname)
                ' If no topic has the stored GUID, UpdateSuccessful stays False and the topic is
                ' marked disconnected.
                For Each top As Topic In sourceDoc.Range(MmRange.mmRangeAllTopics)
                    If top.Guid = sourceTopicGuid Then
                        topic_Selected.Xml = top.Xml
                        ' When the source is a central topic, the copy's sub-topic growth
                        ' direction is set to automatic.
                        If top.IsCentralTopic Then
                            topic_Selected.SubTopicsLayout.TopicGrowthDirection = MmTopicGrowthDirection.mmTopicGrowthDirectionAutomatic
                        End If
                        UpdateSuccessful = True
                        Exit For
                    End If
                Next
                ' The source map is closed only when the earlier scan found no open document with
                ' its path.
                If sourceWasAlreadyOpen Then
                    sourceDoc.Close()
                End If
            Else
                If topic_Selected.ContainsControlStripType("cs_RefreshTrackedTopic") Then topic_Selected.RemoveControlStripType("cs_RefreshTrackedTopic")
                If Not topic_Selected.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected") Then topic_Selected.AddControlStripType("cs_RefreshTrackedTopicDisconnected")
            End If
            If UpdateSuccessful Then
                If UpdateSuccessful = success Then
                    If collapsed Then
                        topic_Selected.Collapsed = True
                    Else
                        topic_Selected.Collapsed = False
                    End If
                    ' This enforces the stored flag by removing sub-topics the XML copy brought
                    ' in. It also clears task rollup on the topic.
                    If Not includesubtopics Then
                        Try
                            While topic_Selected.SubTopics.Count > 0
                                topic_Selected.SubTopics.Item(1).Delete()
                            End While
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        topic_Selected.IsTaskRollupTopic = False
                    End If

                    ' The XML copy replaced the topic's attributes with the source's, so all five
                    ' are written back. The date is set to this update's time.
                    Dim ca As CustomAttributes = topic_Selected.Custom(uri_TopicTrackerLE)
                    ca.SetAttributeValue("TTLESourceTopicGUID", sourceTopicGuid)
                    ca.SetAttributeValue("TTLESourceMapPath", sourceFullname)
                    ca.SetAttributeValue("TTLEMapPartPath", mapPartPath)
                    ca.SetAttributeValue("TTLETrackSourceSubTopics", includesubtopics.ToString)
                    ca.SetAttributeValue("TTLELastUpdateDate", dateNow)
                    ' After a successful update, the topic shows only the connected strip.
                    If Not topic_Selected.ContainsControlStripType("cs_RefreshTrackedTopic") Then topic_Selected.AddControlStripType("cs_RefreshTrackedTopic")
                    If topic_Selected.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected") Then topic_Selected.RemoveControlStripType("cs_RefreshTrackedTopicDisconnected")
                    My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
                End If
            Else
                If topic_Selected.ContainsControlStripType("cs_RefreshTrackedTopic") Then topic_Selected.RemoveControlStripType("cs_RefreshTrackedTopic")
                If Not topic_Selected.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected") Then topic_Selected.AddControlStripType("cs_RefreshTrackedTopicDisconnected")
                My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
            End If
        Finally
            E_TopicTrackerLEMapPartAdded.EventInit()
        End Try
    End Sub

End Module
End Namespace
