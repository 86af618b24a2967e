Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Unpacks the resource package shipped in the install folder's Resources into the host library
''' folder (its entries start with Images\MAP), showing the progress. OK when every entry was written.
''' </summary>
Public Class frmZipExtractionProgress

    Private ReadOnly s_ZipFile As String = Connect.str_MapAppPath & "\Resources\MAP Resources.zip"
    Private ReadOnly s_TargetDirectory As String = f_GetMMLocalLibraryDirectory()

    Private Sub frmZipExtractionProgress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblStatus.Text = "Unpacking " & Path.GetFileName(s_ZipFile) & "..."
        bwExtract.RunWorkerAsync()
    End Sub

    Private Sub bwExtract_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwExtract.DoWork
        Using archive As ZipArchive = ZipFile.OpenRead(s_ZipFile)
            Dim i As Integer = 0
            For Each entry As ZipArchiveEntry In archive.Entries
                If bwExtract.CancellationPending Then
                    e.Cancel = True
                    Return
                End If
                Dim s_Destination As String = Path.Combine(s_TargetDirectory, entry.FullName)
                ' Entries ending in a slash are folders; files overwrite what an earlier unpack left.
                If entry.Name.Length = 0 Then
                    Directory.CreateDirectory(s_Destination)
                Else
                    Directory.CreateDirectory(Path.GetDirectoryName(s_Destination))
                    entry.ExtractToFile(s_Destination, True)
                End If
                i += 1
                bwExtract.ReportProgress(CInt(i * 100 / archive.Entries.Count), entry.FullName)
            Next
        End Using
    End Sub

    Private Sub bwExtract_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bwExtract.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        lblStatus.Text = CStr(e.UserState)
    End Sub

    Private Sub bwExtract_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwExtract.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Unpack MAP Resources")
            Me.DialogResult = DialogResult.Abort
        ElseIf e.Cancelled Then
            Me.DialogResult = DialogResult.Cancel
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The form closes when the worker has stopped at the next entry.
        bwExtract.CancelAsync()
        btnCancel.Enabled = False
    End Sub

End Class
