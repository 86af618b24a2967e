' Holds directory paths of the running assembly, taken from its CodeBase URI, so they start with a
' "file:\" prefix until it is stripped.
Namespace Capabilities.MyMapsPlus
    Module M_Variables
        Public s_MyMapsHelpFilePath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
        Public s_MyMapsPlusIconPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
    End Module

End Namespace
