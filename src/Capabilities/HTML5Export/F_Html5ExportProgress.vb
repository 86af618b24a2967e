' Shows a progress form while a background worker prepares the active MindManager map and every
' map it links to, directly or through other maps, by turning hyperlinks to .mmap files into
' attachments. The worker first gathers the linked maps recursively and records their paths, then
' closes them. It reopens each map by path in several passes: convert the hyperlinks to
' attachments, then rebuild those attachments, then convert the hyperlinks on the top map, and
' finally strip the generated attachments again and save each map. Control updates go through
' Invoke because the work runs off the form's thread, and the DialogResult set on completion or on
' closing reports the outcome.
Imports Mindjet.MindManager.Interop
Imports System.ComponentModel
Imports System.IO

Namespace Capabilities.Html5Export
Public Class F_Html5ExportProgress

    'Auxiliary form to show an animated progress bar to inform the user
    'The export is processed in a separate thread to guarantee independent processing

    Dim o_MapToExportToHtml5 As Document
    ''' <summary>
    ''' Opened Document objects of the linked maps; it also serves as the visited set that stops
    ''' collectAllTargetMaps from recursing into a map twice.
    ''' </summary>
    Dim aryLstTargetMaps As New ArrayList
    ''' <summary>
    ''' Full paths of the collected maps, in the order they were found; the later passes reopen maps
    ''' from these paths because the Document objects are closed after collection.
    ''' </summary>
    Dim aryLstTargetMapPaths As New ArrayList
    Dim arylstMapLog As New ArrayList
    ''' <summary>
    ''' Number of linked maps, used to size the progress bar.
    ''' </summary>
    Dim i_MapsToProcess As Integer = 0

    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    ''' <summary>
    ''' Runs on the worker thread, so every label and progress bar change is marshalled to the
    ''' form's thread with Invoke. The order matters: o_MapToExportToHtml5 must be set before
    ''' collectAllTargetMaps, which reads it to skip links back to the top map.
    ''' </summary>
    Private Sub bgw_DoWOrk(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Do some time-consuming work on this thread.

        Me.Invoke(Sub() pb1.Value = 0)

        Try

            o_MapToExportToHtml5 = Connect.OMapMm.ActiveDocument
            collectAllTargetMaps(Connect.OMapMm.ActiveDocument)
            i_MapsToProcess = aryLstTargetMaps.Count
            ' Each map gets one step in the first pass and one in the second, plus one step for
            ' the top map and one after the restore pass; with 3 linked maps the maximum is 3*2+2
            ' = 8.
            Me.Invoke(Sub() pb1.Maximum = i_MapsToProcess * 2 + 2)

            ' Closes the maps that were opened during collection so that each later pass starts by
            ' opening a map fresh from its path.
            For Each subMap As Document In aryLstTargetMaps
                subMap.Close()
            Next

            Me.Invoke(Sub() Me.Label1.Text = "Opening and analyzing Maps")
            For Each mapPath As String In aryLstTargetMapPaths

                ' Every step has its own Try, so a map that fails to open, convert or save shows a
                ' message box and the loop moves on to the next path.
                Try
                    Dim subMapDoc As Document = Connect.OMapMm.Documents.Open(mapPath, , False)

                    'exchnage the hyperlinks pointing to MindManager maps with attachments
                    Me.Invoke(Sub() Me.Label2.Text = "Analyzing Attachments")
                    Me.Invoke(Sub() Me.Label5.Text = "Processing : " & subMapDoc.Name)
                    Try
                        convertHyperlinksToAttachments(subMapDoc)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    Try
                        subMapDoc.Save()
                        subMapDoc.Close()

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                Me.Invoke(Sub() pb1.Value = pb1.Value + 1)

            Next

            Me.Invoke(Sub() Label1.Text = "Removing temp. attachments")

            For Each mapPath As String In aryLstTargetMapPaths
                Try
                    Dim subMapDoc As Document = Connect.OMapMm.Documents.Open(mapPath, , False)
                    Me.Invoke(Sub() Me.Label2.Text = "Updating attachments")
                    Me.Invoke(Sub() Me.Label5.Text = "Processing : " & subMapDoc.Name)

                    Try
                        ' Before new attachments are added, any attachment whose file name appears
                        ' in one of the topic's hyperlink addresses is removed, so the earlier
                        ' pass does not leave duplicates.
                        For Each topic As Topic In subMapDoc.Range(MmRange.mmRangeAllTopics)
                            If topic.Attachments.Count > 0 AndAlso topic.Hyperlinks.Count > 0 Then
                                'remove all generated Attachments that are also referenced by Hyperlinks
                                For indexAtt As Integer = topic.Attachments.Count To 1 Step -1
                                    ' Counting down from Count to 1 keeps the indexes not yet
                                    ' visited valid after a Remove, and Exit For stops checking
                                    ' links for an index once it has been removed.
                                    For Each link As Hyperlink In topic.Hyperlinks
                                        If link.Address.Contains(topic.Attachments(indexAtt).FileName) Then
                                            topic.Attachments.Remove(indexAtt)
                                            Exit For
                                        End If
                                    Next
                                Next
                            End If

                        Next
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    'now exchnage the hyperlinks pointing to MindManager maps with attachments
                    For Each topic As Topic In subMapDoc.Range(MmRange.mmRangeAllTopics)
                        If topic.Hyperlinks.Count > 0 Then

                            addAttachmentToTopic(topic)
                        End If
                    Next
                    subMapDoc.Save()
                    subMapDoc.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                Me.Invoke(Sub() pb1.Value = pb1.Value + 1)
            Next
            Dim r As String = "Hallo"
            Me.Invoke(Sub() Label1.Text = "Preparing Top int_Level Map")
            Me.Invoke(Sub() Me.Label2.Text = "Processing :" & r)

            Me.Invoke(Sub() Me.Label2.Text = "Processing :" & o_MapToExportToHtml5.Name)
            Me.Invoke(Sub() Me.Label1.Text = "Adding qualified attachments")
            ' The top map is converted in place and is not saved or closed here.
            convertHyperlinksToAttachments(o_MapToExportToHtml5)
            Me.Invoke(Sub() pb1.Value = pb1.Value + 1)


            Me.Invoke(Sub() Label1.Text = "Restoring Maps to original status")
            ' Restore pass: removes the attachments that match hyperlinks by the same file name
            ' rule as above, so the linked maps are saved with hyperlinks only.
            For Each mapPath As String In aryLstTargetMapPaths
                Me.Invoke(Sub() Label5.Text = "Please wait...")
                Try
                    Dim subMapDoc As Document = Connect.OMapMm.Documents.Open(mapPath, , False)
                    'remove all generated Attachments that are also referenced by Hyperlinks
                    For Each topic As Topic In subMapDoc.Range(MmRange.mmRangeAllTopics)
                        If topic.Attachments.Count > 0 AndAlso topic.Hyperlinks.Count > 0 Then
                            'remove all generated Attachments that are also referenced by Hyperlinks
                            For indexAtt As Integer = topic.Attachments.Count To 1 Step -1
                                For Each link As Hyperlink In topic.Hyperlinks
                                    If link.Address.Contains(topic.Attachments(indexAtt).FileName) Then
                                        topic.Attachments.Remove(indexAtt)
                                        Exit For
                                    End If
                                Next
                            Next
                        End If
                    Next

                    subMapDoc.Save()
                    subMapDoc.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
            Me.Invoke(Sub() pb1.Value = pb1.Value + 1)
            aryLstTargetMaps = Nothing

            o_MapToExportToHtml5 = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' Holds the worker for 50 times 50 ms, about 2.5 seconds, so the last status stays visible
        ' before completion sets the result.
        For n = 1 To 50
            Threading.Thread.Sleep(50)
        Next


    End Sub
    Private Sub bgw_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Runs on the form's thread after DoWork returns; if the form is shown modally, setting
        ' DialogResult closes it with OK.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Handles FormClosing, so it runs on every close; the close triggered by DialogResult OK comes
    ''' after the worker has finished and keeps OK.
    ''' </summary>
    Private Sub cancelAsyncButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        ' Cancel the asynchronous operation.
        If Me.BackgroundWorker1.WorkerSupportsCancellation AndAlso Me.BackgroundWorker1.IsBusy Then
            Me.BackgroundWorker1.CancelAsync()
            ' Reached only while the worker is still busy, so closing early reports Cancel.
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        ' The worker starts from the constructor, before the form is shown.
        ' The worker hands its control updates to this form's thread (Invoke), which needs the handle.
        Me.CreateHandle()
        If Not Me.BackgroundWorker1.IsBusy Then
            ' Start the asynchronous operation.
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Each topic is handled in its own Try, so an error on one topic is shown in a message box and
    ''' the remaining topics are still processed.
    ''' </summary>
    Public Sub convertHyperlinksToAttachments(ByVal activeMap As Document)

        'exchnage the hyperlinks pointing to MindManager maps with attachments
        For Each activeTopic As Topic In activeMap.Range(MmRange.mmRangeAllTopics)
            'get all links to other Mm maps and add them as Attachment
            Try
                If activeTopic.Hyperlinks.Count > 0 Then
                    Me.Invoke(Sub() Me.Label5.Text = "Processing : " & activeTopic.Text)
                    addAttachmentToTopic(activeTopic)
                End If
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & vbCrLf & ex.ToString)
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Only links whose address contains ".mmap" are attached. A relative link is made absolute for
    ''' a moment so that Address gives the full path for the attachment, then it is set back to
    ''' relative, which leaves the stored link relative.
    ''' </summary>
    Public Sub addAttachmentToTopic(ByVal activeTopic As Topic)

        For Each link As Hyperlink In activeTopic.Hyperlinks
            Try
                If link.Address.Contains(".mmap") Then
                    If link.Absolute Then

                        activeTopic.Attachments.Add(link.Address)
                    Else
                        link.Absolute = True
                        activeTopic.Attachments.Add(link.Address)
                        link.Absolute = False
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & vbCrLf & ex.ToString)
            End Try
        Next link
    End Sub


    ''' <summary>
    ''' Walks every topic of the given map depth first. Each existing .mmap target, other than the
    ''' top map, is opened, recorded and searched in turn. A map already in aryLstTargetMaps is not
    ''' searched again, which stops cycles between linked maps.
    ''' </summary>
    Public Sub collectAllTargetMaps(ByVal o_targetMap As Document)
        For Each mmTopic As Topic In o_targetMap.Range(MmRange.mmRangeAllTopics)
            If mmTopic.Hyperlinks.Count > 0 Then



                For Each link As Hyperlink In mmTopic.Hyperlinks
                    If link.Address.Contains(".mmap") Then
                        ' Makes the link absolute so that File.Exists and the comparison with the
                        ' top map's FullName work on a full path; the setting is not changed back
                        ' here.
                        link.Absolute = True
                        If File.Exists(link.Address) Then
                            If link.Address <> o_MapToExportToHtml5.FullName Then 'to omit circular hyperlink references

                                ' The parameter is reused for the opened child map; the For Each
                                ' over the parent's topics is unaffected because its range was
                                ' taken before the loop began.
                                o_targetMap = Connect.OMapMm.Documents.Open(link.Address, , False)

                                If Not aryLstTargetMaps.Contains(o_targetMap) Then
                                    aryLstTargetMaps.Add(o_targetMap)
                                    aryLstTargetMapPaths.Add(o_targetMap.FullName)
                                    Me.Invoke(Sub() Label1.Text = "Processing: " & o_targetMap.Name)
                                    collectAllTargetMaps(o_targetMap)
                                End If


                            End If
                        End If
                    End If
                Next link
            End If
        Next

    End Sub

    ''' <summary>
    ''' Also handles RunWorkerCompleted but does nothing, so the OK result comes only from the other
    ''' handler.
    ''' </summary>
    Private Sub bgw_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

    End Sub
End Class
End Namespace
