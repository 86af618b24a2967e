Imports Microsoft.Win32

''' <summary>
''' The add-in's options, kept under its settings key in HKCU.
''' </summary>
Public Class ClsOptions

    Friend Const KRegKeyOptions As String = "Software\Olympic Limited\MAPforMindManager\Settings"

    Private ReadOnly oLicense As New ClsLicense

    ''' <summary>
    ''' The licence; License(-1) is True only while the licence is valid.
    ''' </summary>
    Public ReadOnly Property License As ClsLicense
        Get
            Return oLicense
        End Get
    End Property

    Public Property ShowSplash As Boolean
        Get
            Return CInt(f_GetValue("ShowSplash", 1)) <> 0
        End Get
        Set(ByVal value As Boolean)
            p_SetValue("ShowSplash", If(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' The splash cannot be switched off while the licence is not valid, or when the stored
    ''' ForceSplash value says so.
    ''' </summary>
    Public ReadOnly Property ForceSplash As Boolean
        Get
            Return CInt(f_GetValue("ForceSplash", 0)) <> 0 Or Not oLicense(-1)
        End Get
    End Property

    Friend Shared Function f_GetValue(ByVal sName As String, ByVal oDefault As Object) As Object
        Using oKey As RegistryKey = Registry.CurrentUser.OpenSubKey(KRegKeyOptions)
            If oKey Is Nothing Then Return oDefault
            Return oKey.GetValue(sName, oDefault)
        End Using
    End Function

    Friend Shared Sub p_SetValue(ByVal sName As String, ByVal oValue As Object)
        Using oKey As RegistryKey = Registry.CurrentUser.CreateSubKey(KRegKeyOptions)
            oKey.SetValue(sName, oValue)
        End Using
    End Sub

End Class
