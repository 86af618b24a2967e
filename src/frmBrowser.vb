''' <summary>
''' Browser window hosted by OpenBpLink as the host's custom MDI window "MAP Favourites".
''' </summary>
Public Class frmBrowser

End Class
