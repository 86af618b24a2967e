''' <summary>
''' Start-up prompt for the host user name; the caller writes txbName to the host options on OK.
''' </summary>
Public Class FrmMindManagerUserSettings

End Class
