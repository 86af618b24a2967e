' Stands in for ExpTreeLib's ShellDll (Win32 shell API, menus and shell COM interfaces): find-file over System.IO,
' popup menus shown as WinForms menus, a shell folder and context menu that rename, delete and paste files.
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace ExpTreeLib.ShellDll
    Public Interface IShellFolder
        Function GetUIObjectOf(hwndOwner As IntPtr, cidl As Integer, apidl As IntPtr(), ByRef riid As Guid, ByRef rgfReserved As Integer, ByRef ppv As IntPtr) As Integer
        Function SetNameOf(hwnd As IntPtr, pidl As IntPtr, pszName As String, uFlags As ShellAPI.SHGDN, ByRef ppidlOut As IntPtr) As Integer
    End Interface
    Public Interface IContextMenu
        Function InvokeCommand(ByRef info As ShellAPI.CMInvokeCommandInfoEx) As Integer
        Function GetCommandString(idcmd As Integer, uflags As Integer, reserved As Integer, commandstring As Byte(), cch As Integer) As Integer
    End Interface
    Public Interface IContextMenu2
        Function HandleMenuMsg(uMsg As Integer, wParam As IntPtr, lParam As IntPtr) As Integer
    End Interface
    Public Interface IContextMenu3
        Function HandleMenuMsg2(uMsg As Integer, wParam As IntPtr, lParam As IntPtr, plResult As IntPtr) As Integer
    End Interface

    Public NotInheritable Class ShellConstants
        Public Const WM_INITMENUPOPUP As Integer = &H117
        Public Const WM_MEASUREITEM As Integer = &H2C
        Public Const WM_DRAWITEM As Integer = &H2B
    End Class

    Public NotInheritable Class ShellAPI
        Public Const S_OK As Integer = 0
        Public Const CMIC_MASK_UNICODE As Integer = &H4000
        Public Const CMIC_MASK_PTINVOKE As Integer = &H20000000
        Public Shared IID_IContextMenu As New Guid("000214e4-0000-0000-c000-000000000046")
        Public Enum CSIDL
            DESKTOP = 0
            MYDOCUMENTS = 5
        End Enum
        Public Enum SHGDN
            NORMAL = 0
        End Enum
        Public Enum MenuFlags
            MF_GRAYED = 1
            MF_DISABLED = 2
            MF_SEPARATOR = &H800
        End Enum
        Public Enum TrackPopupMenuFlags
            RETURNCMD = &H100
        End Enum
        Public Enum SW
            SHOWNORMAL = 1
        End Enum

        Public Class W32Find_Data
            Public cFileName As String
            Public dwFileAttributes As Integer
            Public Sub New(basePath As String)
            End Sub
            Public ReadOnly Property Name As String
                Get
                    Return cFileName
                End Get
            End Property
        End Class

        Public Class SafeFindHandle
            Friend Entries As IEnumerator(Of Tuple(Of String, Integer))
            Public ReadOnly Property IsInvalid As Boolean
                Get
                    Return Entries Is Nothing
                End Get
            End Property
            Public Sub Close()
                Entries = Nothing
            End Sub
        End Class

        Public Structure MENUITEMINFO
            Public fMask As Integer
            Public hSubMenu As IntPtr
            Public dwTypeData As String
            Public Sub New(text As String)
                dwTypeData = text
            End Sub
        End Structure

        Public Structure CMInvokeCommandInfoEx
            Public cbSize As Integer
            Public fMask As Integer
            Public lpVerb As IntPtr
            Public lpVerbW As IntPtr
            Public nShow As Integer
            Public ptInvoke As Point
        End Structure

        ' "dir\*": every entry of dir, "." and ".." first, as the Win32 call lists them.
        Public Shared Function FindFirstFile(fileName As String, data As W32Find_Data) As SafeFindHandle
            Dim h As New SafeFindHandle
            ' Only a pattern ending in a separator and one wildcard character, such as
            ' "C:\Data\*", works here: the last two characters are cut off and the rest is taken
            ' as the folder. Win32 FindFirstFile matches any wildcard pattern against names.
            Dim d As New DirectoryInfo(fileName.Substring(0, fileName.Length - 2))
            If d.Exists Then
                Dim l As New List(Of Tuple(Of String, Integer)) From {Tuple.Create(".", 16), Tuple.Create("..", 16)}
                l.AddRange(d.EnumerateFileSystemInfos.Select(Function(i) Tuple.Create(i.Name, CInt(i.Attributes))))
                h.Entries = l.GetEnumerator
                FindNextFile(h, data)
            End If
            Return h
        End Function

        Public Shared Function FindNextFile(h As SafeFindHandle, data As W32Find_Data) As Boolean
            If Not h.Entries.MoveNext Then Return False
            data.cFileName = h.Entries.Current.Item1
            data.dwFileAttributes = h.Entries.Current.Item2
            Return True
        End Function

        Public Shared Function CreatePopupMenu() As IntPtr
            ' The handle is a COM IUnknown pointer to a managed PopupMenu, not a Win32 HMENU, so
            ' it can be passed only to this class's menu functions.
            Return Marshal.GetIUnknownForObject(New PopupMenu)
        End Function

        Private Shared Function Menu(h As IntPtr) As PopupMenu
            Return DirectCast(Marshal.GetObjectForIUnknown(h), PopupMenu)
        End Function

        Public Shared Function InsertMenuItem(hMenu As IntPtr, uItem As Integer, fByPosition As Boolean, ByRef mii As MENUITEMINFO) As Boolean
            ' fByPosition and fMask are ignored, so uItem is always a position, while Win32 takes
            ' it as a command identifier when fByPosition is False. Items inserted this way get Id
            ' 0, so choosing one returns 0, the same as dismissing the menu.
            Menu(hMenu).Entries.Insert(uItem, New PopupMenu.Entry With {.Text = mii.dwTypeData, .SubMenu = If(mii.hSubMenu = IntPtr.Zero, Nothing, Menu(mii.hSubMenu))})
            Return True
        End Function

        Public Shared Function AppendMenu(hMenu As IntPtr, uFlags As Integer, uIDNewItem As Integer, lpNewItem As String) As Boolean
            Menu(hMenu).Entries.Add(New PopupMenu.Entry With {.Text = lpNewItem, .Flags = uFlags, .Id = uIDNewItem})
            Return True
        End Function

        Public Shared Function GetMenuItemCount(hMenu As IntPtr) As Integer
            Return Menu(hMenu).Entries.Count
        End Function

        ' Shows the menu at the screen point and returns the chosen item's id (0 when dismissed).
        Public Shared Function TrackPopupMenuEx(hMenu As IntPtr, uFlags As TrackPopupMenuFlags, x As Integer, y As Integer, hwnd As IntPtr, lptpm As IntPtr) As Integer
            ' The chosen id is returned whatever uFlags holds, unlike Win32, which posts
            ' WM_COMMAND to hwnd instead when RETURNCMD is not set. hwnd is ignored, so no
            ' WM_INITMENUPOPUP, WM_MEASUREITEM or WM_DRAWITEM messages reach the owner.
            Dim chosen As Integer = 0, done As Boolean = False
            Using cms As New ContextMenuStrip
                cms.Items.AddRange(Menu(hMenu).Build(Sub(id) chosen = id))
                AddHandler cms.Closed, Sub() done = True
                cms.Show(New Point(x, y))
                Do Until done
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
                Application.DoEvents()
            End Using
            Return chosen
        End Function
    End Class

    Public NotInheritable Class ShellHelper
        Public Shared Function szToString(buf As Byte(), start As Integer, len As Integer) As String
            Dim e As Integer = Array.IndexOf(buf, CByte(0), start)
            Return System.Text.Encoding.ASCII.GetString(buf, start, If(e < 0, buf.Length, e) - start)
        End Function

        Public Shared Function CanDropClipboard(item As CShItem) As DragDropEffects
            Return If(item.IsFolder AndAlso Clipboard.ContainsFileDropList, DragDropEffects.Copy, DragDropEffects.None)
        End Function

        Friend Shared Sub CopyInto(folder As CShItem, files As String())
            Try
                For Each f As String In files
                    Dim dest As String = Path.Combine(folder.Path, Path.GetFileName(f))
                    If Directory.Exists(f) Then
                        FileIO.FileSystem.CopyDirectory(f, dest)
                    Else
                        File.Copy(f, dest)
                    End If
                Next
            Catch ex As IOException
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            folder.UpdateRefresh(True, True)
        End Sub
    End Class

    Friend Class PopupMenu
        Friend Class Entry
            Public Text As String, Flags As Integer, Id As Integer, SubMenu As PopupMenu
        End Class
        Public ReadOnly Entries As New List(Of Entry)

        Public Function Build(pick As Action(Of Integer)) As ToolStripItem()
            Dim r As New List(Of ToolStripItem)
            For Each e As Entry In Entries
                If (e.Flags And ShellAPI.MenuFlags.MF_SEPARATOR) <> 0 Then
                    r.Add(New ToolStripSeparator)
                    Continue For
                End If
                Dim it As New ToolStripMenuItem(e.Text) With {.Enabled = (e.Flags And 3) = 0, .Checked = (e.Flags And 8) <> 0}
                Dim id As Integer = e.Id
                If e.SubMenu IsNot Nothing Then it.DropDownItems.AddRange(e.SubMenu.Build(pick)) Else AddHandler it.Click, Sub() pick(id)
                r.Add(it)
            Next
            Return r.ToArray
        End Function
    End Class

    ' The folder of one CShItem: renames its children and hands out context menus for them.
    Friend Class ShellFolder
        Implements IShellFolder
        Private ReadOnly Owner As CShItem
        Public Sub New(item As CShItem)
            Owner = item
        End Sub

        Public Function GetUIObjectOf(hwndOwner As IntPtr, cidl As Integer, apidl As IntPtr(), ByRef riid As Guid, ByRef rgfReserved As Integer, ByRef ppv As IntPtr) As Integer Implements IShellFolder.GetUIObjectOf
            ' riid is ignored and a context menu is always returned, whereas a shell folder hands
            ' out only the interface asked for.
            ppv = Marshal.GetIUnknownForObject(New ShellContextMenu(Owner, apidl.Take(cidl).Select(AddressOf CShItem.FromPIDL).ToArray))
            Return ShellAPI.S_OK
        End Function

        Public Function SetNameOf(hwnd As IntPtr, pidl As IntPtr, pszName As String, uFlags As ShellAPI.SHGDN, ByRef ppidlOut As IntPtr) As Integer Implements IShellFolder.SetNameOf
            ' uFlags is ignored and ppidlOut is left unset, unlike the shell, which returns the
            ' renamed item's new PIDL there.
            Dim item As CShItem = CShItem.FromPIDL(pidl)
            Dim dest As String = Path.Combine(Path.GetDirectoryName(item.Path), pszName)
            If item.IsFolder Then Directory.Move(item.Path, dest) Else File.Move(item.Path, dest)
            Owner.UpdateRefresh(True, True)
            Return ShellAPI.S_OK
        End Function
    End Class

    ' Context menu of some items of one folder: carries out the "delete" and "paste" verbs.
    Friend Class ShellContextMenu
        Implements IContextMenu
        Private ReadOnly Owner As CShItem, Items As CShItem()
        Public Sub New(folder As CShItem, items As CShItem())
            Owner = folder
            Me.Items = items
        End Sub

        Public Function InvokeCommand(ByRef info As ShellAPI.CMInvokeCommandInfoEx) As Integer Implements IContextMenu.InvokeCommand
            ' A value whose high 16 bits are zero is a numeric command id, as in Win32. Here it
            ' gives the empty verb and failure, where a shell menu would carry it out. Of the
            ' string verbs only delete and paste work, and delete removes items permanently rather
            ' than to the Recycle Bin.
            Dim verb As String = If((info.lpVerb.ToInt64 >> 16) = 0, "", Marshal.PtrToStringAnsi(info.lpVerb))
            Select Case verb
                Case "delete"
                    If MsgBox("Permanently delete " & Items.Length & " item(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete") <> MsgBoxResult.Yes Then Return 1
                    For Each i As CShItem In Items
                        If i.IsFolder Then Directory.Delete(i.Path, True) Else File.Delete(i.Path)
                    Next
                    Owner.UpdateRefresh(True, True)
                Case "paste"
                    ShellHelper.CopyInto(Items(0), Clipboard.GetFileDropList.Cast(Of String).ToArray)
                Case Else
                    Return 1
            End Select
            Return ShellAPI.S_OK
        End Function

        Public Function GetCommandString(idcmd As Integer, uflags As Integer, reserved As Integer, commandstring As Byte(), cch As Integer) As Integer Implements IContextMenu.GetCommandString
            ' Nothing is written into commandstring and 1 (S_FALSE) is always returned, where a
            ' shell menu fills in the requested verb or help text.
            Return 1
        End Function
    End Class
End Namespace
