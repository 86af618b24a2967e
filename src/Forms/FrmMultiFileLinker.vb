' Links either a set of chosen files or the files of one folder to the primary selected topic of
' the active MindManager document, as hyperlinks, attachments or both. The constructor reads that
' topic to preset folder mode and to enable the clearing options. The link label fills either
' arrayFileList or sFolderToSearch. The link button then runs LinkFiles or LinkFolder, and both
' send each path through DoLinkingProcess. The radio and check handlers only keep dependent
' controls enabled or disabled, and GetRelativePath builds relative hyperlinks against the
' document's path.
Imports MAPforMindManager.MindMapUtilities

Imports Mindjet.MindManager.Interop
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Drawing
Imports System.IO
Imports System.ComponentModel
Namespace Forms
Public Class FrmMultiFileLinker
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    ''' <summary>
    ''' Full paths picked in files mode; it only grows as more selections are made and is read by
    ''' LinkFiles.
    ''' </summary>
    Dim arrayFileList As New ArrayList
    ''' <summary>
    ''' Folder read by LinkFolder; set either by the constructor from the topic's single hyperlink
    ''' or by the folder dialog.
    ''' </summary>
    Dim sFolderToSearch As String

    ''' <summary>
    ''' When every file is to be linked, LinkFolder ignores the per-type boxes, so they are greyed
    ''' out to match.
    ''' </summary>
    Private Sub cbAllFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAllFiles.CheckedChanged
        If cbAllFiles.CheckState = CheckState.Checked Then
            cbWord.Enabled = False
            cbExcel.Enabled = False
            cbPowerPoint.Enabled = False
            cbPdf.Enabled = False
            cbTxt.Enabled = False
            cbPng.Enabled = False
            cbJpg.Enabled = False
            cbGif.Enabled = False
            cbHtml.Enabled = False
            cbMmap.Enabled = False
        Else
            cbWord.Enabled = True
            cbExcel.Enabled = True
            cbPowerPoint.Enabled = True
            cbPdf.Enabled = True
            cbTxt.Enabled = True
            cbPng.Enabled = True
            cbJpg.Enabled = True
            cbGif.Enabled = True
            cbHtml.Enabled = True
            cbMmap.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Files mode links exactly the picked files, so all type filters are disabled and the link
    ''' label opens a file dialog instead of a folder dialog.
    ''' </summary>
    Private Sub rbFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFiles.CheckedChanged
        If rbFiles.Checked Then
            LinkLabel3.Text = "Select Files"
            cbAllFiles.Enabled = False
            cbWord.Enabled = False
            cbExcel.Enabled = False
            cbPowerPoint.Enabled = False
            cbPdf.Enabled = False
            cbTxt.Enabled = False
            cbPng.Enabled = False
            cbJpg.Enabled = False
            cbGif.Enabled = False
            cbHtml.Enabled = False
            cbMmap.Enabled = False

        Else
            LinkLabel3.Text = "Select Folder"
            cbAllFiles.Enabled = True
            ' If this changes the state, it also fires cbAllFiles_CheckedChanged, so folder mode
            ' starts by linking every file with the type boxes disabled.
            cbAllFiles.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Links every path in arrayFileList to the primary selected topic, after optionally wiping all
    ''' its existing attachments and hyperlinks.
    ''' </summary>
    Private Sub LinkFiles()
        Dim oDoc As Document = Connect.OMapMm.ActiveDocument
        Dim oTopic As Topic = oDoc.Selection.PrimaryTopic

        If cbClearAttachments.CheckState = CheckState.Checked Then
            ' Counting down from Count to 1 removes by 1-based index without shifting the indexes
            ' still to be visited.
            For indexAtt As Integer = oTopic.Attachments.Count To 1 Step -1
                oTopic.Attachments.Remove(indexAtt)
            Next
        End If
        If cbClearHyperlinks.CheckState = CheckState.Checked Then
            For indexLink As Integer = oTopic.Hyperlinks.Count To 1 Step -1
                oTopic.Hyperlinks.Remove(indexLink)
            Next
        End If

        For Each sFileName As String In arrayFileList
            DoLinkingProcess(sFileName, oTopic, oDoc)
        Next

        Dialogresult = DialogResult.OK

    End Sub
    ''' <summary>
    ''' Adds one file to the topic according to the mode radio buttons; "both" runs the hyperlink
    ''' steps and then the attachment steps. With overwrite checked, matching entries are first
    ''' collected and only then removed, so the topic's collection is not changed while it is being
    ''' enumerated.
    ''' </summary>
    Private Sub DoLinkingProcess(ByRef sFileName As String, ByRef oTopic As Topic, ByRef oDocument As Document)
        If rbHyperlink.Checked Then
            Dim arrayDeleteHyperlink As New ArrayList

            If cbOverwriteExisting.CheckState = CheckState.Checked Then
                For Each oExistingHyperlink As Hyperlink In oTopic.Hyperlinks
                    ' A hyperlink matches when its address equals the path or appears anywhere
                    ' inside it, e.g. address "a.pdf" matches "C:\Docs\a.pdf".
                    If sFileName = oExistingHyperlink.Address Or sFileName.Contains(oExistingHyperlink.Address) Then
                        arrayDeleteHyperlink.Add(oExistingHyperlink)
                    End If
                Next
            End If

            ' Each marked hyperlink is found again by address, its 1-based position is counted
            ' during the walk, and the first entry with that address is removed.
            For Each oHyperLink As Hyperlink In arrayDeleteHyperlink
                Dim iGetPosition As Integer = 0
                For Each oHyperlink2 As Hyperlink In oTopic.Hyperlinks
                    iGetPosition += 1
                    If oHyperLink.Address = oHyperlink2.Address Then
                        oTopic.Hyperlinks.Remove(iGetPosition)
                        Exit For
                    End If
                Next
            Next

            ' Absolute keeps the full path; otherwise the path is rewritten relative to the
            ' document's path, e.g. "C:\Docs\a.pdf" from "C:\Maps\Project" becomes
            ' "..\..\Docs\a.pdf".
            If cbAbsoluteLinks.CheckState = CheckState.Checked Then
                Dim oHyperlink As Hyperlink = oTopic.CreateHyperlink(sFileName)
                oHyperlink.Absolute = True

            Else
                Dim oHyperlink As Hyperlink = oTopic.CreateHyperlink(GetRelativePath(sFileName, oDocument.Path))
                oHyperlink.Absolute = False
            End If


        ElseIf rbAttachment.Checked Then


            Dim arrayDeleteAttachment As New ArrayList
            If cbOverwriteExisting.CheckState = CheckState.Checked Then
                For Each oExistingAttachment As Attachment In oTopic.Attachments
                    ' An attachment matches when its FileName occurs within the full path, so a
                    ' stored "a.pdf" matches "C:\Docs\a.pdf".
                    If sFileName.Contains(oExistingAttachment.FileName) Then
                        arrayDeleteAttachment.Add(oExistingAttachment)
                    End If
                Next
            End If

            For Each oAttachment As Attachment In arrayDeleteAttachment
                Dim iGetPosition As Integer = 0
                For Each oExistingIndex As Attachment In oTopic.Attachments
                    iGetPosition += 1
                    If oAttachment.FileName = oExistingIndex.FileName Then
                        oTopic.Attachments.Remove(iGetPosition)
                        Exit For
                    End If
                Next
            Next

            ' Without overwrite, the file is added even if an attachment of the same name already
            ' exists.
            oTopic.Attachments.Add(sFileName)


        ElseIf rbBoth.Checked Then
            Dim arrayDeleteHyperlink As New ArrayList

            If cbOverwriteExisting.CheckState = CheckState.Checked Then
                For Each oExistingHyperlink As Hyperlink In oTopic.Hyperlinks
                    If sFileName = oExistingHyperlink.Address Or sFileName.Contains(oExistingHyperlink.Address) Then
                        arrayDeleteHyperlink.Add(oExistingHyperlink)
                    End If
                Next
            End If

            For Each oHyperLink As Hyperlink In arrayDeleteHyperlink
                Dim iGetPosition As Integer = 0
                For Each oHyperlink2 As Hyperlink In oTopic.Hyperlinks
                    iGetPosition += 1
                    If oHyperLink.Address = oHyperlink2.Address Then
                        oTopic.Hyperlinks.Remove(iGetPosition)
                        Exit For
                    End If
                Next
            Next

            If cbAbsoluteLinks.CheckState = CheckState.Checked Then
                Dim oHyperlink As Hyperlink = oTopic.CreateHyperlink(sFileName)
                oHyperlink.Absolute = True
            Else
                Dim oHyperlink As Hyperlink = oTopic.CreateHyperlink(GetRelativePath(sFileName, oDocument.Path))
                oHyperlink.Absolute = False
            End If

            Dim arrayDeleteAttachment As New ArrayList
            If cbOverwriteExisting.CheckState = CheckState.Checked Then
                For Each oExistingAttachment As Attachment In oTopic.Attachments
                    If sFileName.Contains(oExistingAttachment.FileName) Then
                        arrayDeleteAttachment.Add(oExistingAttachment)
                    End If
                Next
            End If

            For Each oAttachment As Attachment In arrayDeleteAttachment
                Dim iGetPosition As Integer = 0
                For Each oExistingIndex As Attachment In oTopic.Attachments
                    iGetPosition += 1
                    If oAttachment.FileName = oExistingIndex.FileName Then
                        oTopic.Attachments.Remove(iGetPosition)
                        Exit For
                    End If
                Next
            Next

            oTopic.Attachments.Add(sFileName)


        End If

      

    End Sub

    ''' <summary>
    ''' Links files found directly in sFolderToSearch, either all of them or only those whose
    ''' extension matches a checked type box.
    ''' </summary>
    Private Sub LinkFolder()
        Dim oDoc As Document = Connect.OMapMm.ActiveDocument
        Dim oTopic As Topic = oDoc.Selection.PrimaryTopic

        Dim dirInfo As New DirectoryInfo(sFolderToSearch)

        If cbAllFiles.CheckState = CheckState.Checked Then
            ' GetFiles without arguments lists only the folder's own files, not those in
            ' subfolders.
            For Each file As FileInfo In dirInfo.GetFiles()
                Dim sFile As String
                sFile = file.FullName
                DoLinkingProcess(sFile, oTopic, oDoc)
            Next
        ElseIf cbAllFiles.CheckState = CheckState.Unchecked Then
            ' Reached only when "all files" is unchecked; an indeterminate state runs neither
            ' branch and links nothing.
            For Each file As FileInfo In dirInfo.GetFiles()
                Dim sFile As String
                ' Lower-casing makes ".PDF" match ".pdf"; extensions not listed below are skipped
                ' without notice.
                sFile = file.Extension.ToString.ToLower
                Select Case sFile
                    Case ".doc", ".docx"
                        If cbWord.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".xls", ".xlsx"
                        If cbExcel.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".ppt", ".pptx"
                        If cbPowerPoint.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".pdf"
                        If cbPdf.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".txt"
                        If cbTxt.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".png"
                        If cbPng.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".jpg", ".jpeg"
                        If cbJpg.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".gif"
                        If cbGif.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".htm", ".html"
                        If cbHtml.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                    Case ".map", ".mmap"
                        If cbMmap.CheckState = CheckState.Checked Then
                            DoLinkingProcess(file.FullName, oTopic, oDoc)
                        End If
                End Select
            Next

        End If

        Dialogresult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The link button stays disabled until a file list or folder is shown in the text box, which
    ''' the dialogs and the constructor do by setting its text.
    ''' </summary>
    Private Sub txtFiles_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiles.TextChanged
        If txtFiles.Text.Length > 0 Then
            btnLinkFiles.Enabled = True
        Else
            btnLinkFiles.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds a path to p_fullDestinationPath relative to p_startPath. It counts the shared leading
    ''' components, compared case-insensitively, then steps up once per remaining start component
    ''' and down through the remaining destination components.
    ''' </summary>
    Public Shared Function GetRelativePath(ByVal p_fullDestinationPath As String, ByVal p_startPath As String) As String
        Dim _pathSeparatorChar As Char = Path.DirectorySeparatorChar

        ' Trim disimilar paths
        Dim _startPath As String = Path.GetFullPath(p_startPath)
        ' Removing the trailing separator makes "C:\Maps\" and "C:\Maps" split into the same
        ' parts, with no empty last part.
        _startPath = _startPath.TrimEnd(_pathSeparatorChar)
        Dim _destinationPath As String = p_fullDestinationPath

        ' Split paths into components
        Dim _startPathParts As String() = _startPath.Split(_pathSeparatorChar)
        Dim _destinationPathParts As String() = _destinationPath.Split(_pathSeparatorChar)

        ' Get number of identical parts
        Dim _samePartsCounter As Integer = 0
        ' For "C:\Maps\Project" and "C:\Docs\a.pdf" only "C:" matches, so the counter stops at 1.
        Do While _samePartsCounter < _startPathParts.Length AndAlso _samePartsCounter < _destinationPathParts.Length AndAlso _startPathParts(_samePartsCounter).Equals(_destinationPathParts(_samePartsCounter), StringComparison.InvariantCultureIgnoreCase)
            _samePartsCounter += 1
        Loop

        ' If nothing match... Return complete destination
        If _samePartsCounter = 0 Then
            ' With no shared first component, such as on different drives, there is nothing to be
            ' relative to, so the destination is returned as given.
            GetRelativePath = _destinationPath
            Exit Function
        End If

        Dim _relPath As New Text.StringBuilder

        ' Re-add missing paths
        For i As Integer = _samePartsCounter To _startPathParts.Length - 1
            ' One ".." per start component past the shared prefix; in the example, "Maps" and
            ' "Project" give "..\..\".
            _relPath.Append(".." & Path.DirectorySeparatorChar)
        Next

        ' Add other path elements
        For i As Integer = _samePartsCounter To _destinationPathParts.Length - 1
            ' Continuing the example, "Docs" and "a.pdf" are appended, each followed by a
            ' separator.
            _relPath.Append(_destinationPathParts(i) & Path.DirectorySeparatorChar)
        Next

        ' Remove last \
        With _relPath
            ' Drops the separator appended after the last destination component.
            .Length -= 1
        End With

        ' return
        GetRelativePath = _relPath.ToString
    End Function

    ''' <summary>
    ''' Inspects the primary selected topic of the active document to preset the dialog before it is
    ''' shown.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim oTopic As Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic
        ' A topic holding exactly one hyperlink that points to an existing folder switches the
        ' dialog into folder mode with that folder preselected.
        If oTopic.Hyperlinks.Count = 1 Then
            Dim oFolderMaybe As New DirectoryInfo(oTopic.Hyperlink.Address)
            If oFolderMaybe.Exists Then
                rbFolder.Checked = True
                sFolderToSearch = oFolderMaybe.FullName
                txtFiles.Text = sFolderToSearch
                LinkLabel3.Text = "Select Folder"
            End If
        End If
        ' The clear options are offered only when there is something to clear, and overwrite only
        ' when the topic already has hyperlinks or attachments.
        If oTopic.Hyperlinks.Count > 0 Then
            cbClearHyperlinks.Enabled = True
        Else
            cbClearHyperlinks.Enabled = False
        End If
        If oTopic.Attachments.Count > 0 Then
            cbClearAttachments.Enabled = True
        Else
            cbClearAttachments.Enabled = False
        End If
        If oTopic.Hyperlinks.Count = 0 And oTopic.Attachments.Count = 0 Then
            cbOverwriteExisting.Enabled = False
        Else
            cbOverwriteExisting.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The absolute/relative choice only affects hyperlinks, so it is disabled when only
    ''' attachments are created.
    ''' </summary>
    Private Sub rbAttachment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAttachment.CheckedChanged
        If rbAttachment.Checked Then
            cbAbsoluteLinks.Enabled = False
        Else
            cbAbsoluteLinks.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the operation for the chosen mode; setting DialogResult then closes the form when it
    ''' was shown with ShowDialog.
    ''' </summary>
    Private Sub btnLinkFiles_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLinkFiles.Click
        If rbFiles.Checked = True Then
            LinkFiles()
        ElseIf rbFolder.Checked Then
            LinkFolder()
        End If
        Dialogresult = DialogResult.OK
    End Sub

    Private Sub btnClose_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dialogresult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Opens a multi-select file dialog in files mode or a folder dialog in folder mode, and stores
    ''' the result for LinkFiles or LinkFolder.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If rbFiles.Checked Then
            Dim ofFilesOpen As New OpenFileDialog
            ofFilesOpen.Multiselect = True
            ofFilesOpen.Title = "Select files to add to the selected Map Topic"
            ofFilesOpen.RestoreDirectory = True
            If ofFilesOpen.ShowDialog() = DialogResult.OK Then
                For Each sFileName As String In ofFilesOpen.FileNames
                    ' Each further selection adds to the earlier ones rather than replacing them.
                    arrayFileList.Add(sFileName)
                    Dim oFileToShow As New FileInfo(sFileName)
                    ' Only the short name is shown, each followed by ", "; the full paths stay in
                    ' arrayFileList.
                    txtFiles.Text = txtFiles.Text & oFileToShow.Name & ", "
                Next

            End If
        ElseIf rbFolder.Checked Then
            Dim ofFolderOpen As New Windows.Forms.FolderBrowserDialog
            ofFolderOpen.Description = "Select the Folder to process"
            If ofFolderOpen.ShowDialog = DialogResult.OK Then
                Dim oFolder As New DirectoryInfo(ofFolderOpen.SelectedPath)
                ' Folder mode keeps only the one chosen folder; a new choice replaces the old one.
                sFolderToSearch = oFolder.FullName
                txtFiles.Text = sFolderToSearch
            End If
        End If

    End Sub
End Class
End Namespace
