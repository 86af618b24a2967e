' Extracts the pictures and icons attached to topics of the active mind map into PNG files on
' disk. sub_StartExtraction shows the options dialog and runs sub_Extraction only when the user
' confirms. sub_Extraction reads the base path from settings and prepares the Images and Icons
' subfolders. It then walks every topic and hands it to sub_ExtractImages or sub_ExtractIcons.
' Those two subs depend on the module-level directory field set by sub_Extraction, so they must
' not run before it.
Imports System.IO

Namespace Capabilities.ImageExtractor
    Module M_ImageExtractor
        ''' <summary>
        ''' Base output folder, copied from settings at the start of sub_Extraction and read by both
        ''' save subs and by the folder opening step.
        ''' </summary>
        Private s_ExtractDirectory As String
        Private o_Image As Mindjet.MindManager.Interop.Image
        ''' <summary>
        ''' Serves as the loop variable of sub_ExtractIcons and is cleared to Nothing after each
        ''' extraction run.
        ''' </summary>
        Private o_Icon As Mindjet.MindManager.Interop.Icon
        Private bool_ExtractImages As Boolean
        Private bool_ExtractIcons As Boolean
        Private bool_ExtractBoths As Boolean

        ''' <summary>
        ''' starts the images and icons extractor based on configuration and in the current opened mindmap
        ''' </summary>
        Public Sub sub_StartExtraction()
            Dim f_ImageExtractor As New F_ImageExtractor
            f_ImageExtractor.Location = Connect.NewFormScreenPosition(f_ImageExtractor)
            ' Any result other than OK only closes and disposes the dialog, so nothing is
            ' extracted or written.
            If f_ImageExtractor.ShowDialog = Windows.Forms.DialogResult.OK Then
                f_ImageExtractor.Dispose()
                Call sub_Extraction()
                ' Runs only after extraction has finished, so the opened folder already holds the
                ' new files.
                If My.Settings.SettImgExtractorOpenFolderOnExtraction Then
                    System.Diagnostics.Process.Start("xdg-open", IO.Path.Combine(s_ExtractDirectory, "ImageExtractor"))
                End If
            Else
                f_ImageExtractor.Close()
                f_ImageExtractor.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' Extracts images and icons of all topics
        ''' </summary>
        Public Sub sub_Extraction()

            '----------------------------------------------------------
            ' variable definitions
            Dim o_Topic As Mindjet.MindManager.Interop.Topic

            '----------------------------------------------------------
            ' case predefinition
            s_ExtractDirectory = My.Settings.SettImgExtractorPath

            ' CreateDirectory also builds any missing parent folders, so a missing base path is
            ' created together with its ImageExtractor subfolder.
            If Not Directory.Exists(s_ExtractDirectory) Then
                '----------------------------------------------------------
                ' create export path
                Directory.CreateDirectory(s_ExtractDirectory & "\ImageExtractor\")

            End If

            ' A missing subfolder is created. An existing one is emptied of files (not subfolders)
            ' when clearing is enabled, so only this run's output remains; otherwise new
            ' GUID-named files are added beside the old ones.
            If Not System.IO.Directory.Exists(s_ExtractDirectory & "\ImageExtractor\Images\") Then
                Directory.CreateDirectory(s_ExtractDirectory & "\ImageExtractor\Images\")
            ElseIf My.Settings.SettImgExtractorClearDirectory Then
                Dim o_DirectoryInfo As New System.IO.DirectoryInfo(s_ExtractDirectory & "\ImageExtractor\Images\")
                For Each fileToDelete As IO.FileInfo In o_DirectoryInfo.GetFiles
                    fileToDelete.Delete()
                Next
            End If
            If Not System.IO.Directory.Exists(s_ExtractDirectory & "\ImageExtractor\Icons\") Then
                Directory.CreateDirectory(s_ExtractDirectory & "\ImageExtractor\Icons\")
            ElseIf My.Settings.SettImgExtractorClearDirectory Then
                Dim o_DirectoryInfo As New System.IO.DirectoryInfo(s_ExtractDirectory & "\ImageExtractor\Icons\")
                For Each fileToDelete As IO.FileInfo In o_DirectoryInfo.GetFiles
                    fileToDelete.Delete()
                Next
            End If

            ' A single topic can yield both an image file and several icon files.
            For Each o_Topic In Connect.OMapMm.ActiveDocument.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics)
                ' The IncludeBoth setting enables a kind even when its own include flag is off.
                If o_Topic.HasImage AndAlso (My.Settings.SettImgExtractorIncludeImages Or My.Settings.SettImgExtractorIncludeBoth) Then

                    '----------------------------------------------------------
                    ' extract images
                    Call sub_ExtractImages(o_Topic)
                End If
                ' The gate counts Icons(False), while the files are written from AllIcons in
                ' sub_ExtractIcons.
                If o_Topic.Icons(False).Count > 0 AndAlso (My.Settings.SettImgExtractorIncludeIcons Or My.Settings.SettImgExtractorIncludeBoth) Then

                    '----------------------------------------------------------
                    ' extract icons
                    Call sub_ExtractIcons(o_Topic)
                End If
            Next
            ' Shown once after all topics, even if individual saves already reported errors.
            MsgBox("Extraction complete!", MsgBoxStyle.Information, "MAP Information")
            o_Icon = Nothing
            o_Image = Nothing
        End Sub

        ''' <summary>
        ''' Exports the image of a given topic to the images folder of the extraction directory
        ''' </summary>
        ''' <param name="o_Topic">Topic whose image should be exported</param>
        Public Sub sub_ExtractImages(ByRef o_Topic As Mindjet.MindManager.Interop.Topic)
            ' A failed save shows its message and returns, so the loop in sub_Extraction continues
            ' with the next topic.
            Try
                o_Topic.Image.Save(s_ExtractDirectory & "\ImageExtractor\Images\" & Guid.NewGuid().ToString() & ".png", Mindjet.MindManager.Interop.MmGraphicType.mmGraphicTypePng)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Exports the icons of a given topic to the icons folder of the extraction directory
        ''' </summary>
        ''' <param name="o_Topic">Topic whose icons should be exported</param>
        Public Sub sub_ExtractIcons(ByRef o_Topic As Mindjet.MindManager.Interop.Topic)
            ' Each icon gets its own Try, so one failing icon does not stop the remaining icons of
            ' the topic.
            For Each o_Icon In o_Topic.AllIcons
                Try
                    o_Icon.Save(s_ExtractDirectory & "\ImageExtractor\Icons\" & Guid.NewGuid().ToString() & ".png", Mindjet.MindManager.Interop.MmGraphicType.mmGraphicTypePng)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
        End Sub

    End Module
End Namespace
