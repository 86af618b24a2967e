' The example host: does the host's part for the add-in on this machine. It creates the stand-in host
' Application, opens the map files named on its command line, connects the add-in (MAPforMindManager.Connect),
' shows a plain window listing the open maps, and disconnects the add-in when that window closes.
Imports System.Windows.Forms
Imports Extensibility

Module ExampleHost
    <STAThread>
    Sub Main(args As String())
        Dim app As New Mindjet.MindManager.Interop.Application()
        For Each f In args
            app.Documents.Open(f)
        Next

        Dim win As New Form With {.Text = "Example Host", .Width = 480, .Height = 320}
        Dim maps As New ListBox With {.Dock = DockStyle.Fill}
        win.Controls.Add(maps)
        app.hWnd = win.Handle.ToInt32()
        Dim listMaps = Sub()
                           maps.Items.Clear()
                           For Each d In app.Documents : maps.Items.Add(d.FullName) : Next
                       End Sub
        AddHandler win.Activated, Sub() listMaps()

        Dim custom As Array = New Object() {}
        Dim addin As New MAPforMindManager.Connect()
        addin.OnConnection(app, ext_ConnectMode.ext_cm_Startup, Nothing, custom)
        addin.OnStartupComplete(custom)
        AddHandler win.FormClosed, Sub()
                                       addin.OnBeginShutdown(custom)
                                       addin.OnDisconnection(ext_DisconnectMode.ext_dm_HostShutdown, custom)
                                   End Sub
        listMaps()
        System.Windows.Forms.Application.Run(win)
    End Sub
End Module
