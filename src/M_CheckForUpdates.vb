' Checks for a newer add-in release and offers to open the download page. UpdateThread starts the
' check on a new thread and returns that thread without waiting for it. CheckUpdates first probes
' the vendor site, then a text file named from this assembly's major and minor file version. The
' version is not the latest only when the site answers and that version's file is missing.
' UrlIsValid treats any successful response as valid and any exception as invalid, and it closes
' whichever response it got.
Imports System.Net

Module M_CheckForUpdates

    Function UpdateThread() As Threading.Thread
        Dim t As New Threading.Thread(AddressOf MFirstInstallOrUpdate.CheckForMapUpdate)
        t.Start()
        Return t
    End Function
    Sub CheckForMapUpdate()
        If CheckUpdates() Then
            If MsgBox("There is a MAP for MindManager update available!" & vbNewLine & vbNewLine & "Do you want to download it now?", MsgBoxStyle.YesNo, "MAP for MindManager Update") = MsgBoxResult.Yes Then
                Try
                    System.Diagnostics.Process.Start("https://www.vendor.example/download-gateway/downloads-access/")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' For file version 3.2.x.y this returns "3.2", giving the probe file name "MAP.3.2.txt".
    ''' </summary>
    Function Version() As String
        Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Return versionInfo.FileMajorPart & "." & versionInfo.FileMinorPart

    End Function
    Function CheckUpdates() As Boolean
        Dim rvalue As Boolean = True
        Dim UpdateURL As String = "https://www.vendor.example/addin_updates/MAP." & Version() & ".txt"
        ' rvalue is always True, so this only tests that the site is reachable. An unreachable
        ' site reports no update.
        If UrlIsValid("https://www.vendor.example") = rvalue Then
            ' A file that exists for this version means no update. A missing file means an update
            ' is offered.
            If UrlIsValid(UpdateURL) Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

    Function UrlIsValid(ByVal url As String) As Boolean
        If url.ToLower.StartsWith("www.") Then url = "https://" & url
        Dim respExists As Net.HttpWebResponse = Nothing
        Try
            Dim req As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
            respExists = DirectCast(req.GetResponse(), HttpWebResponse)
            Return True
        Catch ex As WebException
            If ex.Response IsNot Nothing Then ex.Response.Close()
            Return False
        Catch ex As Exception
            Return False
        Finally
            If respExists IsNot Nothing Then
                respExists.Close()
            End If
        End Try
    End Function

End Module
