''' <summary>
''' Converts a WAV file to a 128 kbps MP3 by running lame.exe from the add-in folder in silent mode
''' and blocking until it exits. Backslashes are switched to the platform separator. Any error is
''' shown in a message box.
''' </summary>
Module M_Lame
    Sub WavToMp3(inFile As String, outFile As String)
        Try
            Dim P As New ProcessStartInfo
            P.Arguments = (" -b128 --silent """ & inFile & """ """ & outFile & """").Replace("\", IO.Path.DirectorySeparatorChar)
            P.FileName = (Connect.str_MapAppPath + "lame.exe").Replace("\", IO.Path.DirectorySeparatorChar)
            Using U As New Process
                U.StartInfo = P
                U.Start()
                U.WaitForExit()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
