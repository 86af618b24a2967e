' Guesses whether MindManager has a dialog open by counting running processes that have a main
' window and whose name contains "MindManager". Processes named "Wuser32" or "explorer" are
' skipped.
Imports System.Runtime.InteropServices


Module MProcesses
    Public Function MindManagerHasOpenDialog() As Boolean
        Dim l_processlist As List(Of Process) = New List(Of Process)(Process.GetProcesses())
        Dim i_OpenWindowCount As Integer = 0
        For Each lVarPcsCls As Process In l_processlist
            If lVarPcsCls.MainWindowHandle.ToInt32() <> 0 Then
                If lVarPcsCls.ProcessName <> "Wuser32" And lVarPcsCls.ProcessName <> "explorer" Then
                    If lVarPcsCls.ProcessName.ToString().Contains("MindManager") Then
                        i_OpenWindowCount += 1
                    End If
                End If
            End If
        Next
        ' One matching process, such as the main application alone, gives False. Two or more give
        ' True.
        If i_OpenWindowCount > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
