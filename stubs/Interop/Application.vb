' Stands in for the host API's Application side (Mindjet.MindManager.Interop): documents, commands, ribbon,
' task panes, control strips, document events, options and folders, kept in memory on this machine.
Imports System.IO

Namespace Mindjet.MindManager.Interop
    Public Class Application
        Friend Docs As New List(Of Document)
        Friend Active As Document
        Friend EventList As New List(Of [Event])
        Public ReadOnly Property Commands As New Commands
        Public ReadOnly Property Ribbon As New Ribbon
        Public ReadOnly Property TaskPanes As New TaskPanes
        Public ReadOnly Property CustomMdiWindows As New CustomMdiWindows
        Public ReadOnly Property ControlStripTypeRegistry As New ControlStripTypeRegistry
        Public ReadOnly Property Options As New Options
        Public ReadOnly Property Utilities As New Utilities
        Public ReadOnly Property Events As DocumentEvents
        Public ReadOnly Property MapShortcutCollections As New Coll(Of MapShortcutCollection)
        ' Set by the example host to its main window's handle.
        Public Property hWnd As Integer
        ''' <summary>
        ''' This is a fixed string in this stub, whereas the real host reports the version that is
        ''' actually installed.
        ''' </summary>
        Public ReadOnly Property Version As String = "21.0.261"
        ' Macros handed to RunMacro, in order (there is no macro engine here).
        Public ReadOnly RanMacros As New List(Of String)

        Public Sub New()
            Events = New DocumentEvents(Me)
            For Each c In {"Library", "Map Parts", "Task Info"}
                TaskPanes.Add(0, "", c, c) ' the host's own panes, the third being the task pane
            Next
        End Sub
        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property Documents(Optional visibleOnly As Boolean = True) As Documents
            Get
                Return New Documents(Me, visibleOnly)
            End Get
        End Property
        Default Public ReadOnly Property Item(visibleOnly As Boolean) As Documents
            Get
                Return Documents(visibleOnly)
            End Get
        End Property
        Public ReadOnly Property Maps(Optional visibleOnly As Boolean = True) As Documents
            Get
                Return Documents(visibleOnly)
            End Get
        End Property
        Public ReadOnly Property AllDocuments As Documents
            Get
                Return Documents(False)
            End Get
        End Property
        Public ReadOnly Property ActiveDocument As Document
            Get
                Return Active
            End Get
        End Property
        Public Function IsDocumentActive() As Boolean
            Return Active IsNot Nothing
        End Function
        Public ReadOnly Property Path(dir As MmDirectory) As String
            Get
                Dim n = {"", "My Maps", "Templates", "Map Parts", "Macros"}(dir)
                Dim p = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "MapHost", n)
                Directory.CreateDirectory(p)
                Return p & IO.Path.DirectorySeparatorChar
            End Get
        End Property
        Public Sub RunMacro(macroPath As String)
            If Not File.Exists(Fs(macroPath)) Then Throw New FileNotFoundException("Macro not found", macroPath)
            RanMacros.Add(macroPath)
        End Sub
        ' Fires the registered document events that match flag (1 part added, 4 modified/selection, 8 added, 16 opened, 32 saved).
        Friend Sub Raise(flag As Integer, before As Boolean, source As Object)
            For Each e In EventList.ToList()
                If e.Enabled AndAlso (e.Flags And flag) <> 0 AndAlso If(before, e.Before, e.After) Then e.DoFire(flag, If(before, MmEventTime.mmEventTimeBefore, MmEventTime.mmEventTimeAfter), source)
            Next
        End Sub
        ' A map window comes to the front: the custom windows are no longer the active window.
        Friend Sub Show(d As Document)
            Active = d
            For Each w In CustomMdiWindows.L
                w.IsActive = False
            Next
        End Sub
        ' Windows-style paths from the add-in, made usable on this machine.
        Friend Shared Function Fs(p As String) As String
            Return If(p, "").Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class Options
        Public Property UserName As String = Environment.UserName
        Public Property UserEmail As String = ""
        Public Property LeftHandedUserInterface As Boolean
    End Class

    Public Class Utilities
        Public Function GetCustomIconSignature(iconPath As String) As String
            Using md = Security.Cryptography.MD5.Create()
                Return BitConverter.ToString(md.ComputeHash(File.ReadAllBytes(Application.Fs(iconPath)))).Replace("-", "").ToLower()
            End Using
        End Function
    End Class

    Public Class Documents
        Inherits Coll(Of Document)
        Private ReadOnly App As Application
        Friend Sub New(a As Application, visibleOnly As Boolean)
            App = a
            L = a.Docs.Where(Function(d) d.Visible OrElse Not visibleOnly).ToList()
        End Sub
        Public Function Add(Optional visible As Boolean = True) As Document
            Dim d As New Document(App) With {.Visible = visible}
            d.CentralTopic.Text = "Central Topic"
            Return Register(d, 8)
        End Function
        ''' <summary>
        ''' The password argument is never read here, so a protected map loads like any other; the
        ''' real host uses it to open password-protected maps.
        ''' </summary>
        Public Function Open(fileName As String, Optional password As String = "", Optional visible As Boolean = True) As Document
            Dim f = IO.Path.GetFullPath(Application.Fs(fileName))
            Dim d = App.Docs.FirstOrDefault(Function(x) x.FullName = f)
            If d IsNot Nothing Then
                d.Visible = d.Visible Or visible
                If visible Then App.Show(d)
                Return d
            End If
            d = New Document(App) With {.Visible = visible, .FullName = f}
            MapFile.Load(d, f)
            d.Properties.Location = d.Path & IO.Path.DirectorySeparatorChar
            If d.Properties.Version = "" Then d.Properties.Version = "1"
            Return Register(d, 16)
        End Function
        Public Function OpenExternalFromPath(fileName As String, visible As Boolean) As Document
            Return Open(fileName, "", visible)
        End Function
        Public Function AddFromTemplate(templateFile As String) As Document
            Dim d As New Document(App)
            MapFile.Load(d, IO.Path.GetFullPath(Application.Fs(templateFile)))
            Return Register(d, 8)
        End Function
        Private Function Register(d As Document, flag As Integer) As Document
            App.Docs.Add(d)
            If d.Visible Then App.Show(d)
            App.Raise(flag, False, d)
            Return d
        End Function
    End Class

    Public Class Commands
        Inherits Coll(Of Command)
        Public Function Add(progId As String, name As String) As Command
            Dim c As New Command With {.Name = name}
            L.Add(c)
            Return c
        End Function
    End Class

    Public Class Command
        Public Event Click()
        Public Event UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean)
        Public Property Name As String
        Public Property Caption As String
        Public Property ImagePath As String
        Public Property LargeImagePath As String
        Public Property ToolTip As String
        Public Property BasicCommand As Boolean
        Public Property AutomaticCallbackContext As Boolean
        Public Property IsUndoable As Boolean
        Public Property VisibleInRibbon As Boolean = True
        Public Property VisibleInDynamicMenu As Boolean
        Public ReadOnly DynamicMenus As New List(Of MmDynamicMenu)
        Public Sub SetDynamicMenu(menu As MmDynamicMenu, show As Boolean)
            DynamicMenus.Remove(menu)
            If show Then DynamicMenus.Add(menu)
        End Sub
        ' What the host does when the user presses the command / redraws it.
        Public Sub DoClick()
            RaiseEvent Click()
        End Sub
        Public Sub DoUpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean)
            RaiseEvent UpdateState(pEnabled, pChecked)
        End Sub
    End Class

    Public Class Ribbon
        Public ReadOnly Property Tabs As New RibbonTabs
    End Class
    Public Class RibbonTabs
        Inherits Coll(Of RibbonTab)
        Public Function Add(index As Integer, displayName As String, uri As String) As RibbonTab
            Dim t As New RibbonTab With {.Name = displayName, .Uri = uri}
            L.Insert(Math.Max(0, Math.Min(index, L.Count)), t)
            Return t
        End Function
    End Class
    Public Class RibbonTab
        Public Property Name As String
        Public Property Uri As String
        Public ReadOnly Property Groups As New RibbonGroups
    End Class
    Public Class RibbonGroups
        Inherits Coll(Of RibbonGroup)
        Public Function Add(index As Integer, displayName As String, uri As String, Optional iconPath As String = "") As RibbonGroup
            Dim g As New RibbonGroup With {.Name = displayName, .Uri = uri}
            L.Insert(Math.Max(0, Math.Min(index, L.Count)), g)
            Return g
        End Function
    End Class
    Public Class RibbonGroup
        Public Property Name As String
        Public Property Uri As String
        Public ReadOnly Property GroupControls As New RibbonControls
    End Class
    Public Class RibbonControls
        Inherits Coll(Of Control)
        Private Function Put(c As Control) As Control
            L.Add(c)
            Return c
        End Function
        Public Function AddButton(cmd As Command, Optional index As Integer = 0) As Control
            Return Put(New Control With {.Command = cmd, .Caption = cmd?.Caption})
        End Function
        Public Function AddTwoPartButton(cmd As Command) As Control
            Return Put(New Control With {.Command = cmd, .Caption = cmd?.Caption})
        End Function
        Public Function AddLabel(text As String, Optional index As Integer = 0) As Control
            Return Put(New Control With {.Caption = text})
        End Function
        Public Function AddPopupMenu(caption As String) As Control
            Return Put(New Control With {.Caption = caption})
        End Function
        Public Function AddSeparator() As Control
            Return Put(New Control With {.Caption = "-"})
        End Function
    End Class
    Public Class Control
        Public Property Caption As String
        Public Property Command As Command
        Public ReadOnly Property Controls As New RibbonControls
    End Class

    Public Class TaskPanes
        Inherits Coll(Of TaskPane)
        Public Function Add(hWnd As Integer, iconPath As String, caption As String, tabCaption As String) As TaskPane
            Dim p As New TaskPane With {.Handle = hWnd, .Caption = caption, .TabCaption = tabCaption}
            L.Add(p)
            Return p
        End Function
    End Class
    Public Class TaskPane
        Public Property Handle As Integer
        Public Property Caption As String
        Public Property TabCaption As String
        Public Property TabVisible As Boolean = True
        Public Property Width As Integer = 300
        Public Property Visible As Boolean
        Public ReadOnly Property GetTabVisible As Boolean
            Get
                Return TabVisible
            End Get
        End Property
        Public Sub Activate()
            Visible = True
        End Sub
    End Class

    Public Class CustomMdiWindows
        Inherits Coll(Of CustomMdiWindow)
        Public Function Add(name As String, hWnd As Integer, iconPath As String, title As String) As CustomMdiWindow
            Dim w As New CustomMdiWindow With {.Handle = hWnd, .Title = title}
            L.Add(w)
            w.Activate()
            Return w
        End Function
    End Class
    Public Class CustomMdiWindow
        Public Property Handle As Integer
        Public Property Title As String
        Public Property IsActive As Boolean
        Public Sub Activate()
            IsActive = True
        End Sub
    End Class

    Public Class ControlStripTypeRegistry
        Public ReadOnly Types As New Dictionary(Of String, ControlStripType)
        Public Function RegisterControlStripType(name As String, iconPath As String, visible As Boolean) As ControlStripType
            Dim t As New ControlStripType With {.FriendlyName = name}
            Types(name) = t
            Return t
        End Function
        Public Sub UnRegisterControlStripType(name As String)
            Types.Remove(name)
        End Sub
    End Class
    Public Class ControlStripType
        Public Property FriendlyName As String
        Public Property Command As Command
        Public Property ShowContextMenuOnClick As Boolean
        Public ReadOnly Property ContextMenu As New RibbonControls
    End Class

    Public Class DocumentEvents
        Private ReadOnly App As Application
        Friend Sub New(a As Application)
            App = a
        End Sub
        Public Function AddDocumentEvent(flags As Integer, before As Boolean, after As Boolean, Optional extra As Object = Nothing) As [Event]
            Dim e As New [Event] With {.Flags = flags, .Before = before, .After = after}
            App.EventList.Add(e)
            Return e
        End Function
    End Class
    Public Class [Event]
        Public Event Fire(eventFlag As Integer, time As MmEventTime, pSource As Object, ByRef pExtra As Object)
        Friend Flags As Integer, Before As Boolean, After As Boolean
        Public Property Enabled As Boolean = True
        Friend Sub DoFire(flag As Integer, time As MmEventTime, source As Object)
            RaiseEvent Fire(flag, time, source, Nothing)
        End Sub
    End Class

    Public Class MapShortcutCollection
        Inherits Coll(Of MapShortcut)
        Public Property Name As String
        Public Function Add(pPath As String, Optional pName As String = "") As MapShortcut
            Dim s As New MapShortcut With {.Owner = Me, .Path = pPath, .Name = If(pName = "", IO.Path.GetFileNameWithoutExtension(Application.Fs(pPath)), pName)}
            L.Add(s)
            Return s
        End Function
    End Class
    Public Class MapShortcut
        Friend Owner As MapShortcutCollection
        Public Property Name As String
        Public Property Path As String
        Public ReadOnly Property IsPathValid As Boolean
            Get
                Return File.Exists(Application.Fs(Path))
            End Get
        End Property
        Public Sub Delete()
            Owner.L.Remove(Me)
        End Sub
    End Class
End Namespace
