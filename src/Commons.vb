Imports System.Text.RegularExpressions

''' <summary>
''' Add-in-wide options, the splash and the text helpers the forms share.
''' </summary>
Public Module Commons

    Public oOptions As ClsOptions

    ''' <summary>
    ''' Shows F_Splash modally: always as the About box or when forced, otherwise when the options
    ''' ask for it (ShowSplash, or ForceSplash while the licence is not valid).
    ''' </summary>
    Public Sub p_ModalSplash(ByVal bShowAsAbout As Boolean, ByVal bForce As Boolean)
        If bShowAsAbout Or bForce Or oOptions.ShowSplash Or oOptions.ForceSplash Then
            Using frm_Splash As New F_Splash
                frm_Splash.BShowAsAboutDialogue = bShowAsAbout
                frm_Splash.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Replaces %1%..%9% with p1..p9 in one pass, %n% with a new line and %lf% with a line feed. A
    ''' parameter left out (Nothing) keeps its placeholder.
    ''' </summary>
    Public Function f_Format(ByVal sTemplate As String, Optional ByVal p1 As Object = Nothing, Optional ByVal p2 As Object = Nothing,
                             Optional ByVal p3 As Object = Nothing, Optional ByVal p4 As Object = Nothing, Optional ByVal p5 As Object = Nothing,
                             Optional ByVal p6 As Object = Nothing, Optional ByVal p7 As Object = Nothing, Optional ByVal p8 As Object = Nothing,
                             Optional ByVal p9 As Object = Nothing) As String
        Dim aParams() As Object = {p1, p2, p3, p4, p5, p6, p7, p8, p9}
        If sTemplate Is Nothing Then Return ""
        Return Regex.Replace(sTemplate, "%([1-9]|n|lf)%",
            Function(m As Match)
                Select Case m.Groups(1).Value
                    Case "n" : Return vbCrLf
                    Case "lf" : Return vbLf
                    Case Else
                        Dim oValue As Object = aParams(CInt(m.Groups(1).Value) - 1)
                        Return If(oValue Is Nothing, m.Value, CStr(oValue))
                End Select
            End Function)
    End Function

    ''' <summary>
    ''' Writes the error to the trace log and shows it; oOwner is the owning window, if any.
    ''' </summary>
    Public Sub p_HandleError(ByVal sTitle As String, ByVal sMessage As String, ByVal oOwner As Object)
        Trace.TraceError(sMessage)
        MessageBox.Show(TryCast(oOwner, IWin32Window), sMessage, If(String.IsNullOrEmpty(sTitle), Connect.str_ApplicationName, sTitle),
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' The host's own settings key under HKCU, e.g. Software\Mindjet\MindManager\22\Settings.
    ''' </summary>
    Public ReadOnly Property MmSettingsKey As String
        Get
            Return "Software\Mindjet\" & Utilities.f_GetHostBase() & "\" & Utilities.f_GetTargetHostEdition() & "\Settings"
        End Get
    End Property

    ''' <summary>
    ''' The running host application (late bound), which carries the host's UI language.
    ''' </summary>
    Public ReadOnly Property MMindManager As Object
        Get
            Return Connect.OMapMm
        End Get
    End Property

    Public Sub p_SetToolTip(ByVal oToolTip As ToolTip, ByVal oControl As Control, ByVal sText As String)
        oToolTip.SetToolTip(oControl, sText)
    End Sub

End Module
