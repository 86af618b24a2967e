''' <summary>
''' The licence key and its status. The key is kept as LicenseKey under the options key. No key
''' check is known to this build, so no key text is ever accepted: no key gives LksKeyMissing,
''' any key gives LksInvalid, and Item is False.
''' </summary>
Public Class ClsLicense

    Public Enum EnumLicenseKeyStatus
        LksKeyMissing
        LksInvalid
        LksTrialExpired
        LksTrialExpiringNow
        LksTrialIsExpiring
        LksNonExpiring
    End Enum

    Private eStatus As EnumLicenseKeyStatus

    Public Sub New()
        p_Evaluate()
    End Sub

    ''' <summary>
    ''' True when the licence allows the add-in to run; iFeature -1 asks for the add-in as a whole.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal iFeature As Integer) As Boolean
        Get
            Return eStatus = EnumLicenseKeyStatus.LksNonExpiring Or eStatus = EnumLicenseKeyStatus.LksTrialIsExpiring Or eStatus = EnumLicenseKeyStatus.LksTrialExpiringNow
        End Get
    End Property

    Public ReadOnly Property LicenseStatus As EnumLicenseKeyStatus
        Get
            Return eStatus
        End Get
    End Property

    Public ReadOnly Property LicenseStatusAsString As String
        Get
            Select Case eStatus
                Case EnumLicenseKeyStatus.LksNonExpiring : Return f_Format(My.Resources.T_LicenseValid)
                Case EnumLicenseKeyStatus.LksTrialIsExpiring : Return f_Format(My.Resources.T_LicenseTrialIsExpiring)
                Case EnumLicenseKeyStatus.LksTrialExpiringNow : Return f_Format(My.Resources.T_LicenseTrialExpiringNow)
                Case EnumLicenseKeyStatus.LksTrialExpired : Return f_Format(My.Resources.T_LicenseTrialExpired)
                Case EnumLicenseKeyStatus.LksInvalid : Return f_Format(My.Resources.T_LicenseInvalid)
                Case Else : Return f_Format(My.Resources.T_LicenseKeyMissing)
            End Select
        End Get
    End Property

    Public ReadOnly Property LicenseStatusAsColor As Color
        Get
            Select Case eStatus
                Case EnumLicenseKeyStatus.LksNonExpiring : Return Color.LightGreen
                Case EnumLicenseKeyStatus.LksTrialIsExpiring, EnumLicenseKeyStatus.LksTrialExpiringNow : Return Color.Gold
                Case Else : Return Color.LightCoral
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The stored key text; setting it stores the key and works out the status again.
    ''' </summary>
    Public Property KeyText As String
        Get
            Return CStr(ClsOptions.f_GetValue("LicenseKey", ""))
        End Get
        Set(ByVal value As String)
            ClsOptions.p_SetValue("LicenseKey", If(value, "").Trim())
            p_Evaluate()
        End Set
    End Property

    Private Sub p_Evaluate()
        If KeyText.Length = 0 Then
            eStatus = EnumLicenseKeyStatus.LksKeyMissing
        Else
            eStatus = EnumLicenseKeyStatus.LksInvalid
        End If
    End Sub

End Class
