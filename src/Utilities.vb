' Shared helpers for the add-in: version strings of the executing assembly, a host base name and
' edition derived from the running host's major version, the host's local library folder from the
' current user's registry, and language names. The host functions form a chain.
' f_GetRunningHostVersion reads the version from Connect.OMapMm, f_GetRunningHostVersionMajor cuts
' it down to the major number, and f_GetHostBase and f_GetTargetHostEdition map that number. Each
' of these keeps its result in a Static local, using an empty string to mean "not yet computed".
Imports System.Reflection
Imports System.Globalization
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing

Module Utilities

    ' form styling constants based on
    ' http://msdn.microsoft.com/en-us/library/windows/desktop/aa511441.aspx
    Friend Const KButtonWidth As Integer = 85
    Friend Const KButtonHeight As Integer = 24
    Friend Const KFormPadding As Integer = 10
    Friend Const KPanePadding As Integer = 6

#Region "private consts"
#End Region

#Region "private properties"
#End Region

#Region "get, set properties"
    Friend Function f_GetAppVersion() As String
        Return Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
            Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString
    End Function

    Friend Function f_GetAppBuild() As String
        Return Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
         Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
         Assembly.GetExecutingAssembly.GetName.Version.Build.ToString
    End Function

    Friend Function f_GetHostBase() As String
        Static sHostBase As String = String.Empty
        ' sHostBase is set to "Host" before the mapping, so it is never empty afterwards and the
        ' mapping runs only on the first call. If the major version was empty or unlisted then
        ' (for example 12, 13 or 23), "Host" sticks for the rest of the session.
        If sHostBase.Length = 0 Then
            ' tmp default is 'Host'
            sHostBase = "Host"

            If f_GetRunningHostVersionMajor() = "7" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "8" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "9" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "10" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "11" Then
                ' Major 11 is the only listed version given a different base name from the others.
                sHostBase = "Mindjet"
            ElseIf f_GetRunningHostVersionMajor() = "14" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "15" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "16" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "17" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "18" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "19" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "20" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "21" Then
                sHostBase = "MindManager"
            ElseIf f_GetRunningHostVersionMajor() = "22" Then
                sHostBase = "MindManager"
            End If
        End If
        Return sHostBase
    End Function

    ' for setting standard edition
    Friend Function f_GetTargetHostEdition() As String
        Static sTargetEdition As String = String.Empty
        ' Listed majors (7 to 11 and 14 to 22) map to the same string. Any other major leaves the
        ' Static empty and the function returns "". Because the cache stays empty in that case,
        ' the whole comparison chain runs again on every call.
        If sTargetEdition.Length = 0 Then

            If f_GetRunningHostVersionMajor() = "7" Then
                sTargetEdition = "7"
            ElseIf f_GetRunningHostVersionMajor() = "8" Then
                sTargetEdition = "8"
            ElseIf f_GetRunningHostVersionMajor() = "9" Then
                sTargetEdition = "9"
            ElseIf f_GetRunningHostVersionMajor() = "10" Then
                sTargetEdition = "10"
            ElseIf f_GetRunningHostVersionMajor() = "11" Then
                sTargetEdition = "11"
            ElseIf f_GetRunningHostVersionMajor() = "14" Then
                sTargetEdition = "14"
            ElseIf f_GetRunningHostVersionMajor() = "15" Then
                sTargetEdition = "15"
            ElseIf f_GetRunningHostVersionMajor() = "16" Then
                sTargetEdition = "16"
            ElseIf f_GetRunningHostVersionMajor() = "17" Then
                sTargetEdition = "17"
            ElseIf f_GetRunningHostVersionMajor() = "18" Then
                sTargetEdition = "18"
            ElseIf f_GetRunningHostVersionMajor() = "19" Then
                sTargetEdition = "19"
            ElseIf f_GetRunningHostVersionMajor() = "20" Then
                sTargetEdition = "20"
            ElseIf f_GetRunningHostVersionMajor() = "21" Then
                sTargetEdition = "21"
            ElseIf f_GetRunningHostVersionMajor() = "22" Then
                sTargetEdition = "22"
            End If
        End If
        Return sTargetEdition
    End Function

    ' pass back exact version running
    Friend Function f_GetRunningHostVersion() As String
        Static sRunningHostVer As String = String.Empty
        If sRunningHostVer.Length = 0 Then
            ' The version is read only while the cache is empty, so an empty version from the host
            ' causes a fresh read on each call.
            sRunningHostVer = Connect.OMapMm.Version
        End If
        Return sRunningHostVer
    End Function

    Friend Function f_GetRunningHostVersionMajor() As String
        Static sHostVersionMajor As String = String.Empty
        If sHostVersionMajor.Length = 0 Then
            ' Takes the text before the first dot, so "16.0.152" gives "16". With no dot, IndexOf
            ' returns -1 and Substring throws. The Catch then leaves the result empty, and parsing
            ' is retried on the next call.
            Try
                ' Returns "7" for MM7, "8" for MM8, etc
                sHostVersionMajor = f_GetRunningHostVersion.Substring(0, f_GetRunningHostVersion.IndexOf("."))
            Catch ex As Exception
                sHostVersionMajor = String.Empty
            End Try
        End If
        Return sHostVersionMajor
    End Function

    Friend Function f_GetMMLocalLibraryDirectory() As String
        Dim s_MMLocalLibraryDirectory As String = ""
        Try
            ' OpenSubKey opens read-only and returns Nothing when the key is absent. A missing
            ' value falls back to "" through GetValue's default. The key is closed only when it
            ' was opened, and any exception also yields "".
            Dim _regLocation As RegistryKey = Registry.CurrentUser.OpenSubKey(Commons.MmSettingsKey)
            If Not IsNothing(_regLocation) Then
                s_MMLocalLibraryDirectory = CStr(_regLocation.GetValue("LocalLibraryDirectory", ""))
                _regLocation.Close()
            End If
        Catch ex As Exception
            'Make sure we return some value
            s_MMLocalLibraryDirectory = ""
        End Try
        Return s_MMLocalLibraryDirectory
    End Function

    ' get full language name in format of
    ' ENU, FRA, DEU, etc.

    Friend Function f_GetWindowsLanguageName() As String
        ' Uses the current culture, the one that controls formatting, rather than the UI culture,
        ' so the result follows the regional settings of the calling thread.
        Return CultureInfo.CurrentCulture.ThreeLetterWindowsLanguageName
    End Function


    ''' <summary>
    ''' Not cached: the host application object is queried on every call.
    ''' </summary>
    Friend Function f_GetMMLanguage() As String
        ' version that relies on current app being MindManager (locale is stored in MindManager app object)
        Return Commons.MMindManager.MindManagerLanguage

    End Function


#End Region

#Region "constructors, finalizers"
#End Region

#Region "public functions"
#End Region

#Region "internal functions"
#End Region

#Region "friend functions"
#End Region

#Region "Protected sub-routines"
#End Region

#Region "private functions"
#End Region

#Region "private subroutines"
#End Region

#Region "utilities based on other apps"

#End Region

End Module
