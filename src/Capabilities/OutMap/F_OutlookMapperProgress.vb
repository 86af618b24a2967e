' Copies the mails of a selected Outlook folder into a MindManager map on a background worker,
' showing progress on this form. The worker starts as soon as the form is constructed. It first
' counts mail items to size the progress bar, then hands p_Callback to
' clsTransactionWrapper.Execute. The callback adds a styled folder topic and walks the folder,
' adding one subtopic per mail with optional properties, a sender link, plain-text notes, a saved
' .msg file and attachments. Files are staged in Connect.str_GeneralTempFolder and deleted after
' the run. Control updates go through Invoke, and closing the form requests cancellation, which
' the folder walk checks before each item and subfolder.
Imports Mindjet.MindManager.Interop
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Capabilities.OutMap
Public Class F_OutlookMapperProgress


    ''' <summary>
    ''' Runs off the UI thread, so every label and progress bar change is passed to the form's
    ''' thread with Me.Invoke.
    ''' </summary>
    Private Sub bgw_DoWOrk(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Me.Invoke(Sub() Label4.Text = "Preparing Items... Please Wait!")
            Me.Invoke(Sub() Label3.Text = "Calculating")
            Me.Invoke(Sub() Label6.Text = "Calculating")

            Me.Invoke(Sub() ProgressBarAdv1.Value = 0)
            Me.Invoke(Sub() ProgressBarAdv1.Maximum = 0)
            ' ItemCount must be zeroed here because countItemsToProcess only adds to it.
            ItemCount = 0

            'Count elements 
            countItemsToProcess(mySelectedFolder)
            ' The maximum is set only once counting is done. Both the count and the increment in
            ' ExecuteMailItem cover mail items only, so a run with no errors ends with the bar
            ' full.
            Me.Invoke(Sub() ProgressBarAdv1.Maximum = ItemCount)
            Me.Invoke(Sub() Label4.Text = "Processing Items... Please Wait!")

            Dim tw As New clsTransactionWrapper("OutMap")
            ' The callback receives the map document, and the whole folder is mapped inside it.
            tw.Execute(oMap, AddressOf p_Callback, False, "", "")

            'Try cleaning up the temp folder
            tw.Destroy()
            ' Deletes every file directly in the temp folder, including the .msg and attachment
            ' files ExecuteMailItem staged there during this run.
            Dim dir As DirectoryInfo = New DirectoryInfo(Connect.str_GeneralTempFolder)
            Dim dia As FileInfo() = dir.GetFiles()
            For Each foa As FileInfo In dia
                foa.Delete()
            Next foa

        Catch ex As Exception
            ' Any failure, including one from the cleanup, is only shown. The worker still ends
            ' normally, so bgw_Completed runs.
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Counts only MailItem objects, because the other type branches are empty. A failing item is
    ''' reported and counting goes on. Subfolders are counted under the same setting
    ''' ProcessSelectedFolderToMap tests. Example: 3 mails and a meeting at top, plus 2 mails in a
    ''' subfolder, give 5 when recursive and 3 otherwise.
    ''' </summary>
    Public Sub countItemsToProcess(ByRef folderToProcess As Outlook.Folder)
        Dim whatAmI As Object

        For Each whatAmI In folderToProcess.Items
            Try
                If TypeOf whatAmI Is Outlook.MailItem Then
                    ItemCount = ItemCount + 1
                ElseIf TypeOf whatAmI Is Outlook.MeetingItem Then
                ElseIf TypeOf whatAmI Is Outlook.ContactItem Then
                ElseIf TypeOf whatAmI Is Outlook.TaskItem Then
                ElseIf TypeOf whatAmI Is Outlook.JournalItem Then
                Else
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next

        If My.Settings.settOutMapRecursive Then
            For Each f As Outlook.Folder In folderToProcess.Folders
                countItemsToProcess(f)
            Next
        End If

    End Sub
    ''' <summary>
    ''' The new topic hangs under the document's selected primary topic. It replaces the shared
    ''' oTopic and gets the same rounded, blue-filled, white-text style used for subfolder topics.
    ''' </summary>
    Public Sub p_Callback(ByVal oDocument As Mindjet.MindManager.Interop.Document)
        oTopic = oDocument.Selection.PrimaryTopic
        oTopic = oTopic.AddSubTopic(mySelectedFolder.Name)
        oTopic.Shape.SetTypes(MmStandardTopicShape.mmStandardTopicShapeRoundedRectangle, MmFloatingTopicShape.mmFloatingTopicShapeNone, MmCalloutTopicShape.mmCalloutTopicShapeNone)
        oTopic.FillColor.SetARGB(255, 117, 138, 214)
        oTopic.TextColor.SetARGB(255, 255, 255, 255)
        oTopic.Font.Size = 12
        oTopic.Shape.SetLeftMargins(2, 2, 2)
        oTopic.Shape.SetRightMargins(2, 2, 2)
        oTopic.Shape.SetTopMargins(2, 2, 2)
        oTopic.Shape.SetBottomMargins(2, 2, 2)
        ProcessSelectedFolderToMap(mySelectedFolder, oTopic)
    End Sub
    ''' <summary>
    ''' Maps mails first, then, if recursive, adds one styled topic per subfolder and recurses into
    ''' it. Cancellation is checked before each item and each subfolder, so a stop leaves a partial
    ''' map. Label3 shows the current folder, and Label6 is cleared before each item.
    ''' </summary>
    Public Sub ProcessSelectedFolderToMap(ByRef folderToProcessToMap As Outlook.Folder, ByRef parentTopic As Mindjet.MindManager.Interop.Topic)

        For Each folderObject As Object In folderToProcessToMap.Items
            ' Closing the form asks the worker to stop; the mails mapped so far stay.
            If Me.BackgroundWorker1.CancellationPending Then Exit For
            Me.Invoke(New Action(Of String)(Sub(n) Label3.Text = n), folderToProcessToMap.Name)
            Me.Invoke(Sub() Label6.Text = "")
            Try
                If TypeOf folderObject Is Outlook.MailItem Then
                    ExecuteMailItem(folderObject, parentTopic)
                ElseIf TypeOf folderObject Is Outlook.MeetingItem Then
                ElseIf TypeOf folderObject Is Outlook.ContactItem Then
                ElseIf TypeOf folderObject Is Outlook.TaskItem Then
                ElseIf TypeOf folderObject Is Outlook.JournalItem Then
                ElseIf TypeOf folderObject Is Outlook.AppointmentItem Then
                Else
                End If

            Catch ex As Exception
                ' A failing item is reported and skipped. Its progress increment is lost, so the
                ' bar may not reach its maximum.
                MsgBox(ex.Message)

            End Try
        Next

        If My.Settings.settOutMapRecursive Then
            Dim newtopic As Mindjet.MindManager.Interop.Topic = Nothing
            For Each f As Outlook.Folder In folderToProcessToMap.Folders
                If Me.BackgroundWorker1.CancellationPending Then Exit For
                newtopic = parentTopic.AddSubTopic(f.Name)
                newtopic.Shape.SetTypes(MmStandardTopicShape.mmStandardTopicShapeRoundedRectangle, MmFloatingTopicShape.mmFloatingTopicShapeNone, MmCalloutTopicShape.mmCalloutTopicShapeNone)
                newtopic.FillColor.SetARGB(255, 117, 138, 214)
                newtopic.TextColor.SetARGB(255, 255, 255, 255)
                newtopic.Font.Size = 12
                newtopic.Shape.SetLeftMargins(2, 2, 2)
                newtopic.Shape.SetRightMargins(2, 2, 2)
                newtopic.Shape.SetTopMargins(2, 2, 2)
                newtopic.Shape.SetBottomMargins(2, 2, 2)
                ProcessSelectedFolderToMap(f, newtopic)
                ' Collapsed only after the recursion has filled the subfolder topic.
                newtopic.Collapsed = True
            Next
        End If


    End Sub
    ''' <summary>
    ''' Adds one topic per mail under oSubTopic. Each My.Settings flag then adds one optional part:
    ''' properties, hyperlink, notes, a .msg file or attachments. The topic ends by advancing the
    ''' progress bar once.
    ''' </summary>
    Public Sub ExecuteMailItem(ByRef folderObject As Object, ByRef oSubTopic As Mindjet.MindManager.Interop.Topic)
        Dim oMail As Outlook.MailItem
        oMail = CType(folderObject, Outlook.MailItem)
        Dim mk As Mindjet.MindManager.Interop.Topic
        'Create a new topic per email

        Dim strsubject As String
        If Not oMail.Subject Is Nothing Then
            strsubject = oMail.Subject
            Me.Invoke(Sub() Label6.Text = strsubject)

            ' Subjects longer than 40 characters are cut to 37 and given "...", so they show as
            ' exactly 40. Example: a 45-character subject keeps its first 37. Subjects of 38 to 40
            ' characters stay as they are.
            If strsubject.Length > 40 Then
                Do Until strsubject.Length <= 37
                    strsubject = strsubject.Substring(0, strsubject.Length - 1)
                Loop
                strsubject = strsubject & "..."
            End If

            mk = oSubTopic.AddSubTopic(strsubject)
        Else
            ' A missing subject leaves Label6 blank and uses a fixed caption.
            mk = oSubTopic.AddSubTopic("No Subject")
        End If


        mk.Shape.SetTypes(MmStandardTopicShape.mmStandardTopicShapeNone, MmFloatingTopicShape.mmFloatingTopicShapeNone, MmCalloutTopicShape.mmCalloutTopicShapeNone)
        mk.FillColor.SetARGB(255, 255, 255, 255)

        ' Four properties are added: To and From as text, Sent and Received as date and time. A
        ' null To or SenderName falls back to "N/A". The data container is hidden afterwards.
        If My.Settings.SettOutMapProperties Then
            Dim CPATable As Mindjet.MindManager.Interop.CustomProperties
            CPATable = mk.DataContainer.InsertCustomProperties
            Dim oToField As Mindjet.MindManager.Interop.CustomProperty
            Dim oFromField As Mindjet.MindManager.Interop.CustomProperty
            Dim oSentField As Mindjet.MindManager.Interop.CustomProperty
            Dim oReceiveField As Mindjet.MindManager.Interop.CustomProperty
            oToField = CPATable.CustomPropertyCollection.AddCustomProperty("To:", "To:", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)

            oFromField = CPATable.CustomPropertyCollection.AddCustomProperty("From:", "From:", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
            oSentField = CPATable.CustomPropertyCollection.AddCustomProperty("Sent:", "Sent:", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)

            oReceiveField = CPATable.CustomPropertyCollection.AddCustomProperty("Received:", "Received:", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)
            If Not oMail.To Is Nothing Then
                oToField.Value = oMail.To
            Else
                oToField.Value = "N/A"
            End If


            If Not oMail.SenderName Is Nothing Then
                oFromField.Value = oMail.SenderName
            Else
                oFromField.Value = "N/A"
            End If

            oSentField.Value = oMail.SentOn
            oReceiveField.Value = oMail.ReceivedTime
            mk.DataContainer.Visible = False

        End If


        If My.Settings.settOutMapReturnAddress Then
            If Not oMail.SenderEmailAddress Is Nothing Then
                ' Lowercasing first makes "NoReply@..." or "NO_REPLY@..." match too, so such
                ' senders get no mailto link.
                If Not (oMail.SenderEmailAddress.ToLower.Contains("noreply") Or oMail.SenderEmailAddress.ToLower.Contains("no_reply")) Then
                    mk.CreateHyperlink("mailto:" & oMail.SenderEmailAddress)
                End If
            End If
        End If

        If My.Settings.settOutMapMsgBody Then
            If Not oMail.Body Is Nothing Then
                ' Entities are decoded before tags are stripped, so text written as &lt;b&gt; is
                ' removed as a tag too.
                Dim mybody As String = System.Net.WebUtility.HtmlDecode(oMail.Body)
                mybody = RemoveHTMLTags(mybody)

                ' fullbody starts as Nothing, which VB concatenation treats as empty.
                ' Whitespace-only lines are dropped, leading whitespace is trimmed, and one extra
                ' CrLf is added at the end. Example: "Hi", "", "  there" become
                ' "Hi\r\nthere\r\n\r\n".
                Dim fullbody As String = Nothing
                Dim sLine As String = ""
                Dim myString As New System.IO.StringReader(mybody)
                Do

                    sLine = myString.ReadLine()
                    If sLine Is Nothing Then
                        fullbody = fullbody & vbCrLf
                        Exit Do
                    Else
                        If Not sLine.Trim.Length = 0 Then
                            ' The Keys values used here are the character codes for tab, line
                            ' feed, carriage return and space.
                            sLine = sLine.TrimStart(Chr(Keys.Tab), Chr(Keys.LineFeed), Chr(Keys.Return), Chr(Keys.Space))
                            sLine = sLine.TrimStart(Chr(Keys.Tab))

                            fullbody = fullbody & sLine & vbCrLf
                        End If
                    End If

                Loop

                ' The notes begin with the full, untruncated subject (an empty line when it is
                ' null), followed by the cleaned body. They are committed and then set to
                ' read-only.
                mk.Notes.Text = oMail.Subject & vbCrLf & fullbody
                mk.Notes.Commit()
                mk.Notes.ReadOnly = True

                mybody = Nothing
                sLine = Nothing
                fullbody = Nothing
                myString = Nothing

            End If
        End If

        If My.Settings.SettOutMapSaveMsg Then
            Dim MyEmailfilename As String
            ' The GUID keeps file names apart when subjects repeat. Invalid file name characters
            ' become spaces, and the name is trimmed after each replacement. A null subject gives
            ' "-<guid>.msg".
            MyEmailfilename = oMail.Subject & "-" & Guid.NewGuid.ToString & ".msg"

            Dim invalidChars() As Char = IO.Path.GetInvalidFileNameChars()
            For Each c As Char In invalidChars
                MyEmailfilename = MyEmailfilename.Replace(c, " ").Trim()
            Next
            oMail.SaveAs(Connect.str_GeneralTempFolder + "\" + MyEmailfilename)

            mk.Attachments.Add(Connect.str_GeneralTempFolder + "\" + MyEmailfilename)
        End If

        If My.Settings.settOutMapSaveAttachments Then
            If oMail.Attachments.Count > 0 Then
                Dim Attachment As Outlook.Attachment
                For Each Attachment In oMail.Attachments
                    ' The attachment's own name is sanitised and saved under the temp folder
                    ' before it is added to the topic.
                    Dim attachmentFileName As String = GetAttachmentFileName(Attachment.FileName)

                    'save a copy of attachment to temp path
                    Attachment.SaveAsFile(Connect.str_GeneralTempFolder + "\" + attachmentFileName)

                    'then add attachment from local path 
                    mk.Attachments.Add(Connect.str_GeneralTempFolder + "\" + attachmentFileName)
                Next
            End If

        End If

        ' One increment per mail that reaches this point, matching one unit of ItemCount.
        Me.Invoke(Sub() ProgressBarAdv1.Increment())


    End Sub
    ''' <summary>
    ''' A null name becomes empty, and invalid characters become spaces. If only dots and spaces
    ''' remain (for example "..", or the empty name from null), a GUID is used instead, so the
    ''' result is never empty.
    ''' </summary>
    Private Function GetAttachmentFileName(ByVal fileName As String) As String
        Dim name As String = If(fileName, "")
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            name = name.Replace(c, " "c)
        Next
        name = name.Trim()
        If name.Trim("."c, " "c).Length = 0 Then
            name = Guid.NewGuid.ToString
        End If
        Return name
    End Function
    Public Function RemoveHTMLTags(ByVal HTMLCode As String) As String
        ' Removes everything from "<" to the next ">". A "<" with no later ">" is kept. Example:
        ' "a<b>c" gives "ac".
        Return Regex.Replace(HTMLCode, "<[^>]*>", "")
    End Function

    Private Sub bgw_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs whether the work finished, stopped on cancellation or ended in the catch block.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK 'Setting a property to store OK pressed
    End Sub
    ''' <summary>
    ''' Closing the form while the worker runs requests cancellation and reports Cancel.
    ''' </summary>
    Private Sub cancelAsyncButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        ' Only a busy worker is cancelled. Otherwise the close goes ahead with the current
        ' DialogResult.
        If Me.BackgroundWorker1.WorkerSupportsCancellation AndAlso Me.BackgroundWorker1.IsBusy Then
            ' Cancel the asynchronous operation.
            Me.BackgroundWorker1.CancelAsync()
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        End If
    End Sub

    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)
#Region "Constructor"

    ''' <summary>
    ''' mySelectedFolder and oMap must already hold values when the form is constructed, because the
    ''' worker can read them at once.
    ''' </summary>
    Public Sub New()

        'Required for Windows Form Designer support
        InitializeComponent()
        ' Starts the asynchronous operation.
        Me.BackgroundWorker1.WorkerSupportsCancellation = True

        ' The worker hands its control updates to this form's thread (Invoke), which needs the handle.
        Me.CreateHandle()
        ' Guards against a second start while a run is still in progress.
        If (Not Me.BackgroundWorker1.IsBusy) Then
            Me.BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

#End Region


End Class
End Namespace
