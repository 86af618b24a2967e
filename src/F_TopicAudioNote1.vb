' Records microphone audio into a temporary WAV file through MCI commands sent with mciSendString,
' plays it back, and attaches an MP3 copy to the primary selected topic of the active document.
' Two flags, recording and playing, gate the buttons so that recording and playback never overlap.
' Record opens and starts the device; Stop saves and closes it, which enables the description box.
' A description of at least two characters enables Insert, which converts the WAV, copies it under
' the description's name and attaches it. Both Insert and Close end by deleting the temporary
' files and disposing the form.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.DateAndTime
Imports System.IO

Public Class F_TopicAudioNote1

    ReadOnly _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 200)

    Private recording As Boolean = False
    Private playing As Boolean = False
    ''' <summary>
    ''' Every handler shares this WAV path. Stop writes it, Play reads it, Insert converts it and
    ''' RemoveTempFiles deletes it.
    ''' </summary>
    Private str_TempFile As String = Connect.str_AudioTempFolder & "\TempAudioFile.wav"
    Private str_AudioFileName As String = String.Empty
    Private str_TempAudioFileName As String = "TempAudio.mp3"

    <DllImport("winmm.dll")> Private Shared Function mciSendString(ByVal command As String, ByVal buffer As String, ByVal buffersize As Integer, ByVal hwndcallback As IntPtr) As Integer

    End Function

#Region " Form Move Code "

    Public MoveForm As Boolean
    Public MoveForm_MousePosition As Point

    ''' <summary>
    ''' Saves the cursor point relative to the clicked control. MouseMove then shifts the form by
    ''' how far the pointer has drifted from that point.
    ''' </summary>
    Public Sub MoveForm_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, Panel1.MouseDown ' Add more handles here (Example: PictureBox1.MouseDown)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MoveForm = True
            Me.Cursor = Cursors.NoMove2D
            MoveForm_MousePosition = e.Location
        End If
    End Sub

    Public Sub MoveForm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, Panel1.MouseMove ' Add more handles here (Example: PictureBox1.MouseMove)
        If MoveForm Then
            ' The form moves under the pointer, so the pointer's client position snaps back toward
            ' the saved point. Each move therefore adds only the new drift, not a running total.
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)
        End If
    End Sub

    Public Sub MoveForm_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, Panel1.MouseUp ' Add more handles here (Example: PictureBox1.MouseUp)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MoveForm = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region

    Dim elapsedStopWatch As New Stopwatch()

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim ts As TimeSpan = elapsedStopWatch.Elapsed
        ' Whole hours come from TotalHours, so the hour field keeps counting past a day. For
        ' example, 1 h 2 min 5 s shows as 01:02:05.
        Label1.Text = String.Format("{0:00}:{1:00}:{2:00}", Math.Floor(ts.TotalHours), ts.Minutes, ts.Seconds)        'Update the Time on Timer1_TICK
    End Sub

    Private Sub btnRecord_Click(sender As Object, e As EventArgs) Handles btnRecord.Click
        If playing = False Then
            If recording = False Then

                elapsedStopWatch.Reset()
                Label1.Text = "00:00:00"

                Directory.CreateDirectory(Connect.str_AudioTempFolder)
                ' If winmm.dll cannot be loaded, the handler returns before the flags, timer or
                ' stopwatch change, so the form stays in its idle state.
                Try : mciSendString("open new Type waveaudio Alias recsound", "", 0, 0) : Catch ex As DllNotFoundException : Return : End Try
                ' These numbers agree with each other: 11025 samples × 2 channels × 2 bytes gives
                ' 44100 bytes per second, and 2 channels × 2 bytes gives the block alignment of 4.
                mciSendString("set recsound samplespersec 11025 channels 2 bitspersample 16 alignment 4 bytespersec 44100", vbNullString, 0, 0)

                mciSendString("record recsound", "", 0, 0)
                recording = True
                Timer1.Start()
                elapsedStopWatch.Start()
            End If
        End If
    End Sub

    Private Sub BtnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        If recording = True Then
            ' The device must be saved before it is closed, because closing the alias discards the
            ' recording. Enabling the description box afterwards lets the user name a finished
            ' take.
            mciSendString("save recsound " & str_TempFile, "", 0, 0)
            mciSendString("close recsound", "", 0, 0)
            recording = False
            Call Timer1.Stop()
            Call elapsedStopWatch.Stop()
            txtDescription.Enabled = True
        End If
        If playing = True Then
            My.Computer.Audio.Stop()
            playing = False
            btnRecord.Enabled = True
            btnPlay.Enabled = True
        End If
    End Sub

    Private Sub BtnPlay_Click(sender As Object, e As EventArgs) Handles btnPlay.Click
        If recording = False Then
            If playing = False Then
                If File.Exists(str_TempFile) Then
                    My.Computer.Audio.Play(str_TempFile, AudioPlayMode.Background)
                    btnRecord.Enabled = False
                    btnPlay.Enabled = False
                    btnStop.Enabled = True
                    playing = True
                End If
            End If
        End If
    End Sub

    Private Sub TxtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        ' A single character disables Insert, but the name keeps the last value of two or more
        ' characters.
        If txtDescription.Text.Length > 1 Then
            btnInsert.Enabled = True
            str_AudioFileName = txtDescription.Text
        Else
            btnInsert.Enabled = False
        End If
    End Sub

    Private Sub BtnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        ' Invalid file-name characters are stripped before the name becomes a path in the temp
        ' folder. The temporary MP3 path is built in the same folder.
        str_AudioFileName = M_MapHelpers.F_RemoveInvalidFileNameChars(str_AudioFileName)
        str_AudioFileName = str_AudioFileName & ".mp3"
        str_AudioFileName = Connect.str_AudioTempFolder & "\" & str_AudioFileName
        str_TempAudioFileName = Connect.str_AudioTempFolder & "\" & str_TempAudioFileName

        Dim tpc As Mindjet.MindManager.Interop.Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

        Try
            ' If conversion or copying fails, a message is shown and the handler exits early. The
            ' form stays open, and the temporary files remain.
            M_Lame.WavToMp3(str_TempFile, str_TempAudioFileName)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            System.IO.File.Copy(str_TempAudioFileName, str_AudioFileName)
        Catch exp As Exception
            MsgBox(exp.ToString())
            Exit Sub
        End Try

        tpc.Attachments.Add(str_AudioFileName)

        Call RemoveTempFiles()

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Stop runs first so that an active recording is saved and its MCI alias closed, or
        ' playback halted, before the files are deleted.
        btnStop.PerformClick()
        Call RemoveTempFiles()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub RemoveTempFiles()
        ' Each of the three paths is deleted only if it exists. One try block covers all three, so
        ' the first failure skips the deletions after it.
        Try
            If File.Exists(str_TempFile) Then
                File.Delete(str_TempFile)
            End If
            If File.Exists(str_AudioFileName) Then
                File.Delete(str_AudioFileName)
            End If
            If File.Exists(str_TempAudioFileName) Then
                File.Delete(str_TempAudioFileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
