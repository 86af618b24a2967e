Namespace Forms
''' <summary>
''' Map Tracker yes/no question; the caller fills lblConfirmationText. Yes returns OK, No returns Cancel.
''' </summary>
Public Class MtFrmConfirmationBox

End Class
End Namespace
