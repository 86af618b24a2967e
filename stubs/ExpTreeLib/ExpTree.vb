' Stands in for ExpTreeLib (the shell folder tree and shell items): folders and files of this machine read through
' System.IO, blank icons, drag out of and drop into the list.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports ExpTreeLib.ShellDll

Namespace ExpTreeLib
    Public Class ShellItemUpdateEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As CShItem
        Public ReadOnly Property UpdateType As CShItem.CShItemUpdateType
        Public Sub New(item As CShItem, type As CShItem.CShItemUpdateType)
            Me.Item = item
            UpdateType = type
        End Sub
    End Class

    ' One file or folder. Items are kept one per path, so the same path always gives the same object.
    Public Class CShItem
        Public Enum CShItemUpdateType
            Created
            Deleted
            Renamed
            AttributesChanged
            Overlays
            Modified
        End Enum

        Public Class TagComparer
            Implements IComparer
            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
                Return DirectCast(DirectCast(x, ListViewItem).Tag, CShItem).CompareTo(DirectCast(DirectCast(y, ListViewItem).Tag, CShItem))
            End Function
        End Class

        Public Shared Event CShItemUpdate(sender As Object, e As ShellItemUpdateEventArgs)

        Private Shared ReadOnly s_ByPath As New Dictionary(Of String, CShItem)
        Private Shared ReadOnly s_ByPidl As New Dictionary(Of IntPtr, CShItem)
        Private Shared s_Desktop As CShItem
        Private ReadOnly m_Name As String
        Private m_Items As ArrayList
        Private m_Folder As ShellFolder

        Public ReadOnly Property Path As String
        Public ReadOnly Property IsFolder As Boolean
        Public ReadOnly Property PIDL As IntPtr
        Public Property W32Data As ShellAPI.W32Find_Data

        Private Sub New(p As String, name As String)
            Path = p
            m_Name = name
            IsFolder = Directory.Exists(p)
            ' PIDL is only a counter key into s_ByPidl (1, 2, 3 and so on), not a pointer to an
            ' item ID list as in the Windows shell, so it means something only to this stub's
            ' FromPIDL.
            PIDL = New IntPtr(s_ByPidl.Count + 1)
            s_ByPidl(PIDL) = Me
            s_ByPath(p) = Me
        End Sub

        Public Shared Function GetDeskTop() As CShItem
            SyncLock s_ByPath
                ' The root is the user's desktop directory on disk, not the shell's virtual
                ' Desktop that holds Computer, Network and the like, so the tree shows only
                ' file-system folders.
                If s_Desktop Is Nothing Then s_Desktop = New CShItem(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "Desktop")
                Return s_Desktop
            End SyncLock
        End Function

        Public Shared Function GetCShItem(id As ShellAPI.CSIDL) As CShItem
            If id = ShellAPI.CSIDL.DESKTOP Then Return GetDeskTop()
            ' Every CSIDL other than DESKTOP gives the Documents folder, unlike the shell, which
            ' resolves each CSIDL to its own folder.
            Return GetCShItem(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
        End Function

        ' Nothing when the path names no file or folder.
        Public Shared Function GetCShItem(path As String) As CShItem
            GetDeskTop()
            If IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
            If path.Length > 1 Then path = path.TrimEnd(IO.Path.DirectorySeparatorChar)
            SyncLock s_ByPath
                Dim item As CShItem = Nothing
                If s_ByPath.TryGetValue(path, item) Then Return item
                If Not File.Exists(path) AndAlso Not Directory.Exists(path) Then Return Nothing
                Return New CShItem(path, If(IO.Path.GetFileName(path) = "", path, IO.Path.GetFileName(path)))
            End SyncLock
        End Function

        Friend Shared Function FromPIDL(pidl As IntPtr) As CShItem
            SyncLock s_ByPath
                Return s_ByPidl(pidl)
            End SyncLock
        End Function

        Public Shared Function ILFindLastID(pidl As IntPtr) As IntPtr
            ' Returns the value unchanged, unlike Win32 ILFindLastID, which points to the last
            ' SHITEMID inside the list.
            Return pidl
        End Function

        Public Shared ReadOnly Property IsVista As Boolean
            Get
                Return Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6
            End Get
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                Return m_Name
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return m_Name
            End Get
        End Property
        Public ReadOnly Property Text As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property TypeName As String
            Get
                If IsFolder Then Return "File folder"
                ' Type names come from this fixed table and the extension, not from the registry
                ' as in Explorer. An extension such as .xyz that the table does not list gives
                ' "XYZ File".
                Dim ext As String = IO.Path.GetExtension(Path).ToLowerInvariant
                Select Case ext
                    Case ".mmap" : Return "Mindjet MindManager Map"
                    Case ".mmat" : Return "Mindjet MindManager Template"
                    Case ".mmbas" : Return "MindManager Macro"
                    Case "" : Return "File"
                End Select
                Return ext.Substring(1).ToUpperInvariant & " File"
            End Get
        End Property

        Public ReadOnly Property IsFileSystem As Boolean
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property IsDisk As Boolean
            Get
                Return Path = IO.Path.GetPathRoot(Path)
            End Get
        End Property
        Public ReadOnly Property CanRename As Boolean
            Get
                Return Not IsDisk
            End Get
        End Property
        Public ReadOnly Property CanDelete As Boolean
            Get
                Return Not IsDisk
            End Get
        End Property

        Public ReadOnly Property Parent As CShItem
            Get
                If Me Is s_Desktop Then Return Nothing
                Dim d As String = IO.Path.GetDirectoryName(Path)
                Return If(d Is Nothing, Nothing, GetCShItem(d))
            End Get
        End Property

        Public ReadOnly Property Folder As IShellFolder
            Get
                If m_Folder Is Nothing Then m_Folder = New ShellFolder(Me)
                Return m_Folder
            End Get
        End Property

        Public ReadOnly Property Length As Long
            Get
                Return If(IsFolder, 0, New FileInfo(Path).Length)
            End Get
        End Property
        Public ReadOnly Property LastWriteTime As DateTime
            Get
                Return File.GetLastWriteTime(Path)
            End Get
        End Property
        Public ReadOnly Property CreationTime As DateTime
            Get
                Return File.GetCreationTime(Path)
            End Get
        End Property
        Public ReadOnly Property Attributes As FileAttributes
            Get
                Return File.GetAttributes(Path)
            End Get
        End Property

        Public ReadOnly Property IconIndexNormal As Integer
            Get
                Return SystemImageListManager.GetIconIndex(Me, False, False)
            End Get
        End Property
        Public Sub ResetIconIndex()
        End Sub

        ' The folder's visible (not hidden) subfolders, then its files, each by name.
        Public Function GetItems() As ArrayList
            If m_Items Is Nothing Then m_Items = Scan()
            Return m_Items
        End Function

        Private Function Scan() As ArrayList
            Dim r As New ArrayList
            Try
                Dim all = New DirectoryInfo(Path).GetFileSystemInfos.Where(Function(i) (i.Attributes And FileAttributes.Hidden) = 0)
                For Each i As FileSystemInfo In all.OrderBy(Function(f) If(TypeOf f Is DirectoryInfo, 0, 1)).ThenBy(Function(f) f.Name, StringComparer.CurrentCultureIgnoreCase)
                    Dim c As CShItem = GetCShItem(i.FullName)
                    If c IsNot Nothing Then r.Add(c)
                Next
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
            Return r
        End Function

        Public Sub ClearItems(clearFolders As Boolean, clearFiles As Boolean)
            m_Items = Nothing
        End Sub

        ' Reads the folder again and raises CShItemUpdate for each item that came or went.
        Public Sub UpdateRefresh(updateFiles As Boolean, updateFolders As Boolean)
            If m_Items Is Nothing Then Return
            Dim fresh As ArrayList = Scan(), old As ArrayList = m_Items
            m_Items = fresh
            For Each c As CShItem In old
                If Not fresh.Contains(c) Then
                    SyncLock s_ByPath
                        s_ByPath.Remove(c.Path)
                    End SyncLock
                    RaiseEvent CShItemUpdate(Me, New ShellItemUpdateEventArgs(c, CShItemUpdateType.Deleted))
                End If
            Next
            For Each c As CShItem In fresh
                If Not old.Contains(c) Then RaiseEvent CShItemUpdate(Me, New ShellItemUpdateEventArgs(c, CShItemUpdateType.Created))
            Next
        End Sub

        ' Folders before files, then by name.
        Public Function CompareTo(other As CShItem) As Integer
            If IsFolder <> other.IsFolder Then Return If(IsFolder, -1, 1)
            Return String.Compare(m_Name, other.m_Name, StringComparison.CurrentCultureIgnoreCase)
        End Function
    End Class

    Public Class ExpTree
        Inherits UserControl
        Public Enum StartDir
            NoStartDir
        End Enum

        Public Event ExpTreeNodeSelected(pathName As String, CSI As CShItem)
        Private WithEvents tv As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private m_Root As CShItem
        Public Property AllowFolderRename As Boolean
        Public Property StartUpDirectory As StartDir

        Public Sub New()
            Controls.Add(tv)
            RootItem = CShItem.GetDeskTop
        End Sub

        Public Property ShowRootLines As Boolean
            Get
                Return tv.ShowRootLines
            End Get
            Set(value As Boolean)
                tv.ShowRootLines = value
            End Set
        End Property

        Public Property RootItem As CShItem
            Get
                Return m_Root
            End Get
            Set(value As CShItem)
                m_Root = value
                tv.Nodes.Clear()
                If value Is Nothing Then Return
                Dim n As TreeNode = MakeNode(value)
                tv.Nodes.Add(n)
                n.Expand()
                tv.SelectedNode = n
            End Set
        End Property

        Public ReadOnly Property SelectedItem As CShItem
            Get
                Return If(tv.SelectedNode Is Nothing, Nothing, DirectCast(tv.SelectedNode.Tag, CShItem))
            End Get
        End Property

        Public Sub ExpandANode(item As CShItem, expand As Boolean)
            Dim n As TreeNode = FindNode(tv.Nodes, item)
            If n Is Nothing Then Return
            tv.SelectedNode = n
            If expand Then n.Expand()
        End Sub

        Private Function FindNode(nodes As TreeNodeCollection, item As CShItem) As TreeNode
            For Each n As TreeNode In nodes
                Dim c As CShItem = DirectCast(n.Tag, CShItem)
                If c Is item Then Return n
                If item.Path.StartsWith(c.Path.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar) Then
                    Fill(n)
                    Return FindNode(n.Nodes, item)
                End If
            Next
            Return Nothing
        End Function

        Private Shared Function MakeNode(item As CShItem) As TreeNode
            Dim n As New TreeNode(item.DisplayName) With {.Tag = item}
            n.Nodes.Add("")
            Return n
        End Function

        Private Shared Sub Fill(n As TreeNode)
            If n.Nodes.Count <> 1 OrElse n.Nodes(0).Tag IsNot Nothing Then Return
            n.Nodes.Clear()
            For Each c As CShItem In DirectCast(n.Tag, CShItem).GetItems
                If c.IsFolder Then n.Nodes.Add(MakeNode(c))
            Next
        End Sub

        Private Sub tv_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles tv.BeforeExpand
            Fill(e.Node)
        End Sub

        Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect
            Dim c As CShItem = DirectCast(e.Node.Tag, CShItem)
            RaiseEvent ExpTreeNodeSelected(c.Path, c)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If SelectedItem IsNot Nothing Then RaiseEvent ExpTreeNodeSelected(SelectedItem.Path, SelectedItem)
        End Sub
    End Class

    ' Sorts the list's items by the shell items in their tags.
    Public Class LVColSorter
        Implements IComparer
        Private ReadOnly m_View As ListView
        Public Sub New(lv As ListView)
            m_View = lv
        End Sub
        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Return DirectCast(DirectCast(x, ListViewItem).Tag, CShItem).CompareTo(DirectCast(DirectCast(y, ListViewItem).Tag, CShItem))
        End Function
    End Class

    ' Drags the list's selected items out as a file list.
    Public Class CDragWrapper
        Private WithEvents m_View As ListView
        Public Sub New(lv As ListView)
            m_View = lv
        End Sub
        Private Sub m_View_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles m_View.ItemDrag
            Dim files As String() = m_View.SelectedItems.Cast(Of ListViewItem).Select(Function(i) DirectCast(i.Tag, CShItem).Path).ToArray
            m_View.DoDragDrop(New DataObject(DataFormats.FileDrop, files), DragDropEffects.Copy)
        End Sub
    End Class

    ' Copies files dropped on the list into the folder it shows (the list's Tag).
    Public Class ClvDropWrapper
        Private WithEvents m_View As ListView
        Public Sub New(lv As ListView)
            m_View = lv
            lv.AllowDrop = True
        End Sub
        Private Sub m_View_DragOver(sender As Object, e As DragEventArgs) Handles m_View.DragEnter, m_View.DragOver
            Dim ok As Boolean = TypeOf m_View.Tag Is CShItem AndAlso e.Data.GetDataPresent(DataFormats.FileDrop)
            e.Effect = If(ok, DragDropEffects.Copy, DragDropEffects.None)
        End Sub
        Private Sub m_View_DragDrop(sender As Object, e As DragEventArgs) Handles m_View.DragDrop
            Dim folder As CShItem = DirectCast(m_View.Tag, CShItem)
            ShellHelper.CopyInto(folder, DirectCast(e.Data.GetData(DataFormats.FileDrop), String()).Where(Function(f) Path.GetDirectoryName(f) <> folder.Path).ToArray)
        End Sub
    End Class

    ' Two blank icons per size: 0 for folders, 1 for files.
    Public NotInheritable Class SystemImageListManager
        Private Shared ReadOnly s_Small As ImageList = MakeList(16), s_Large As ImageList = MakeList(32)
        Private Shared Function MakeList(size As Integer) As ImageList
            Dim il As New ImageList With {.ImageSize = New Size(size, size), .ColorDepth = ColorDepth.Depth32Bit}
            il.Images.Add(New Bitmap(size, size))
            il.Images.Add(New Bitmap(size, size))
            Return il
        End Function
        Public Shared Sub SetListViewImageList(lv As ListView, forLargeIcons As Boolean, forceUpdate As Boolean)
            ' Hands out one of the two blank lists instead of the system image list, and ignores
            ' forceUpdate.
            If forLargeIcons Then lv.LargeImageList = s_Large Else lv.SmallImageList = s_Small
        End Sub
        Public Shared Function GetIconIndex(item As CShItem, getOpenIcon As Boolean, getSelectedIcon As Boolean) As Integer
            ' getOpenIcon and getSelectedIcon are ignored, so an open folder gets the same index 0
            ' as a closed one, unlike the system image list, which has a separate open-folder
            ' icon.
            Return If(item.IsFolder, 0, 1)
        End Function
    End Class

    ' The shell's item context menus: this machine has none, so no item menu is shown and no New submenu is added.
    Public Class WindowsContextMenu
        Public winMenu As IContextMenu, winMenu2 As IContextMenu2, winMenu3 As IContextMenu3
        Public newMenu As IContextMenu, newMenu2 As IContextMenu2, newMenuPtr As IntPtr

        Public Function ShowMenu(hwnd As IntPtr, items As CShItem(), pt As Point, allowRename As Boolean, ByRef cmi As ShellAPI.CMInvokeCommandInfoEx) As Boolean
            Return False
        End Function
        Public Sub InvokeCommand(menu As IContextMenu, id As UInteger, parentDir As String, pt As Point)
            Dim cmi As New ShellAPI.CMInvokeCommandInfoEx With {.lpVerb = New IntPtr(id), .ptInvoke = pt}
            menu.InvokeCommand(cmi)
        End Sub
        Public Sub SetUpNewMenu(item As CShItem, hMenu As IntPtr, index As Integer)
        End Sub
        Public Sub ReleaseMenu()
            winMenu = Nothing
        End Sub
        Public Sub ReleaseNewMenu()
            newMenu = Nothing
        End Sub
    End Class
End Namespace
