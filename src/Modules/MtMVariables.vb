' Shared paths and settings for the map tracker. Initializers run once when the module is first
' used, so mMAppPath keeps the value Connect.str_MapAppPath had at that moment.
Namespace Modules
Module MtMVariables

    Public mindjetVersion As String
    Public mMUserAppPath As String = String.Concat(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "\Northwind Traders\Map Tracker\")
    Public mMUserDocsPath As String = String.Concat(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "\Contoso\MAP\Map Tracker")
    Public mMAppPath As String = Connect.str_MapAppPath
    ''' <summary>
    ''' The default sort key names a column of the MapCollection table.
    ''' </summary>
    Public sortColumn As String = "MapTitle"
    Public imageDirectory As String = My.Settings.mtDefaultImageDirectory
    Public appIsTrial As Boolean = False

End Module
End Namespace
