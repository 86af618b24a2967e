Imports System.ComponentModel
Imports Mindjet.MindManager.Interop
Imports System.IO


Namespace Capabilities.TopicTrackerLE
Public Class F_TopicTrackerLERefresh

#Region "Declarations"
    Private map_DashboardToUpdate As Mindjet.MindManager.Interop.Document
    Private topic_Selected As Mindjet.MindManager.Interop.Topic
    Private arr_TopicToRefresh As ArrayList = New ArrayList
    Private arr_MapsToOpen As ArrayList = New ArrayList
    Private arr_MapsToClose As ArrayList = New ArrayList
    Private arr_MapsNotReached As ArrayList = New ArrayList
    Private bool_CloseMap As Boolean = False
    Private _myAnimator As New FormAnimator(Me, _
                        FormAnimator.AnimationMethod.Slide, _
                        FormAnimator.AnimationDirection.Down, _
                        FormAnimator.AnimationDirection.Up, _
                        250)
#End Region

    Private Sub bgw_DoWOrk(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork


        Try

            ' The map that is active when the worker starts is the one whose tracked topics are
            ' refreshed.
            map_DashboardToUpdate = Connect.OMapMm.ActiveDocument

            'Collect all Tracked Topics that are to be updated
            For Each topic_Child As Topic In map_DashboardToUpdate.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics, False)
                If topic_Child.ContainsAttributesNamespace(uri_TopicTrackerLE) = True Then
                    arr_TopicToRefresh.Add(topic_Child)
                    ' Each source map is listed once, so it is opened once however many topics
                    ' track it.
                    If Not arr_MapsToOpen.Contains(topic_Child.Item(uri_TopicTrackerLE).GetAttributeValue("TTLESourceMapPath")) Then
                        arr_MapsToOpen.Add(topic_Child.Item(uri_TopicTrackerLE).GetAttributeValue("TTLESourceMapPath").ToString)
                    End If
                End If
            Next

            'Open all Maps necessary to update Tracked Topics
            For Each str_Path As String In arr_MapsToOpen
                'If map is accessible then open it
                If System.IO.File.Exists(str_Path) Then
                    'Check to see if Map is already opened-if it is then do not close it after updating Tracked Topics
                    For Each map As Document In Connect.OMapMm.AllDocuments
                        ' The comparison is exact and case-sensitive, so the same file under a
                        ' differently spelled path counts as not open.
                        If map.FullName = str_Path Then
                            bool_CloseMap = False
                            Exit For
                        Else
                            bool_CloseMap = True
                        End If
                    Next

                    'Open the Map-set as active Map
                    Dim map_ThatContainsSourceTopicToUpdate As Mindjet.MindManager.Interop.Document = Connect.OMapMm.Documents(False).Open(str_Path, "", False)

                    'Update label to indicate which Map is being processed
                    Me.Invoke(Sub() Label3.Text = "Processing Map: " & map_ThatContainsSourceTopicToUpdate.Name)
                    ' SpinWait counts loop iterations, not milliseconds, so 500 is a very short
                    ' busy wait.
                    System.Threading.Thread.SpinWait(500)

                    'Process all Tracked Topics on this Map
                    For Each topic_ToUpdate As Topic In arr_TopicToRefresh
                        ' A topic whose source map file does not exist never reaches this line, so
                        ' it keeps its current content and markers rather than being marked
                        ' disconnected.
                        If topic_ToUpdate.Item(uri_TopicTrackerLE).GetAttributeValue("TTLESourceMapPath") = str_Path Then
                            Me.Invoke(Sub() Label5.Text = "Processing Topic: " & topic_ToUpdate.Text)
                            sub_RefreshTrackedTopics(topic_ToUpdate, map_ThatContainsSourceTopicToUpdate)
                        End If
                    Next

                    'If the Map was opened for this process then close it
                    If bool_CloseMap = True Then
                        ' Only maps that were not already open when the loop started are closed,
                        ' so maps the user had open stay open.
                        map_ThatContainsSourceTopicToUpdate.Close()
                    End If

                End If

            Next

            arr_TopicToRefresh.Clear()
            arr_MapsToOpen.Clear()
            arr_MapsNotReached.Clear()
            arr_TopicToRefresh = Nothing
            arr_MapsToOpen = Nothing
            arr_MapsNotReached = Nothing


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the source topic with the stored GUID from the given map into the tracked topic, or
    ''' marks the tracked topic disconnected when no topic has that GUID.
    ''' </summary>
    Public Sub sub_RefreshTrackedTopics(ByRef arrItem As Mindjet.MindManager.Interop.Topic, ByRef map_ThatContainsSourceTopic As Mindjet.MindManager.Interop.Document)

        Dim bool_SourceTopicExists As Boolean = True
        Dim str_ItemGUID As String
        Dim str_SourceMapPath As String
        Dim bool_TrackSubTopics As Boolean
        Dim date_LastUpdate As DateTime
        Dim str_MapPartPath As String
        Dim bool_Collapsed As Boolean = False

        'Since we will be processing a Map's topics and subtopics we can disable our MindManager Global Event watching for "Topics Inserted on the Map"
        E_TopicTrackerLEMapPartAdded.EventDeInit()

        bool_SourceTopicExists = False

        'Get Original Source Map GUID as it may have already been converted from Path to GUID
        str_ItemGUID = arrItem.Item(uri_TopicTrackerLE).GetAttributeValue("TTLESourceTopicGUID")
        str_SourceMapPath = arrItem.Item(uri_TopicTrackerLE).GetAttributeValue("TTLESourceMapPath")
        bool_TrackSubTopics = arrItem.Item(uri_TopicTrackerLE).GetAttributeValue("TTLETrackSourceSubTopics")
        date_LastUpdate = DateTime.Now
        str_MapPartPath = arrItem.Item(uri_TopicTrackerLE).GetAttributeValue("TTLEMapPartPath")

        'Store primary source topic's COLLAPSED status
        If arrItem.Collapsed Then bool_Collapsed = True Else bool_Collapsed = False

        'Get original Source Map GUID
        For Each t As Topic In map_ThatContainsSourceTopic.Range(MmRange.mmRangeAllTopics, True)
            If t.Guid = str_ItemGUID Then
                ' Only the first topic with a matching GUID is copied.
                arrItem.Xml = t.Xml
                If t.IsCentralTopic = True Then
                    arrItem.SubTopicsLayout.TopicGrowthDirection = MmTopicGrowthDirection.mmTopicGrowthDirectionAutomatic
                End If
                bool_SourceTopicExists = True
                Exit For
            End If
        Next

        'Source Topic exists so update Tracked Topic's MApPart
        If bool_SourceTopicExists = True Then
            If bool_SourceTopicExists = True Then

                ' Restores the tracked topic's own collapsed state after the source topic's
                ' content is copied in.
                If bool_Collapsed = True Then arrItem.Collapsed = True Else arrItem.Collapsed = False

                If bool_TrackSubTopics = False Then
                    ' When subtopics are not tracked, the copied subtopics are removed so only the
                    ' topic itself mirrors its source. They are listed first, because each Delete
                    ' shrinks the collection.
                    For Each objSourceSubTopic As Topic In arrItem.AllSubTopics.Cast(Of Topic).ToList()
                        objSourceSubTopic.Delete()
                    Next
                End If

                ' Stored as "True"/"False" so the Boolean read above converts it back on the next
                ' refresh.
                With arrItem.Item(uri_TopicTrackerLE)
                    .SetAttributeValue("TTLESourceTopicGUID", str_ItemGUID)
                    .SetAttributeValue("TTLESourceMapPath", str_SourceMapPath)
                    .SetAttributeValue("TTLEMapPartPath", str_MapPartPath)
                    .SetAttributeValue("TTLETrackSourceSubTopics", bool_TrackSubTopics.ToString)
                    .SetAttributeValue("TTLELastUpdateDate", date_LastUpdate)
                End With

                ' The two control strip types are toggled so a topic carries exactly one of them:
                ' refreshable or disconnected.
                If arrItem.ContainsControlStripType("cs_RefreshTrackedTopic") = False Then
                    arrItem.AddControlStripType("cs_RefreshTrackedTopic")
                End If

                If arrItem.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected") = True Then
                    arrItem.RemoveControlStripType("cs_RefreshTrackedTopicDisconnected")
                End If

            End If

        Else
            If arrItem.ContainsControlStripType("cs_RefreshTrackedTopic") = True Then
                arrItem.RemoveControlStripType("cs_RefreshTrackedTopic")
            End If
            If arrItem.ContainsControlStripType("cs_RefreshTrackedTopicDisconnected") = False Then
                arrItem.AddControlStripType("cs_RefreshTrackedTopicDisconnected")
            End If
        End If

        'Enable Map Tracking Event
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
        E_TopicTrackerLEMapPartAdded.EventInit()

    End Sub

    Private Sub bgw_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Exceptions are caught inside DoWork, so this runs and returns OK even after a failed
        ' refresh.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub


    Private Sub cancelAsyncButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.FormClosing

        If BackgroundWorker1.WorkerSupportsCancellation AndAlso BackgroundWorker1.IsBusy Then
            BackgroundWorker1.CancelAsync()
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        BackgroundWorker1.WorkerSupportsCancellation = True

        ' The work starts in the constructor, before the form is shown.
        ' The worker hands its control updates to this form's thread (Invoke), which needs the handle.
        Me.CreateHandle()
        If BackgroundWorker1.IsBusy <> True Then
            ' Start Async operations.
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

End Class

Module E_TopicTrackerLEMapPartAdded
#Region "Dec: Event Variables"
    Private WithEvents _TopicTrackerLEMapPartAdded As Mindjet.MindManager.Interop.Event
#End Region

    Friend Sub EventInit()

        Try
            _TopicTrackerLEMapPartAdded = Connect.OMapMm.Events.AddDocumentEvent(1, False, True, Nothing)

        Catch ex As Exception 'add event to the map
            ' On failure any existing event is disabled and dropped, leaving the module with no
            ' event.
            E_TopicTrackerLEMapPartAdded.p_DestroyEvent(_TopicTrackerLEMapPartAdded) 'remove the broken event
        End Try

    End Sub

    Private Sub TopicTrackerLEMapPartAdded_Fire(ByVal eventFlag As Integer, ByVal time As Mindjet.MindManager.Interop.MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _TopicTrackerLEMapPartAdded.Fire

        Dim topic_Inserted As Topic = f_ObjectToDocumentObject(pSource)

        Try
            If Not topic_Inserted Is Nothing Then
                Dim typeOk As MmDocumentObjectType = topic_Inserted.Type
                If typeOk = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If topic_Inserted.HasAttributesNamespace(uri_TopicTrackerLE) = True Then
                        sub_UpdateTrackedTopics(topic_Inserted)
                    End If
                End If
            End If
            topic_Inserted = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Friend Function f_ObjectToDocumentObject(ByVal oObject As Object) As Topic

        Dim retValue As Topic = Nothing

        Try
            If oObject Is Nothing Then
                Exit Try
            End If

            ' A source object that is not a Topic throws here and is returned as Nothing, so this
            ' function never throws.
            retValue = CType(oObject, Topic)

        Catch ex As Exception
            retValue = Nothing
        End Try
        Return retValue

    End Function

    Friend Sub EventDeInit()

        E_TopicTrackerLEMapPartAdded.p_DestroyEvent(_TopicTrackerLEMapPartAdded)

    End Sub

    Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)

        If Not mEvent Is Nothing Then
            mEvent.Enabled = False
            ' The parameter is ByRef so the module's WithEvents field is cleared, which also
            ' detaches the Fire handler.
            mEvent = Nothing
        End If

    End Sub

End Module
End Namespace
