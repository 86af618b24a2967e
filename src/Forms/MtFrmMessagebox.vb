Namespace Forms
''' <summary>
''' Map Tracker message box; the caller fills lblMessageText and may set Size before ShowDialog.
''' </summary>
Public Class MtFrmMessagebox

End Class
End Namespace
