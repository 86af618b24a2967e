Namespace Forms
''' <summary>
''' Map properties shown before a map is added to Map Tracker. The caller fills the fields and the
''' category list, and on OK writes them back to the document.
''' </summary>
Public Class MtFrmMapProperties

End Class
End Namespace
