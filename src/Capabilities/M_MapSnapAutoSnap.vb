Imports System.ComponentModel
Imports System.Windows.Forms
Imports Mindjet.MindManager.Interop
Imports System.IO

Namespace Capabilities
Module M_MapSnapAutoSnap

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach DoWork and RunWorkerCompleted. One worker
    ''' instance serves every call to BackgroundRefreshStart.
    ''' </summary>
    Private WithEvents _backgoundWorkerWorkerRefresh As New BackgroundWorker

    ''' <summary>
    ''' Set from the cleaned document name in sub_CreateAutoMapSnap and reused to build all three
    ''' folder paths and both file names.
    ''' </summary>
    Private s_MapName As String = String.Empty
    Private s_SnapDirectory As String
    Private s_SnapImageDirectory As String
    Private s_AutoSnapDirectory As String
    ''' <summary>
    ''' Written by BackgroundRefreshStart before the worker starts and read by DoWork to pick the
    ''' schedule case.
    ''' </summary>
    Private i_Minutes As Integer
    Private i_NumberOfSnapsToKeep As Integer

    Public Sub BackgroundRefreshStart()

        ' The minute is captured on the calling thread so DoWork acts on the minute of the tick,
        ' even if the worker starts later. For example, a tick at hh:30:00 stores 30.
        i_Minutes = Date.Now.Minute

        _backgoundWorkerWorkerRefresh.WorkerSupportsCancellation = True

        ' If a previous run is still busy, this tick is dropped rather than queued, and i_Minutes
        ' has already been overwritten.
        If Not _backgoundWorkerWorkerRefresh.IsBusy = True Then
            _backgoundWorkerWorkerRefresh.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Runs on a worker thread. An exception thrown here or in sub_CreateAutoMapSnap ends the run
    ''' and reaches bgw_Completed through e.Error.
    ''' </summary>
    Private Sub bgw_DoWOrk(sender As Object, _
                           e As DoWorkEventArgs) _
    Handles _backgoundWorkerWorkerRefresh.DoWork

        ' A map whose AutoSnapInterval is N is snapped at minutes that are multiples of N. "60"
        ' matches only at 0; "30" at 0 and 30; "15" at 0, 15, 30 and 45; "10" at 0, 10, 20, 30, 40
        ' and 50; "5" at every case. For example, minute 20 selects maps set to "10" or "5". Any
        ' minute not listed does nothing.
        Select Case i_Minutes

            Case 0
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    ' Both attributes are compared to exact string values, so AutoSnapEnabled must
                    ' read "True" and the interval must be one of the listed strings.
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "60" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "30" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "15" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            ' Minutes 5, 25, 35 and 55 are not multiples of 10 or 15, so only 5-minute maps
            ' qualify.
            Case 5
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5" Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 10
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 15
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "15" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 20
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 25
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 30
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "30" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "15" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 35
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 40
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 45
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "15" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 50
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                       (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10" Or _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
            Case 55
                For Each cur_OMapDoc As Mindjet.MindManager.Interop.Document In OMapMm.Maps(False)
                    If (cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True" AndAlso _
                        cur_OMapDoc.CentralTopic("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                        sub_CreateAutoMapSnap(cur_OMapDoc)
                    End If
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Shows e.Error from a failed DoWork.
    ''' </summary>
    Private Sub bgw_Completed(sender As Object, _
                              e As System.ComponentModel.AsyncCompletedEventArgs) _
                              Handles _backgoundWorkerWorkerRefresh.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            ' Shows the message followed by the full exception text, which includes the stack
            ' trace.
            MsgBox(e.Error.Message & vbNewLine & e.Error.ToString)
        End If
    End Sub


    ''' <summary>
    ''' Saves one map copy, optionally exports an image, then trims both snap folders. Every step
    ''' reads its settings from the map's central topic attributes.
    ''' </summary>
    Public Sub sub_CreateAutoMapSnap(ByRef o_Document As Mindjet.MindManager.Interop.Document)

        ' CleanInput's result becomes the base for folder and file names.
        s_MapName = CleanInput(o_Document.Name)
        ' Drops the last five characters, the length of ".mmap", when the name ends in that
        ' extension.
        If o_Document.Name.EndsWith(".mmap", StringComparison.OrdinalIgnoreCase) AndAlso s_MapName.Length >= 5 Then
            s_MapName = s_MapName.Substring(0, s_MapName.Length - 5)
        End If

        ' No separator is inserted between the default directory and the map name, so the folder
        ' is exactly the two strings joined.
        s_SnapDirectory = M_MapSnap.s_MapSnapDefaultDirectory & s_MapName
        'snap images directory

        s_SnapImageDirectory = M_MapSnap.s_MapSnapDefaultDirectory & s_MapName & "\Auto Snap Images"
        'snap auto snaps directory

        s_AutoSnapDirectory = M_MapSnap.s_MapSnapDefaultDirectory & s_MapName & "\Auto Snaps"


        ' One timestamp is shared by the map copy and its image so the pair carries the same
        ' suffix. In this format string, T and Z are literal characters between and after the
        ' 24-hour date and time digits.
        Dim s_CurrentDateTime As String = Date.Now.ToString("yyyyMMddTHHmmssZ")

        Try
            ' For a map "Plan" at version 3 this gives "<default>Plan\Auto
            ' Snaps\Plan_Rev_3_<timestamp>.mmap".
            Dim s_FilePath As String = s_AutoSnapDirectory & "\" & s_MapName & "_Rev_" & o_Document.Properties.Version.ToString & "_" & s_CurrentDateTime & ".mmap"

            o_Document.SaveAs(s_FilePath, True)
        Catch ex As Exception
            ' A failed save is reported and execution continues, so the image export and pruning
            ' still run.
            MsgBox(ex.Message & vbNewLine & ex.ToString)
        End Try

        ' The image is exported only when CreateSnapImage reads exactly "True".
        If o_Document.CentralTopic("http://OlympicMapSnap").GetAttributeValue("CreateSnapImage") = "True" Then
            Try
                Dim s_ImageFilePath As String = s_SnapImageDirectory & "\" & s_MapName & "_Rev_" & o_Document.Properties.Version.ToString & "_" & s_CurrentDateTime & ".png"
                ' Exported as a 1024 by 768 PNG into the "Auto Snap Images" folder, with the same
                ' name stem as the map copy.
                Dim o_ImageFlag As Boolean = o_Document.GraphicExport.ExportSized(s_ImageFilePath, MmGraphicType.mmGraphicTypePng, 1024, 768, True, False)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' Pruning runs only when UnlimitedSnaps is exactly "False". Any other value, including a
        ' missing one, keeps every file.
        If (o_Document.CentralTopic("http://OlympicMapSnap").GetAttributeValue("UnlimitedSnaps") = "False") Then

            ' The attribute string is converted implicitly to Integer, so a non-numeric value
            ' throws here and surfaces through bgw_Completed.
            i_NumberOfSnapsToKeep = o_Document.CentralTopic("http://OlympicMapSnap").GetAttributeValue("NumberOfSnapsToKeep")
            Dim dirInfoAutoSnap As New DirectoryInfo(s_AutoSnapDirectory)
            Dim dirInfoImageSnap As New DirectoryInfo(s_SnapImageDirectory)

            ' Every file in the folder is counted, not only .mmap files.
            Dim i_FileCount As Integer = My.Computer.FileSystem.GetFiles(s_AutoSnapDirectory).Count

            ' Each pass deletes one map copy and one image, and the count is lowered by one
            ' instead of being recounted. For example, with 8 files and a keep value of 6, two
            ' passes run.
            While i_FileCount > i_NumberOfSnapsToKeep

                Dim s_FilePath As String = String.Empty
                ' Starting the search at Now means any file created earlier can be chosen. The
                ' file with the earliest CreationTime wins.
                Dim o_oldestFileDate As DateTime = Now
                Dim o_oldestImageFileDate As DateTime = Now
                For Each curruntFile As FileInfo In dirInfoAutoSnap.GetFiles()
                    If curruntFile.CreationTime < o_oldestFileDate Then
                        o_oldestFileDate = curruntFile.CreationTime
                        s_FilePath = curruntFile.FullName
                    End If
                Next
                System.IO.File.Delete(s_FilePath)

                ' The image folder is scanned separately by its own creation times, and s_FilePath
                ' is reused for the oldest image found.
                For Each currentImageFile As FileInfo In dirInfoImageSnap.GetFiles()
                    If currentImageFile.CreationTime < o_oldestImageFileDate Then
                        o_oldestImageFileDate = currentImageFile.CreationTime
                        s_FilePath = currentImageFile.FullName
                    End If
                Next
                System.IO.File.Delete(s_FilePath)

                i_FileCount = i_FileCount - 1

            End While

        End If


        'http://OlympicMapSnap
        '<Attribute Name="SnapHistoryEnabled" Value="True"/> 
        '- Boolean
        '<Attribute Name="AutoSnapEnabled" Value="True"/> 
        '- Boolean
        '<Attribute Name="AutoSnapInterval" Value="60"/> 
        '- String
        '<Attribute Name="NumberOfSnapsToKeep" Value="6"/> 
        '- Integer
        '<Attribute Name="UnlimitedSnaps" Value="True"/> 
        '- Boolean">

    End Sub


End Module
End Namespace
