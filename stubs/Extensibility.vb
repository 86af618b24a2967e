' Stands in for the Extensibility add-in interface (IDTExtensibility2) through which a host loads a COM add-in.
Namespace Extensibility
    Public Enum ext_ConnectMode
        ext_cm_AfterStartup = 0
        ext_cm_Startup = 1
        ext_cm_External = 2
        ext_cm_CommandLine = 3
    End Enum

    Public Enum ext_DisconnectMode
        ext_dm_HostShutdown = 0
        ext_dm_UserClosed = 1
    End Enum

    Public Interface IDTExtensibility2
        Sub OnConnection(application As Object, connectMode As ext_ConnectMode, addInInst As Object, ByRef custom As Array)
        Sub OnDisconnection(removeMode As ext_DisconnectMode, ByRef custom As Array)
        Sub OnAddInsUpdate(ByRef custom As Array)
        Sub OnStartupComplete(ByRef custom As Array)
        Sub OnBeginShutdown(ByRef custom As Array)
    End Interface
End Namespace
