Namespace Modules
Module MtMVariables

    Public mindjetVersion As String
    Public mMUserAppPath As String = String.Concat(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "\Norritro Limited\Map Tracker\")
    Public mMUserDocsPath As String = String.Concat(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "\Norritro\MAP\Map Tracker")
    ''' <summary>
    ''' Ends with a backslash, which paths built from it rely on. mMUserDocsPath does not.
    ''' </summary>
    Public mMAppPath As String = String.Concat(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles), "\Norritro Limited\Map for MindManager\")
    Public sortColumn As String = "MapTitle"
    ''' <summary>
    ''' Read once, when the module is first used.
    ''' </summary>
    Public imageDirectory As String = My.Settings.mtDefaultImageDirectory
    Public appIsTrial As Boolean = False

End Module
End Namespace
