' Checks about once a week whether a newer release exists by probing the update site for a text
' file named after the running assembly's major.minor version. CheckForMapUpdate decides when to
' check, records the result and the check time in user settings, and offers to open the download
' page. CheckUpdates builds the probe URL from Version and tests it with UrlIsValid.
Imports System.IO
Imports System.Net
Imports System.Windows.Forms

Module MFirstInstallOrUpdate

    Public Sub CheckForMapUpdate()
        'If settLastUpdateDate is blank then set it to now.
        If CStr(My.Settings.settLastUpdateDate).Length < 1 Then My.Settings.settLastUpdateDate = DateTime.UtcNow

        Dim dt = My.Settings.settLastUpdateDate
        Dim ts As New TimeSpan
        ts = DateTime.UtcNow - dt

        ' Days counts whole days only, so 7 days 23 hours still skips the check.
        If ts.Days > 7 Then

            If Not CheckUpdates() Then

                My.Settings.settUpdateAvailable = False
                My.Settings.settLastUpdateDate = DateTime.UtcNow
                My.Settings.Save()

            Else

                My.Settings.settUpdateAvailable = True
                My.Settings.settLastUpdateDate = DateTime.UtcNow
                My.Settings.Save()

                Dim reply = MsgBox("There is a MAP for MindManager update available!" & vbCrLf & vbCrLf & _
                    "Do you want to download it now?", MsgBoxStyle.YesNo, "MAP for MindManager Update")

                If reply = MsgBoxResult.Yes Then
                    Try
                        ' xdg-open hands the URL to the desktop's default handler.
                        System.Diagnostics.Process.Start("xdg-open", My.Resources.Download_URL)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If

            End If

        End If

    End Sub

    Public Function Version() As String
        Dim FV As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Return FV.FileMajorPart & "." & FV.FileMinorPart
    End Function

    Public Function CheckUpdates() As Boolean

        'Check if versioned updates text file exists
        Dim isTrue As Boolean = True
        Dim updateFound As Boolean
        Dim versionUpdateFilename As String = My.Settings.settUpdateSiteUrl & "/addin_updates/MAP." & Version() & ".txt"

        Dim webAvailable As Boolean = UrlIsValid(My.Settings.settUpdateSiteUrl)

        ' An unreachable site counts as no update. If the site is reachable, a missing version
        ' file counts as an update.
        If webAvailable = isTrue Then
            If UrlIsValid(versionUpdateFilename) Then
                updateFound = False
            Else
                updateFound = True
            End If
        Else
            updateFound = False
        End If


        Return updateFound

    End Function

    Public Function UrlIsValid(ByVal url As String) As Boolean
        If url.ToLower().StartsWith("www.") Then url = "http://" + url
        Dim httpResp As HttpWebResponse = Nothing
        Try
            Dim httpReq As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
            ' GetResponse throws on error statuses such as 404, and so do schemeless URLs, so both
            ' fall through to False.
            httpResp = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Closing the response releases its connection.
            If httpResp IsNot Nothing Then httpResp.Close()
        End Try
    End Function

End Module
