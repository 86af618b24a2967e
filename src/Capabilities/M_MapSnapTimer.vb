' Polls the clock once a second with a System.Timers.Timer. When at least one map is open and the
' time is exactly on a five-minute mark, it calls M_MapSnapAutoSnap.BackgroundRefreshStart.
' DisableAutoSnap uses the timer that EnableAutoSnap creates.
Imports System.Threading.Thread
Imports Mindjet.MindManager.Interop
Imports System.Xml.XPath

Namespace Capabilities
Module M_MapSnapTimer

    Private aTimer As System.Timers.Timer

    Public Sub EnableAutoSnap()
        SetTimer()
    End Sub

    Public Sub DisableAutoSnap()

        ' aTimer is assigned only in SetTimer, so this needs EnableAutoSnap to have run first.
        aTimer.Stop()
        aTimer.Dispose()

    End Sub

    Private Sub SetTimer()
        ' Create a timer with a one second interval.
        aTimer = New System.Timers.Timer(1000)
        AddHandler aTimer.Elapsed, AddressOf OnTimedEvent
        ' AutoReset keeps Elapsed firing every second, and System.Timers.Timer raises it on a
        ' thread-pool thread.
        aTimer.AutoReset = True
        aTimer.Enabled = True
    End Sub

    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        If OMapMm.Maps.Count > 0 Then

            Dim i_Minute As Integer = Date.Now.Minute

            ' The second-zero test limits triggering to one tick per five-minute mark. For
            ' example, a tick at hh:15:00 starts a run, while one at hh:15:01 does not.
            If i_Minute = 0 And Date.Now.Second = 0 Or
                i_Minute = 5 And Date.Now.Second = 0 Or
                i_Minute = 10 And Date.Now.Second = 0 Or
                i_Minute = 15 And Date.Now.Second = 0 Or
                i_Minute = 20 And Date.Now.Second = 0 Or
                i_Minute = 25 And Date.Now.Second = 0 Or
                i_Minute = 30 And Date.Now.Second = 0 Or
                i_Minute = 35 And Date.Now.Second = 0 Or
                i_Minute = 40 And Date.Now.Second = 0 Or
                i_Minute = 45 And Date.Now.Second = 0 Or
                i_Minute = 50 And Date.Now.Second = 0 Or
                i_Minute = 55 And Date.Now.Second = 0 Then

                Capabilities.M_MapSnapAutoSnap.BackgroundRefreshStart()
            End If
        End If
    End Sub

End Module

End Namespace
