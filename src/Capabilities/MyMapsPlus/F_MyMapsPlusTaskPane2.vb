' Hosts a file-browser task pane for MindManager. A shell folder tree (ExpTree1) drives a list
' view (lv1) that shows the selected folder's contents, optionally filtered to MindManager files,
' and double-clicking an item opens, time-stamps, templates or runs it through the MindManager
' application object. Selecting a tree node fills the first InitialLoadLimit rows completely on
' the UI thread and hands the rest to a BackgroundWorker, which sends rows back in batches of
' WorkUpdateInterval. A ManualResetEvent lets a new selection, or closing the form, cancel that
' worker and wait for it. Shell change notifications arrive through a shared CShItem event, are
' marshalled onto the UI thread and patch single rows in place. Right-click menus, label-edit
' renames and the Delete key go through Windows shell context-menu interfaces, while toolbar
' buttons, favorites and options keep their state in My.Settings.
Imports Mindjet.MindManager.Interop
Imports System.Runtime.InteropServices
Imports System.IO
Imports ExpTreeLib.CShItem
Imports ExpTreeLib.ShellDll
Imports ExpTreeLib
Imports System.Text
Imports System.Threading

Namespace Capabilities.MyMapsPlus
Public Class F_MyMapsPlusTaskPane2

    ''' <summary>
    ''' Sentinel meaning "no time". It equals DateTime's minimum value, so RefreshLvi compares shell
    ''' times against it and stores it as the sort Tag whenever a date column is left blank.
    ''' </summary>
    Dim EmptyTimeValue As New DateTime(1, 1, 1, 0, 0, 0)
    ''' <summary>
    ''' The folder whose contents lv1 currently lists. AfterNodeSelect compares against it to skip
    ''' reloading, DoItemUpdate only handles notifications whose sender is this item, and the
    ''' context menus act on it.
    ''' </summary>
    Dim LastSelectedCSI As CShItem
    Dim DW As CDragWrapper
    Dim DropWrap As ClvDropWrapper
    ''' <summary>
    ''' Set just before a shell "New" command is invoked from GetFolderMenu. The next Created
    ''' notification consumes it and opens the new row for label editing.
    ''' </summary>
    Dim m_CreateNew As Boolean = False

    Public Shared PtrMindManagerApplication As IntPtr 'Pointer to the Mindmanager Application
    ''' <summary>
    ''' Field layout of the Win32 RECT structure, in the left, top, right, bottom order that
    ''' GetWindowRect fills by reference.
    ''' </summary>
    Public Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure
    Public Shared _rect As RECT
    Public Declare Function GetWindowRect Lib "user32" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
    ''' <summary>
    ''' Frees the popup menu that GetFolderMenu builds with CreatePopupMenu.
    ''' </summary>
    Private Declare Function DestroyMenu Lib "user32" (ByVal hMenu As IntPtr) As Boolean
    Public Shared FormScreenPosition As Point

    '=================== Code for ExpTree =================================

    Private Sub frmThread_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CShItemUpdate is declared on the class rather than on an instance, so the subscription
        ' would outlive this form. Removing it stops notifications being marshalled to a closed
        ' form.
        RemoveHandler CShItem.CShItemUpdate, AddressOf UpdateInvoke

        ' A background load may still be running. It is cancelled, and the form blocks until
        ' DoWork signals Event2, so the worker is finished with the rows before the form goes
        ' away. Event2 is closed only after that wait.
        If BGW2 IsNot Nothing Then
            BGW2.CancelAsync()
            Event2.WaitOne()
            BGW2 = Nothing
        End If
        Event2.Close()
    End Sub

    Private Sub frmThread_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    '==== Shell Update support ====

    '  This event may be fired more than once, so only do the stuff once
    Private Sub lv1_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.HandleCreated
        '  Prepare ListView with 16 x 16 and 32 x 32 image lists
        SystemImageListManager.SetListViewImageList(lv1, False, False)
        SystemImageListManager.SetListViewImageList(lv1, True, False)
        ' The drag and drop wrappers are created again, bound to lv1, every time its handle is
        ' created.
        DW = New CDragWrapper(lv1)
        DropWrap = New ClvDropWrapper(lv1)
        '********** Shell Update support ****************
        RemoveHandler CShItem.CShItemUpdate, AddressOf UpdateInvoke
        ' Removing the handler before adding it keeps exactly one subscription even when
        ' HandleCreated fires again, so each shell notification is handled once.
        AddHandler CShItem.CShItemUpdate, AddressOf UpdateInvoke
    End Sub

    '  Just in case items have been added to the systemimagelistmanager
    '  (can happen with a missing device interface), update when becoming visible
    Private Sub frmThread_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        SystemImageListManager.SetListViewImageList(lv1, False, False)
        SystemImageListManager.SetListViewImageList(lv1, True, False)
    End Sub

    ''' <summary>
    ''' Runs when the tree selection changes. It first sets the favorite buttons. Then, only for a
    ''' folder different from the one already listed, it cancels any running background load,
    ''' fetches the children, optionally filters them, builds rows and finishes with a fresh column
    ''' sorter. Selecting the same node again leaves the list as it is.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Dim itemsToDo As ArrayList
        Dim itemsArray As ArrayList
        Dim timeStart As DateTime
        ' Clearing the favorites combo text shows that the list now follows the tree rather than a
        ' chosen favorite.
        TsCboFavorites.Text = ""

        'Set the Favorite Add and Remove Button Enabled Status
        If ExpTree1.SelectedItem.IsFolder Then 'Only enable the Add Button for folders not in the favorites drop down
            ' The favorites setting is a comma-terminated path list such as "C:\A,C:\B,".
            ' Prefixing a comma lets the first entry match as ",C:\A,", so each path is matched
            ' whole between two commas.
            If ("," & My.Settings.SettMyMapsFavorites).Contains("," & ExpTree1.SelectedItem.Path & ",") Then
                TsBtnAddFavorite.Enabled = False
                TsBtnRemoveFavorite.Enabled = True
            Else
                TsBtnAddFavorite.Enabled = True
                TsBtnRemoveFavorite.Enabled = False
            End If
        Else
            ' Non-folders cannot become favorites. The Remove button keeps its previous state
            ' here.
            TsBtnAddFavorite.Enabled = False
        End If

        If LastSelectedCSI Is Nothing OrElse LastSelectedCSI IsNot CSI Then
            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            ' Event2 is only reset while a worker runs, so WaitOne returns at once when nothing is
            ' pending. DoWork sets the event itself before returning. That lets this UI-thread
            ' wait finish without RunWorkerCompleted, which would have to run on this same blocked
            ' thread.
            If BGW2 IsNot Nothing Then
                BGW2.CancelAsync()
                Event2.WaitOne()
            End If

            timeStart = Now

            ' GetItems returns the folder's children as an ArrayList of CShItem.
            itemsToDo = CSI.GetItems

            itemsArray = New ArrayList 'New Array to store for MyMapsPlus Options

            ' The filter keeps folders, items whose shell type name mentions Mindjet or
            ' MindManager, and any path containing ".mmbas". Everything else is dropped before
            ' rows are built.
            If My.Settings.settMyMapsPlusShowMindManagerFilesOnly Then 'If True Filter out only those showing FileType of MindManager  
                For Each item As ExpTreeLib.CShItem In itemsToDo
                    If item.TypeName.Contains("Mindjet") Or _
                    item.TypeName.Contains("MindManager") Or _
                    item.IsFolder = True Or _
                    item.Path.ToString.Contains(".mmbas") Then
                        itemsArray.Add(item)
                    End If
                Next
            Else 'The option for Display of MindManager files only  is False so add everything
                ' Without the filter, the children list itself is used rather than a new list.
                itemsArray = itemsToDo
            End If 'End the Display MindManager Only Filter

            ' An empty result still clears the list below, so a folder with no matching items
            ' shows nothing instead of the previous folder's rows.
            If itemsArray.Count > 0 Then
                ' clear it and sort it so that the items don't move around as they are
                ' loaded sequentially; perceived performance is better that way.
                lv1.BeginUpdate()
                lv1.Items.Clear()

                ' The previous folder's cached children are released only when a different folder
                ' is being shown. On the first selection there is nothing to release.
                If LastSelectedCSI IsNot Nothing AndAlso LastSelectedCSI IsNot CSI Then
                    LastSelectedCSI.ClearItems(True, False)  'Only clear the previous items if it is not the top level Path.
                End If

                lv1.Refresh()

                ' just load the first "InitialLoadLimit" items ( default 32) in full

                Dim todoCnt As Integer = System.Math.Min(itemsArray.Count, InitialLoadLimit)

                Dim ListToDo1 As New List(Of ListViewItem)(todoCnt)

                For I As Integer = 0 To todoCnt - 1
                    Dim sLvi As ListViewItem = MakeSparceLVItem(itemsArray(I))

                    ' Full refresh: name, type, size, dates and attributes are all read now, on
                    ' the UI thread.
                    RefreshLvi(sLvi)

                    '********** Shell Update support ****************					
                    sLvi.ImageIndex = SystemImageListManager.GetIconIndex(itemsArray(I), False, False)
                    ' The icon index for these rows comes from the system image list manager now.
                    ' Deferred rows get theirs later in SetLvi.
                    ListToDo1.Add(sLvi)
                Next

                lv1.Items.AddRange(ListToDo1.ToArray)

                ' The capacity is the number of rows left over: 8 in the example above, and 0 when
                ' everything fitted in the first pass.
                Dim ListToDo2 As New List(Of ListViewItem)(itemsArray.Count - todoCnt)

                If itemsArray.Count > todoCnt Then
                    For I As Integer = todoCnt To itemsArray.Count - 1
                        Dim sLvi As ListViewItem = MakeSparceLVItem(itemsArray(I))

                        ' Deferred rows get only name and type now, so the list can show them
                        ' before SetLvi fills in size, dates, attributes and icon.
                        RefreshLvi(sLvi, True)

                        ListToDo2.Add(sLvi)
                    Next
                    lv1.Items.AddRange(ListToDo2.ToArray)
                End If

                ' Both batches are added inside one BeginUpdate/EndUpdate pair, so the list
                ' repaints once.
                lv1.EndUpdate()

                ' When the count equals the limit, ListToDo2 is empty and no worker starts.
                ' LoadLV1 also returns early on an empty list.
                If itemsArray.Count > InitialLoadLimit Then
                    LoadLV1(ListToDo2)  'The remainder of the sections to be loaded in a Background Thread
                End If
            Else
                lv1.Items.Clear()

                If LastSelectedCSI IsNot Nothing AndAlso LastSelectedCSI IsNot CSI Then
                    LastSelectedCSI.ClearItems(True, False)  'Only clear the previous items if it is not the top level Path.
                End If
            End If

            ' Recorded only after the rows are built, so the ClearItems calls above still see the
            ' previous folder.
            LastSelectedCSI = CSI

            lv1.Tag = LastSelectedCSI  'To avoid more than 1 thread running if double clicked
            ' A new sorter is created for each folder. InsertLvi looks for this type to keep later
            ' inserts in sorted position.
            lv1.ListViewItemSorter = New LVColSorter(lv1)

            Debug.WriteLine("Visible " & CSI.Text & " " & Now().Subtract(timeStart).TotalMilliseconds.ToString & "ms")

            ShowCounts()
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Counts folder and non-folder rows. Every row Tag is expected to be a CShItem, as
    ''' MakeSparceLVItem sets it; otherwise the DirectCast throws.
    ''' </summary>
    Private Sub ShowCounts() 'Code just for testing counts. 
        Dim folders As Integer, nonfolders As Integer
        If lv1.Items.Count > 0 Then
            For Each item As ListViewItem In lv1.Items
                If DirectCast(item.Tag, CShItem).IsFolder Then
                    folders += 1
                Else
                    nonfolders += 1
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds a row holding the display name plus one empty sub-item per extra column, so
    ''' RefreshLvi can write SubItems 1 to 5 by index; lv1 therefore needs at least six columns. The
    ''' CShItem is kept in Tag, which is how every other method finds a row's shell item.
    ''' </summary>
    Private Function MakeSparceLVItem(ByVal item As ExpTreeLib.CShItem) As ListViewItem
        Dim lvi As New ListViewItem(item.DisplayName)
        With lvi
            .Tag = item
            For I As Integer = 1 To lv1.Columns.Count - 1
                .SubItems.Add("")
            Next
        End With
        Return lvi
    End Function

    ''' <summary>
    ''' Sub-item indexes used below: 1 size, 2 last write time, 3 type name, 4 attribute letters, 5
    ''' creation time. Sub-item Tags hold raw values for sorting, while Text holds the formatted
    ''' form. With DeferSet, only the name and type are written.
    ''' </summary>
    Private Sub RefreshLvi(ByVal lvi As ListViewItem, Optional ByVal DeferSet As Boolean = False)
        Dim CSI As CShItem = DirectCast(lvi.Tag, CShItem)

        lvi.Text = CSI.Name

        lvi.SubItems(3).Text = CSI.TypeName

        If Not DeferSet Then

            ' The size condition below reads as "disk, or file-system item that is not a folder",
            ' because And binds tighter than OrElse. Folders therefore get a size Tag of 0 and no
            ' size text.
            With lvi
                ' Disk drives don't report these properties correctly (master and slave
                ' drives return the SAME size information in some cases, so ignore for
                ' partitions that are fixed disks on which the directory is not part of
                ' the path.  Unfortunately, .Length for a fixed drive == truncated length in
                ' bytes, so disk partition sizes for very large disks will just be wrong...
                '
                If (CSI.IsDisk OrElse CSI.IsFileSystem And ( _
                   Not CSI.IsFolder)) Then
                    ' .Text is formatted text, Tag is the numeric value for sort
                    If CSI.Length > 1024 Then
                        ' Example: 5000 bytes gives 5000 / 1024 = 4.88, shown as "5 KB". Exactly
                        ' 1024 bytes is not above the threshold and shows as "1024 Bytes".
                        .SubItems(1).Text = Format(CSI.Length / 1024, "#,### KB")
                    Else
                        .SubItems(1).Text = Format(CSI.Length, "##0 Bytes")
                    End If

                    .SubItems(1).Tag = CSI.Length
                Else
                    .SubItems(1).Tag = CLng(0)
                End If


                '  last write time is offset by the offset between UTC and local time
                '  which must be observed on the file date and time.  This offset can't
                'be passed to a .Tostring method.

                If (CSI.IsDisk) OrElse (CSI.LastWriteTime = EmptyTimeValue) Then
                    ' A blank date column still gets EmptyTimeValue as its Tag, so date sorting
                    ' sees a DateTime for every row.
                    .SubItems(2).Tag = EmptyTimeValue
                Else
                    .SubItems(2).Text = CSI.LastWriteTime.ToString("MM/dd/yyyy HH:mm:ss")
                    .SubItems(2).Tag = CSI.LastWriteTime
                End If

                ' Attributes become letters in the fixed order S, H, R, A; a hidden read-only file
                ' shows "HR". If reading the attributes throws, the letters appended so far are
                ' shown.
                If ((Not CSI.IsDisk) And CSI.IsFileSystem) Then
                    Dim sb As New StringBuilder
                    Try
                        Dim attr As IO.FileAttributes = CSI.Attributes

                        If 0 <> (attr And IO.FileAttributes.System) Then
                            sb.Append("S")
                        End If
                        If 0 <> (attr And IO.FileAttributes.Hidden) Then
                            sb.Append("H")
                        End If
                        If 0 <> (attr And IO.FileAttributes.ReadOnly) Then
                            sb.Append("R")
                        End If
                        If 0 <> (attr And IO.FileAttributes.Archive) Then
                            sb.Append("A")
                        End If
                    Catch
                        'just eat it
                    End Try
                    .SubItems(4).Text = sb.ToString
                Else
                    ' Disks and non-file-system items keep an empty attribute column.
                    .SubItems(4).Tag = EmptyTimeValue
                End If

                ' Creation time follows the same blank-or-formatted rule as the last write time.
                If CSI.IsDisk OrElse CSI.CreationTime = EmptyTimeValue Then
                    .SubItems(5).Tag = EmptyTimeValue
                Else
                    .SubItems(5).Text = CSI.CreationTime.ToString("MM/dd/yyyy HH:mm:ss")
                    .SubItems(5).Tag = CSI.CreationTime
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Declared WithEvents, so each new instance assigned in LoadLV1 is wired to the DoWork,
    ''' ProgressChanged and RunWorkerCompleted handlers below. It is Nothing while no deferred load
    ''' is running.
    ''' </summary>
    Private WithEvents BGW2 As ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Signalled means no background load is in progress. It is created signalled so the first wait
    ''' returns immediately. LoadLV1 resets it, and DoWork and RunWorkerCompleted set it again.
    ''' </summary>
    Dim Event2 As New ManualResetEvent(True)
    ''' <summary>
    ''' Count of deferred rows filled in from the worker's batches. It restarts at 0 for each load.
    ''' </summary>
    Dim InBkground As Integer = 0
    Private BkStTime As DateTime
    ''' <summary>
    ''' File-system find data for the folder being loaded, keyed by file name, with a trailing
    ''' backslash on folder names. GetItemDatas rebuilds it for each load.
    ''' </summary>
    Private ItemInfo As Dictionary(Of String, ShellDll.ShellAPI.W32Find_Data)

    ''' <summary>
    ''' Starts the deferred fill for the rows that AfterNodeSelect created sparse. The list is
    ''' passed as the worker argument, so the worker handles the same ListViewItem objects already
    ''' in lv1.
    ''' </summary>
    Private Sub LoadLV1(ByVal ListToDo As List(Of ListViewItem))
        'Puts remaining data load into the Background worker
        Debug.WriteLine("----LoadLV1 ListToDo.Count = " & ListToDo.Count)

        BkStTime = Now
        ' Nothing, or an empty list, starts no worker, and Event2 stays signalled.
        If ListToDo Is Nothing OrElse ListToDo.Count < 1 Then
            Exit Sub
        End If

        ' Event2 is reset before the worker starts, so a cancel-and-wait issued right after this
        ' call blocks until the worker finishes.
        Event2.Reset()
        BGW2 = New ComponentModel.BackgroundWorker

        With BGW2
            .WorkerReportsProgress = True
            .WorkerSupportsCancellation = True
            InBkground = 0
            .RunWorkerAsync(ListToDo)
        End With
    End Sub

    ''' <summary>
    ''' Runs on a pool thread. It pre-reads find data for the whole folder in one directory scan,
    ''' then splits the rows into batches of WorkUpdateInterval and reports each batch; the UI
    ''' thread fills the rows in ProgressChanged. Example: 250 rows with an interval of 100 report
    ''' two batches, at I = 99 and I = 199, and the last 50 rows travel back as e.Result.
    ''' </summary>
    Private Sub BGW2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGW2.DoWork
        Dim BGW As ComponentModel.BackgroundWorker = DirectCast(sender, ComponentModel.BackgroundWorker)
        Dim ListToDo As List(Of ListViewItem) = DirectCast(e.Argument, List(Of ListViewItem))
        Dim WorkUpdateList As New List(Of ListViewItem)(WorkUpdateInterval)

        ' LoadLV1 never starts the worker with an empty list, so row 0 exists. All rows share this
        ' parent folder.
        Dim ParentCsi As CShItem = DirectCast(ListToDo(0).Tag, CShItem).Parent
        If ParentCsi.IsFileSystem AndAlso ListToDo.Count > 0 Then
            ' Find data is gathered only for file-system parents. Other shell folders skip the
            ' scan.
            GetItemDatas(ParentCsi, ListToDo)
        End If
        For I As Integer = 0 To ListToDo.Count - 1

            ' Cancellation is checked before each row and again before each report. A cancelled
            ' run returns Nothing as its result, so RunWorkerCompleted adds nothing.
            If BGW.CancellationPending Then
                e.Cancel = True
                WorkUpdateList = Nothing
                Exit For
            End If

            ParentCsi = DirectCast(ListToDo(I).Tag, CShItem)
            WorkUpdateList.Add(ListToDo(I))

            If WorkUpdateList.Count = WorkUpdateInterval Then
                If BGW.CancellationPending Then
                    e.Cancel = True
                    WorkUpdateList = Nothing
                    Exit For
                End If

                ' The progress value is the index of the last row in the batch.
                BGW.ReportProgress(I, WorkUpdateList)
                ' A fresh list is started for each batch, because the reported list now belongs to
                ' the UI thread.
                WorkUpdateList = New List(Of ListViewItem)(WorkUpdateInterval)
            End If
        Next

        ' Setting the event here, and not only in RunWorkerCompleted, is what releases a UI thread
        ' blocked in WaitOne (see AfterNodeSelect).
        Event2.Set()
        e.Result = WorkUpdateList
    End Sub

    ''' <summary>
    ''' Runs on the thread that created the worker, the UI thread here, so SetLvi can update the
    ''' list rows.
    ''' </summary>
    Private Sub BGW2_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BGW2.ProgressChanged

        Dim updateList As List(Of ListViewItem) = DirectCast(e.UserState, List(Of ListViewItem))

        For Each sLvi As ListViewItem In updateList
            SetLvi(sLvi)
            InBkground += 1
        Next

    End Sub

    ''' <summary>
    ''' Fills the final partial batch only when the run finished normally with a result; e.Result is
    ''' not read after a cancel or an error. The worker is then disposed and the field cleared, so
    ''' AfterNodeSelect and FormClosing see no running load.
    ''' </summary>
    Private Sub BGW2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW2.RunWorkerCompleted
        Debug.WriteLine("----RWCompleted - " & e.ToString)
        Dim updateList As List(Of ListViewItem)
        If Not e.Cancelled AndAlso e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
            updateList = DirectCast(e.Result, List(Of ListViewItem))
            For Each sLvi As ListViewItem In updateList
                SetLvi(sLvi)
                InBkground += 1
            Next
        End If

        Debug.WriteLine("Total  " & Now().Subtract(BkStTime).TotalMilliseconds.ToString & "ms")
        ' Also covers a DoWork that ended by an exception before reaching its own Set.
        Event2.Set()
        BGW2.Dispose()
        BGW2 = Nothing
    End Sub

    ''' <summary>
    ''' Loads each listed item's W32Data from one FindFirstFile/FindNextFile pass over its folder.
    ''' If the folder cannot be enumerated, GetInfos throws ApplicationException and the rows keep
    ''' whatever data CShItem gathers by itself.
    ''' </summary>
    Private Sub GetItemDatas(ByVal BaseCSI As CShItem, ByVal LVIList As List(Of ListViewItem))
        ItemInfo = New Dictionary(Of String, ShellDll.ShellAPI.W32Find_Data)(LVIList.Count)
        Try
            GetInfos(BaseCSI)
        Catch ex As ApplicationException
            Return
        End Try
        For Each LVI As ListViewItem In LVIList
            Dim CSI As CShItem = DirectCast(LVI.Tag, CShItem)
            ' The key mirrors GetInfos: file name only, plus a trailing backslash for folders.
            ' Example: "C:\Maps\Plan.mmap" looks up "Plan.mmap", and the folder "C:\Maps\Old"
            ' looks up "Old\". Items with no matching entry are left unchanged.
            Dim SearchString As String = IO.Path.GetFileName(CSI.Path)
            If CSI.IsFolder Then SearchString &= "\"
            If ItemInfo.ContainsKey(SearchString) Then
                CSI.W32Data = ItemInfo(SearchString)
                '  .i.e. this loads the W32Data property *****
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enumerates BasePath with the "\*" pattern and fills ItemInfo. Directory names starting with
    ''' "." are skipped, which drops the "." and ".." entries; a folder "Old" is stored as "Old\". A
    ''' new W32Find_Data is created for each FindNextFile call. The loop ends when FindNextFile
    ''' returns False, and the find handle is closed afterwards.
    ''' </summary>
    Private Sub GetInfos(ByVal CSI As CShItem)
        Dim BasePath As String = CSI.Path
        Dim FindData As New ShellAPI.W32Find_Data(BasePath)
        Dim resFI As ShellAPI.SafeFindHandle = Nothing
        resFI = ShellDll.ShellAPI.FindFirstFile(BasePath & "\*", FindData)
        If resFI.IsInvalid Then
            Debug.WriteLine("Invalid Handle for " & CSI.Path)
            Throw New ApplicationException("Invalid FindFileHandle returned for " & BasePath)
        End If
        Dim success As Boolean = True
        Do While success
            If FindData.dwFileAttributes And 16 Then   'IO.FileAttributes.Directory
                'Make Sure name ends in backslash to avoid overlap with a 
                'filename with the same root
                If Not FindData.cFileName.StartsWith(".") Then
                    ItemInfo.Add(FindData.Name & "\", FindData)
                End If
            Else
                ItemInfo.Add(FindData.Name, FindData)
            End If
            FindData = New ShellAPI.W32Find_Data(BasePath)
            success = ShellDll.ShellAPI.FindNextFile(resFI, FindData)
        Loop
        resFI.Close()
    End Sub

    ''' <summary>
    ''' Completes a deferred row on the UI thread: sets the normal icon, then runs a full
    ''' RefreshLvi.
    ''' </summary>
    Private Sub SetLvi(ByVal Lvi As ListViewItem) 'used in BGW2
        Dim CSI As CShItem = DirectCast(Lvi.Tag, CShItem)
        Lvi.ImageIndex = CSI.IconIndexNormal
        RefreshLvi(Lvi)
    End Sub
    Private Sub TsBtnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnDetails.Click
        lv1.View = View.Details
    End Sub
    Private Sub TsBtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnList.Click
        lv1.View = View.List
    End Sub

    Private Sub TsBtnTile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnTile.Click
        ' Tiles are one third of the client width and a quarter of its height; a 600 by 400 client
        ' area gives 200 by 100 tiles.
        lv1.TileSize = New Size(CInt(lv1.ClientSize.Width * 0.333), CInt(lv1.ClientSize.Height / 4))
        lv1.View = View.Tile
    End Sub

    Private Sub TsBtnSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnSmall.Click
        lv1.View = View.SmallIcon
    End Sub

    Private Sub TsBtnLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnLarge.Click
        lv1.View = View.LargeIcon
    End Sub

    Private Sub TsBtnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsBtnBack.Click
        ' Moves the tree root up to the parent of the selected node. At the top of the hierarchy
        ' there is no parent and nothing changes.
        If Not (IsNothing(ExpTree1.SelectedItem.Parent)) Then
            ExpTree1.RootItem = ExpTree1.SelectedItem.Parent
        End If
    End Sub

    ''' <summary>
    ''' The folder whose contents lv1 currently shows, or Nothing before the first selection.
    ''' </summary>
    Public ReadOnly Property SelectedItem() As CShItem
        Get
            Return LastSelectedCSI
        End Get
    End Property

    '********************** Shell Update support ******************

    ' Must only invoke the item update on the User interface thread
    Private m_InvokeUpdate As New InvokeUpdate(AddressOf DoItemUpdate)

    ''' <summary>
    ''' Same signature as the shell update handler, so UpdateInvoke can pass it through
    ''' Control.Invoke with the original arguments.
    ''' </summary>
    Private Delegate Sub InvokeUpdate(ByVal sender As Object, ByVal e As ShellItemUpdateEventArgs)
    ''' <summary>
    ''' Notifications can be raised off the UI thread. Invoke runs DoItemUpdate on the UI thread and
    ''' waits for it to finish.
    ''' </summary>
    Private Sub UpdateInvoke(ByVal sender As Object, ByVal e As ShellItemUpdateEventArgs)
        If Me.InvokeRequired Then
            Me.Invoke(m_InvokeUpdate, sender, e)
        Else
            DoItemUpdate(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Applies one shell change to lv1, but only when the sender is the folder now listed; changes
    ''' in other folders are ignored. All cases run inside BeginUpdate/EndUpdate, and an exception
    ''' is written to debug output instead of propagating back to the notifier.
    ''' </summary>
    Private Sub DoItemUpdate(ByVal sender As Object, ByVal e As ShellItemUpdateEventArgs)
        Debug.WriteLine("Enter frmThread DoItemUpdate -- " & e.Item.DisplayName & " - " & e.UpdateType.ToString)

        If DirectCast(sender, CShItem) Is LastSelectedCSI Then

            Try
                lv1.BeginUpdate()
                Select Case e.UpdateType
                    Case CShItem.CShItemUpdateType.Created
                        ' A new item gets a fully built row and is inserted at its sorted
                        ' position.
                        Dim lvi As ListViewItem = MakeSparceLVItem(e.Item)
                        lvi.ImageIndex = e.Item.IconIndexNormal
                        RefreshLvi(lvi)
                        InsertLvi(lvi, lv1)
                        'make it available for editing if it's a create new operation
                        If m_CreateNew Then
                            m_CreateNew = False
                            ' Only the first Created notification after a New command is opened
                            ' for editing; the flag is cleared before BeginEdit.
                            lvi.BeginEdit()
                        End If
                    Case CShItem.CShItemUpdateType.Deleted
                        Dim lvi As ListViewItem = FindLVItem(e.Item)
                        If lvi IsNot Nothing Then
                            lv1.Items.Remove(lvi)
                        End If
                    Case CShItem.CShItemUpdateType.Renamed
                        Dim lvi As ListViewItem = FindLVItem(e.Item)
                        If lvi IsNot Nothing Then
                            'See if it is the same parent...
                            If e.Item.Parent IsNot LastSelectedCSI Then
                                lv1.Items.Remove(lvi)
                            Else
                                RefreshLvi(lvi)
                                e.Item.ResetIconIndex()
                                lvi.ImageIndex = e.Item.IconIndexNormal
                                lv1.Items.Remove(lvi)
                                InsertLvi(lvi, lv1)
                            End If
                        End If
                    Case CShItem.CShItemUpdateType.AttributesChanged
                        Dim lvi As ListViewItem = FindLVItem(e.Item)
                        If lvi IsNot Nothing Then
                            ' Attribute changes replace the row with a freshly built one at the
                            ' same index, so the row keeps its place instead of being resorted.
                            Dim index As Integer = lv1.Items.IndexOf(lvi)
                            Dim lviN As ListViewItem = MakeSparceLVItem(e.Item)
                            RefreshLvi(lviN)
                            e.Item.ResetIconIndex()
                            lviN.ImageIndex = e.Item.IconIndexNormal
                            lv1.Items.RemoveAt(index)
                            lv1.Items.Insert(index, lviN)
                        End If
                    ' Overlay changes only swap the icon.
                    Case CShItem.CShItemUpdateType.Overlays
                        Dim lvi As ListViewItem = FindLVItem(e.Item)
                        If lvi IsNot Nothing Then
                            e.Item.ResetIconIndex()
                            lvi.ImageIndex = e.Item.IconIndexNormal
                        End If
                    Case CShItem.CShItemUpdateType.Modified
                        Dim lvi As ListViewItem = FindLVItem(e.Item)
                        If lvi IsNot Nothing Then
                            RefreshLvi(lvi)
                            e.Item.ResetIconIndex()
                            lvi.ImageIndex = e.Item.IconIndexNormal
                        End If
                End Select
            Catch ex As Exception
                Debug.WriteLine("Error in frmThread -- lv1 updater -- " & ex.ToString)
            Finally
                lv1.EndUpdate()
            End Try
            ShowCounts()

        End If
    End Sub
    ''' <summary>
    ''' Linear search by reference on the row Tag. It returns Nothing when the item has no row,
    ''' which every update case checks for.
    ''' </summary>
    Private Function FindLVItem(ByVal item As ExpTreeLib.CShItem) As ListViewItem
        Dim listItem As System.Windows.Forms.ListViewItem
        For Each listItem In lv1.Items
            If listItem.Tag Is item Then
                Return listItem
            End If
        Next
        Return Nothing
    End Function
    '********************** End Shell Update support ******************
    Private Sub InsertLvi(ByVal lvi As ListViewItem, ByVal LV As ListView)
        ' Inserts before the first existing row that compares greater, so rows that compare equal
        ' keep insertion order. It uses the list's LVColSorter when one is set, otherwise
        ' CShItem.CompareTo. Example: with rows A and C, a new row B finds C greater at index 1
        ' and goes there. A row that nothing compares greater than is appended at the end.
        Dim CSI As CShItem = DirectCast(lvi.Tag, CShItem)

        If lv1.ListViewItemSorter IsNot Nothing AndAlso
                TypeOf lv1.ListViewItemSorter Is LVColSorter Then

            Dim sorter As LVColSorter = DirectCast(lv1.ListViewItemSorter, LVColSorter)
            For I As Integer = 0 To LV.Items.Count - 1
                ' *** Note that sort is ascending by the index selected only
                If sorter.Compare(LV.Items(I), lvi) > 0 Then
                    LV.Items.Insert(I, lvi)
                    lvi.EnsureVisible()
                    Exit Sub
                End If
            Next
        Else
            For I As Integer = 0 To LV.Items.Count - 1

                If DirectCast(LV.Items(I).Tag, CShItem).CompareTo(CSI) > 0 Then

                    LV.Items.Insert(I, lvi)
                    lvi.EnsureVisible()
                    Exit Sub
                End If
            Next
        End If

        LV.Items.Add(lvi)
        lvi.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Double-click dispatch. Folders expand in the tree. Paths containing ".mmap", ".mmat" or
    ''' ".mmbas" are handled through the MindManager application object, according to the
    ''' enhanced-mode box and the notification setting. Anything else is opened by the shell. The
    ''' substrings are tested on the full path in that order.
    ''' </summary>
    Private Sub lv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        Dim EnhancedModeOn As Boolean = True 'Used to set the Enhanced Mode feature on or off
        ' Acts on the first selected row.
        Dim ci As CShItem = DirectCast(lv1.SelectedItems(0).Tag, CShItem)
        If ci.IsFolder Then
            ExpTree1.ExpandANode(ci, True)
        ElseIf ci.Path.Contains(".mmap") Then 'Open a MindManager Map
            ' For maps: with the box unchecked, the map opens normally. Checked with notifications
            ' on, the user is asked first: Yes opens the map and saves a time-stamped copy, No
            ' opens it normally. Checked with notifications off, the map opens normally without
            ' asking.
            Select Case cbEnhancedMode.Checked
                Case True
                    If EnhancedModeOn = True Then
                        'Open a TimeStamped copy of the file selected
                        Try
                            If My.Settings.settMyMapsPlusNotifications1 Then
                                If MsgBox("MyMapsPlus is in enhanced mode. You have chosen to open a time stamped copy of the selected Map. Do you wish to continue? Selecting No will open the Map normally.", vbYesNo, "MyMapsplus Enhanced Mode Notification") = MsgBoxResult.Yes Then
                                    Dim SelectedFilePath, SelectedFileNameWithoutExtension, TimeStampDateTime As String
                                    Dim MindManagerMap As Document
                                    SelectedFilePath = IO.Path.GetDirectoryName(ci.Path)
                                    SelectedFileNameWithoutExtension = IO.Path.GetFileNameWithoutExtension(ci.Path)
                                    ' The stamp is 8 date digits, an underscore and 6 time digits,
                                    ' 15 characters in all. It is read from Now once, so the date
                                    ' and time parts come from the same moment.
                                    TimeStampDateTime = DateTime.Now.ToString("yyyyMMdd_HHmmss")
                                    ' The original map is opened and then saved under the stamped
                                    ' name in the same folder. Example: "Plan.mmap" is saved as
                                    ' "Plan - TS(yyyyMMdd_HHmmss).mmap".
                                    MindManagerMap = Connect.OMapMm.Documents.Open(ci.Path.ToString)
                                    'Save with current Date and Time
                                    If SelectedFileNameWithoutExtension.Contains(" - TS(") Then 'Check to see if time stamp already has been added.
                                        ' An existing stamp is " - TS(" (6 characters) plus the
                                        ' 15-character stamp plus ")" (1 character), 22 in all.
                                        ' Cutting the last 22 characters of the base name leaves
                                        ' the unstamped name, so a re-stamped copy does not
                                        ' collect two stamps. Example: "Plan - TS(" + 15
                                        ' characters + ")" is 26 characters long, and removing 22
                                        ' leaves "Plan".
                                        SelectedFileNameWithoutExtension = SelectedFileNameWithoutExtension.Remove(SelectedFileNameWithoutExtension.Length - 22, 22)
                                        MindManagerMap.SaveAs(SelectedFilePath & "\" & SelectedFileNameWithoutExtension & " - TS(" & TimeStampDateTime & ").mmap")
                                    Else
                                        MindManagerMap.SaveAs(SelectedFilePath & "\" & SelectedFileNameWithoutExtension & " - TS(" & TimeStampDateTime & ").mmap")
                                    End If
                                Else ' MyMapsPlus Enhanced Mode will open the map normally
                                    Try
                                        Connect.OMapMm.Documents.Open(ci.Path.ToString)
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                End If
                            Else
                                'MyMapsPlus Enhanced Mode will open the Map normally
                                Try
                                    Connect.OMapMm.Documents.Open(ci.Path.ToString)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    'Open files normally 
                Case False
                    Try
                        Connect.OMapMm.Documents.Open(ci.Path.ToString)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
            End Select

        ElseIf ci.Path.Contains(".mmat") Then 'Open a MindManager Map Template
            ' For templates: with the box unchecked, a new map is created from the template.
            ' Checked with notifications on, the user is asked: Yes opens the template itself for
            ' editing, No creates a new map from it. Checked with notifications off, the template
            ' itself opens.
            Select Case cbEnhancedMode.Checked
                Case True
                    If EnhancedModeOn = True Then
                        'Open a Template
                        Try
                            If My.Settings.settMyMapsPlusNotifications1 Then
                                If MsgBox("MyMapsPlus is in enhanced mode. You have chosen to EDIT a Map Template file. Do you wish to continue? Selecting No will open a new Map from the template.", vbYesNo, "MyMapsPlus Enhanced Mode Notification") = MsgBoxResult.Yes Then
                                    Try
                                        'Open template
                                        Connect.OMapMm.Documents.Open(ci.Path.ToString)
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                Else 'Open a New Map from Template Normally
                                    Try
                                        Connect.OMapMm.Documents.AddFromTemplate(ci.Path.ToString)
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                End If
                            Else
                                'Open template
                                Try
                                    Connect.OMapMm.Documents.Open(ci.Path.ToString)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    'Open files normally 
                Case False
                    Try
                        Connect.OMapMm.Documents.AddFromTemplate(ci.Path.ToString)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
            End Select

        ElseIf ci.Path.Contains(".mmbas") Then ' Open a MindManager Macro
            ' For macros: with the box unchecked, the macro runs. Checked with notifications on,
            ' the user is asked: Yes opens the .mmbas file through its shell association, No runs
            ' the macro. Checked with notifications off, the macro runs without asking.
            Select Case cbEnhancedMode.Checked
                Case True
                    If EnhancedModeOn = True Then
                        'Open a Macro
                        Try
                            If My.Settings.settMyMapsPlusNotifications1 Then
                                If MsgBox("MyMapsPlus is in enhanced mode. You have chosen to EDIT a MindManager Macro file. Do you wish to continue? Selecting No will run the macro on the current Map.", vbYesNo, "MyMapsPlus Enhanced Mode Notification") = MsgBoxResult.Yes Then
                                    'Use Process to open the Macro ".mmbas File"
                                    Try
                                        Process.Start(ci.Path)
                                    Catch ex As Exception
                                        MsgBox(ex.Message, , "Error in starting application")
                                    End Try
                                Else
                                    'Run the Macro on the current Map
                                    Connect.OMapMm.RunMacro(ci.Path)
                                End If
                            Else
                                'MyMapsPlus Enhanced Mode will run the Macro on the current Map
                                Connect.OMapMm.RunMacro(ci.Path)
                                Exit Sub
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    'Open Macro  Normally
                Case False
                    Connect.OMapMm.RunMacro(ci.Path)
                    Exit Sub
            End Select
        Else 'Open Other Files From Here

            Try
                ' Any other file is handed to the shell to open with its associated application;
                ' failures are shown in a message box.
                Process.Start(ci.Path)
            Catch ex As Exception
                MsgBox(ex.Message, , "Error in starting application")
            End Try
        End If
    End Sub

    Private Sub lv1_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lv1.BeforeLabelEdit
        ' Refuses editing for non-file-system items, disks, the My Documents folder and anything
        ' the shell says cannot be renamed. Or evaluates every operand, so the My Documents lookup
        ' runs on every edit attempt.
        Dim CSI As CShItem = DirectCast(lv1.Items(e.Item).Tag, CShItem)
        'disallow editing of "My Documents" or Win95/98 desktop folder, or drive letters
        If Not CSI.IsFileSystem Or CSI.IsDisk Or CSI.Path = CShItem.GetCShItem(ShellAPI.CSIDL.MYDOCUMENTS).Path Or (Not CSI.CanRename) Then
            System.Media.SystemSounds.Beep.Play()
            e.CancelEdit = True
        End If
    End Sub
    Private Sub lv1_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lv1.AfterLabelEdit
        ' Renames through the parent shell folder rather than through the file system. A Nothing
        ' or empty label means the edit was abandoned, so the handler returns without cancelling.
        Dim CSI As CShItem = DirectCast(lv1.Items(e.Item).Tag, CShItem)
        If e.Label Is Nothing OrElse e.Label = String.Empty Then
            'no editing will have occurred, so no need to roll back
            Return
        End If

        Try
            Dim newLabel As String = e.Label.Trim

            ' The label is trimmed first, so "  " counts as empty, and invalid path characters are
            ' refused too. Cancelling restores the old text in the list.
            If newLabel.Length < 1 OrElse newLabel.IndexOfAny(IO.Path.GetInvalidPathChars) <> -1 Then
                ' never allow an empty item name (or invalid name chars)
                e.CancelEdit = True
                System.Media.SystemSounds.Beep.Play()
                Exit Sub
            End If

            ' If there is no "\" in the path, then we're probably editing the
            ' name of a drive (can happen in recycle bin and control panel), 
            ' and we shouldn't try renaming the folder
            If CSI.Path.LastIndexOf("\"c) = -1 Then
                e.CancelEdit = True
                System.Media.SystemSounds.Beep.Play()
                Exit Sub
            End If

            Dim riid As IntPtr = IntPtr.Zero
            ' SetNameOf receives the list's window handle, the item's last ID from its PIDL and
            ' the new name. Any result other than S_OK, or any exception, cancels the edit so the
            ' row keeps its old name.
            If CSI.Parent.Folder.SetNameOf(lv1.Handle, CShItem.ILFindLastID(CSI.PIDL), newLabel, ShellAPI.SHGDN.NORMAL, riid) <> ShellAPI.S_OK Then
                System.Media.SystemSounds.Beep.Play()
                e.CancelEdit = True
            End If
        Catch ex As Exception
            e.CancelEdit = True
            System.Media.SystemSounds.Beep.Play()
        End Try
    End Sub

#Region "Context Menu code"
    ''' <summary>
    ''' Shared by both context menus, the Delete key and WndProc. Its winMenu, newMenu and their
    ''' message interfaces are in use only while a menu or command is active.
    ''' </summary>
    Private ReadOnly m_WindowsContextMenu As New WindowsContextMenu

    ''' <summary>
    ''' True when the mouse point, in the control's client coordinates, falls inside the client
    ''' rectangle; the edges count as inside.
    ''' </summary>
    Private Function IsWithin(ByVal Ctl As System.Windows.Forms.Control, ByVal e As MouseEventArgs) As Boolean
        Dim rslt As Boolean = False
        If e.X >= 0 AndAlso e.Y >= 0 Then
            Dim clRect As Rectangle = Ctl.ClientRectangle
            If e.X <= clRect.Width AndAlso e.Y <= clRect.Height Then
                rslt = True
            End If
        End If
        Return rslt
    End Function
    ''' <summary>
    ''' Re-sorts all rows by their CShItem Tags: copies them out, sorts the array with TagComparer
    ''' and adds them back in one update. With fewer than two rows there is nothing to sort.
    ''' </summary>
    Private Sub SortLVItems()
        With lv1
            If .Items.Count < 2 Then Exit Sub
            .BeginUpdate()
            Dim ary(.Items.Count - 1) As ListViewItem
            .Items.CopyTo(ary, 0)
            Array.Sort(ary, New CShItem.TagComparer)
            .Items.Clear()
            .Items.AddRange(ary)
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' True once the mouse has left lv1. A right-button press clears it, so MouseUp shows a menu
    ''' only when the press started in the list and the pointer did not leave it.
    ''' </summary>
    Private m_OutOfRange As Boolean
    Private Sub lv1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.MouseLeave
        m_OutOfRange = True
    End Sub

    Private Sub lv1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv1.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        m_OutOfRange = False
    End Sub

    ''' <summary>
    ''' A right-button release inside lv1 shows one of two menus. With no row under the pointer or
    ''' nothing selected, it shows the folder menu; otherwise it shows the shell context menu for
    ''' the selected rows.
    ''' </summary>
    Private Sub lv1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv1.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        If IsWithin(lv1, e) AndAlso (Not m_OutOfRange) Then
            Dim ctrlClientCoords As New Point(e.X, e.Y)
            Dim SelectedListViewItem As ListViewItem = lv1.GetItemAt(e.X, e.Y)

            Dim bMultiMenu As Boolean

            If IsNothing(SelectedListViewItem) OrElse lv1.SelectedItems.Count < 1 Then
                'Get the folder context menu
                GetFolderMenu(System.Windows.Forms.Control.MousePosition)
            Else
                'Get the selected Item(s) context menu
                Dim CSIlist(lv1.SelectedItems.Count - 1) As CShItem

                'Create an array of CShItems
                For I As Integer = 0 To lv1.SelectedItems.Count - 1
                    ' Rows are collected in selection order. CSIlist(0).Parent later supplies the
                    ' folder path for the invoked command.
                    CSIlist(I) = DirectCast(lv1.SelectedItems(I).Tag, CShItem)
                Next
                Dim cmii As New ShellAPI.CMInvokeCommandInfoEx

                ' ShowMenu receives True for a single selected row and False when several rows are
                ' selected.
                bMultiMenu = True

                If lv1.SelectedItems.Count > 1 Then bMultiMenu = False
                ' ShowMenu returns True when a command was chosen and fills cmii; its lpVerb then
                ' holds the command ID.
                If m_WindowsContextMenu.ShowMenu(Me.Handle, CSIlist, System.Windows.Forms.Control.MousePosition, bMultiMenu, cmii) Then
                    ' capture the rename request before passing on the command
                    ' to the file system

                    ' Lookup the verb (for invokecommand, we won't really know what the id
                    ' corresponds to, unless we built the menu...)

                    Dim sb(256) As Byte
                    ' The command ID is turned back into its verb name through a 256-byte buffer,
                    ' so Rename can be handled here as an in-place label edit. Every other verb is
                    ' invoked through the menu with the parent folder's path and the click point.
                    m_WindowsContextMenu.winMenu.GetCommandString(cmii.lpVerb.ToInt32, 0, 0, sb, 256)
                    If (ShellDll.ShellHelper.szToString(sb, 0, 0).ToLower.Equals("rename")) Then
                        lv1.LabelEdit = True
                        SelectedListViewItem.BeginEdit()
                    Else
                        ' Windows context menus specify actions in one of 3 ways,
                        ' invokeverb, commandline or commandid.  These two methods handle
                        ' both invokeverb and commandline
                        ' *** note we're passing in the parent path in this call.....
                        m_WindowsContextMenu.InvokeCommand(m_WindowsContextMenu.winMenu, CUInt(CType(cmii.lpVerb, Int32)), CSIlist(0).Parent.Path, ctrlClientCoords)

                    End If
                    ' The shell menu COM object is released after use, whichever branch ran.
                    Runtime.InteropServices.Marshal.ReleaseComObject(m_WindowsContextMenu.winMenu)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the background menu with CreatePopupMenu: a View submenu, Refresh, Paste, Paste Link,
    ''' the shell New submenu and Properties. It shows the menu with TrackPopupMenuEx in
    ''' return-command mode and acts on the chosen ID. IDs 100001 to 100009 are its own items; any
    ''' other positive ID belongs to the New submenu.
    ''' </summary>
    Private Sub GetFolderMenu(ByVal pt As Point)
        Dim de As DragDropEffects
        Dim cmii As New ShellAPI.CMInvokeCommandInfoEx

        Dim X As IntPtr = ShellAPI.CreatePopupMenu

        Dim lvPopup As IntPtr = ShellAPI.CreatePopupMenu

        Dim submnu As New ShellAPI.MENUITEMINFO("View")
        ' The mask tells InsertMenuItem to use both the text and the submenu handle from submnu.
        submnu.fMask = &H44 'MIIM_STRING Or MIIM_SUBMENU
        submnu.hSubMenu = lvPopup
        ShellAPI.InsertMenuItem(X, 0, True, submnu)
        '  the current view gets a radio check mark (MF_CHECKED Or MF_RADIOCHECK = &H208)
        Dim I As Integer = 0
        If lv1.View = View.Tile Then I = &H208
        ShellAPI.AppendMenu(lvPopup, I, 100001, "Tiles")
        I = 0
        If lv1.View = View.LargeIcon Then I = &H208
        ShellAPI.AppendMenu(lvPopup, I, 100002, "Large Icons")

        I = 0
        If lv1.View = View.List Then I = &H208
        ShellAPI.AppendMenu(lvPopup, I, 100003, "List")
        I = 0
        If lv1.View = View.Details Then I = &H208
        ShellAPI.AppendMenu(lvPopup, I, 100004, "Details")

        I = 0
        ShellAPI.AppendMenu(X, ShellAPI.MenuFlags.MF_SEPARATOR, 0, String.Empty)

        ShellAPI.AppendMenu(X, 0, 100006, "Refresh")

        ShellAPI.AppendMenu(X, ShellAPI.MenuFlags.MF_SEPARATOR, 0, String.Empty)
        ' Paste starts disabled and greyed. It is enabled when no folder is listed, or when the
        ' clipboard offers a copy or move onto the listed folder.
        Dim mnuBits As Int32 = ShellAPI.MenuFlags.MF_DISABLED Or ShellAPI.MenuFlags.MF_GRAYED
        If LastSelectedCSI Is Nothing Then
            mnuBits = 0
        Else
            de = ShellDll.ShellHelper.CanDropClipboard(LastSelectedCSI)
            If (((de And DragDropEffects.Copy) = DragDropEffects.Copy) Or ((de And DragDropEffects.Move) = DragDropEffects.Move)) Then
                mnuBits = 0
            End If
        End If

        ShellAPI.AppendMenu(X, mnuBits, 100007, "Paste")

        If Not LastSelectedCSI Is Nothing Then
            mnuBits = ShellAPI.MenuFlags.MF_DISABLED Or ShellAPI.MenuFlags.MF_GRAYED
            ' Paste Link uses the same clipboard result and is enabled only when a link drop is
            ' offered.
            If (de And DragDropEffects.Link) = DragDropEffects.Link Then mnuBits = 0
            ShellAPI.AppendMenu(X, mnuBits, 100008, "Paste Link")

            ShellAPI.AppendMenu(X, ShellAPI.MenuFlags.MF_SEPARATOR, 0, String.Empty)
            ' The New submenu is added for file-system folders (paths not starting with "::") and
            ' for the desktop, after the items already in the menu.
            If LastSelectedCSI.IsFolder And _
                    (Not LastSelectedCSI.Path.StartsWith("::") Or LastSelectedCSI Is GetDeskTop) Then
                Dim menuCount As Integer = ShellAPI.GetMenuItemCount(X)
                m_WindowsContextMenu.SetUpNewMenu(LastSelectedCSI, X, menuCount)
                ShellAPI.AppendMenu(X, ShellAPI.MenuFlags.MF_SEPARATOR, 0, String.Empty)
            End If

            ShellAPI.AppendMenu(X, 0, 100009, "Properties")
        End If

        ' RETURNCMD makes TrackPopupMenuEx return the chosen ID instead of posting WM_COMMAND; 0
        ' means the menu was dismissed.
        I = ShellAPI.TrackPopupMenuEx(X, ShellAPI.TrackPopupMenuFlags.RETURNCMD, _
           pt.X, pt.Y, Me.Handle, IntPtr.Zero)
        If I >= 1 Then
            Dim invokeVerb As Boolean = False
            cmii = New ShellAPI.CMInvokeCommandInfoEx
            cmii.cbSize = Runtime.InteropServices.Marshal.SizeOf(cmii)
            cmii.nShow = ShellAPI.SW.SHOWNORMAL
            ' PTINVOKE makes the shell use ptInvoke as the command's position, and UNICODE makes
            ' it read lpVerbW as well as lpVerb.
            cmii.fMask = ShellAPI.CMIC_MASK_PTINVOKE Or ShellAPI.CMIC_MASK_UNICODE
            cmii.ptInvoke = New Point(pt.X, pt.Y)
            Select Case I
                Case 100001
                    '  choose the tiles option (reasonably useful view)
                    lv1.View = View.Tile
                Case 100002
                    '  large icons option (rather bad layout choice)
                    lv1.View = View.LargeIcon
                Case 100003
                    '  list option
                    lv1.View = View.List
                Case 100004
                    '  details option
                    lv1.View = View.Details
                Case 100006
                    '  refresh
                    If Not LastSelectedCSI Is Nothing Then
                        ' Refresh reloads the listed folder's items, then re-sorts the rows
                        ' already shown.
                        LastSelectedCSI.UpdateRefresh(True, True)
                    End If
                    SortLVItems()
                Case 100007
                    '  paste
                    If LastSelectedCSI IsNot Nothing Then
                        ' Verb strings are allocated in unmanaged memory in ANSI and Unicode
                        ' forms; they are freed after InvokeCommand below.
                        cmii.lpVerb = Runtime.InteropServices.Marshal.StringToHGlobalAnsi("paste")
                        cmii.lpVerbW = Runtime.InteropServices.Marshal.StringToHGlobalUni("paste")
                        invokeVerb = True
                    End If
                Case 100008
                    '  paste As link
                    cmii.lpVerb = Runtime.InteropServices.Marshal.StringToHGlobalAnsi("pastelink")
                    cmii.lpVerbW = Runtime.InteropServices.Marshal.StringToHGlobalUni("pastelink")
                    invokeVerb = True

                Case 100009
                    '  properties
                    cmii.lpVerb = Runtime.InteropServices.Marshal.StringToHGlobalAnsi("properties")
                    cmii.lpVerbW = Runtime.InteropServices.Marshal.StringToHGlobalUni("properties")
                    invokeVerb = True

                Case Else
                    '  new items
                    If CShItem.IsVista Then
                        I -= 1
                    End If
                    ' The new-item ID is passed as an integer in lpVerb, not as a string pointer,
                    ' which IContextMenu treats as a menu command ID.
                    cmii.lpVerb = CType(I, IntPtr)
                    cmii.lpVerbW = CType(I, IntPtr)
                    ' Set before invoking, so the Created notification for the new item opens it
                    ' for renaming.
                    m_CreateNew = True
                    m_WindowsContextMenu.newMenu.InvokeCommand(cmii)
            End Select
            If invokeVerb AndAlso Not LastSelectedCSI Is Nothing Then
                Dim dwAttributes As Integer = 0
                Dim ppT As IntPtr = IntPtr.Zero
                Dim arPIDL() As IntPtr
                Dim parent As ShellDll.IShellFolder = Nothing
                ' The desktop has no parent folder, so its own folder supplies the context menu.
                ' Any other folder is addressed from its parent by its last ID.
                If LastSelectedCSI Is CShItem.GetDeskTop Then
                    parent = LastSelectedCSI.Folder
                Else
                    parent = LastSelectedCSI.Parent.Folder
                End If
                arPIDL = New IntPtr() {CShItem.ILFindLastID(LastSelectedCSI.PIDL)}
                ' GetUIObjectOf returns the shell context menu for the listed folder itself. The
                ' chosen verb (paste, pastelink or properties) is invoked on it, so pasted items
                ' go into that folder.
                parent.GetUIObjectOf(IntPtr.Zero, 1, arPIDL, _
                  ShellAPI.IID_IContextMenu, dwAttributes, ppT)
                m_WindowsContextMenu.winMenu = DirectCast(Runtime.InteropServices.Marshal.GetObjectForIUnknown(ppT), ShellDll.IContextMenu)
                m_WindowsContextMenu.winMenu.InvokeCommand(cmii)
                m_WindowsContextMenu.ReleaseMenu()
                Runtime.InteropServices.Marshal.FreeHGlobal(cmii.lpVerb)
                Runtime.InteropServices.Marshal.FreeHGlobal(cmii.lpVerbW)
            End If
        End If

        ' The New submenu interfaces are released whether or not a command ran.
        m_WindowsContextMenu.ReleaseNewMenu()
        ' Destroying the top menu also destroys the View submenu attached to it.
        Try : DestroyMenu(X) : Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException : End Try
        ' The handles are cleared after DestroyMenu so they are not reused.
        X = IntPtr.Zero
        lvPopup = IntPtr.Zero
    End Sub

    ''' <summary>
    ''' While a shell context menu is open, its owner-drawn and dynamic submenus need the popup,
    ''' measure and draw messages sent to this window. These go to winMenu2 when it is set,
    ''' otherwise to newMenu2, and WM_MENUCHAR goes to winMenu3. A zero result (S_OK) means the menu
    ''' handled the message, and default processing is skipped.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If (m.Msg = ShellDll.ShellConstants.WM_INITMENUPOPUP) _
            Or (m.Msg = ShellDll.ShellConstants.WM_MEASUREITEM) _
            Or (m.Msg = ShellDll.ShellConstants.WM_DRAWITEM) Then
            If Not (m_WindowsContextMenu.winMenu2 Is Nothing) Then
                '  if the winmenu2 message handler handled the message, then
                '  don't pass it on to the default handler
                Dim lResult As Int32 = m_WindowsContextMenu.winMenu2.HandleMenuMsg(m.Msg, m.WParam, m.LParam)
                If lResult = 0 Then Exit Sub
            ElseIf ((m.Msg = ShellDll.ShellConstants.WM_INITMENUPOPUP) And (m.WParam = m_WindowsContextMenu.newMenuPtr) _
                Or (m.Msg = ShellDll.ShellConstants.WM_MEASUREITEM) _
                Or (m.Msg = ShellDll.ShellConstants.WM_DRAWITEM)) _
                AndAlso Not (m_WindowsContextMenu.newMenu2 Is Nothing) Then
                ' newMenu2 receives WM_INITMENUPOPUP only for the New submenu itself, identified
                ' by its handle in WParam; measure and draw messages always reach it.
                Dim lResult As Int32 = m_WindowsContextMenu.newMenu2.HandleMenuMsg(m.Msg, m.WParam, m.LParam)
                If lResult = 0 Then Exit Sub
            End If
        ElseIf (m.Msg = 288) Then   'm.Msg = &H120 (288) is WM_MENUCHAR
            If Not (m_WindowsContextMenu.winMenu3 Is Nothing) Then
                Dim lResult As Int32 = m_WindowsContextMenu.winMenu3.HandleMenuMsg2(m.Msg, m.WParam, m.LParam, IntPtr.Zero)
                If (lResult = 0) Then Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub
#End Region 'Context Menu code

    ''' <summary>
    ''' Delete removes the selected rows' items through the shell's "delete" verb on a context menu
    ''' from the listed folder, so the shell performs the deletion. Nothing happens unless a folder
    ''' is listed and at least one row is selected.
    ''' </summary>
    Private Sub ExpList_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lv1.KeyUp
        If e.KeyCode <> Keys.Delete Then Exit Sub
        If LastSelectedCSI Is Nothing Then Exit Sub
        If Not LastSelectedCSI.IsFolder Then Exit Sub

        Dim iCount As Integer = 0
        Dim ppT As IntPtr = IntPtr.Zero
        ' The listed folder is the parent of every row, so its IShellFolder can build one context
        ' menu covering all of them.
        Dim parent As ShellDll.IShellFolder = LastSelectedCSI.Folder
        If lv1.SelectedItems.Count < 1 Then Exit Sub
        Dim arPIDL(lv1.SelectedItems.Count - 1) As IntPtr

        '  make all selected objects, check they can be deleted before
        '  placing it in the array
        For I As Integer = 0 To lv1.SelectedItems.Count - 1
            ' Every selected item must be deletable. One that is not shows a message and cancels
            ' the whole delete, including the items that could have been deleted.
            If Not DirectCast(lv1.SelectedItems(I).Tag, CShItem).CanDelete Then
                MsgBox("Cannot Delete: " & DirectCast(lv1.SelectedItems(I).Tag, CShItem).DisplayName, MsgBoxStyle.OkOnly, "Cannot Delete")
                Exit Sub
            End If
            ' Each PIDL is reduced to its last ID, relative to the listed folder, as GetUIObjectOf
            ' expects. Tag is read late-bound here.
            arPIDL(I) = CShItem.ILFindLastID(lv1.SelectedItems(I).Tag.PIDL)
        Next
        parent.GetUIObjectOf(IntPtr.Zero, arPIDL.Length, arPIDL, _
          ShellAPI.IID_IContextMenu, iCount, ppT)
        m_WindowsContextMenu.winMenu = DirectCast(Runtime.InteropServices.Marshal.GetObjectForIUnknown(ppT), ShellDll.IContextMenu)

        Dim cmii As New ShellAPI.CMInvokeCommandInfoEx
        cmii.cbSize = Runtime.InteropServices.Marshal.SizeOf(cmii)
        cmii.nShow = ShellAPI.SW.SHOWNORMAL
        cmii.fMask = ShellAPI.CMIC_MASK_PTINVOKE Or ShellAPI.CMIC_MASK_UNICODE
        cmii.ptInvoke = New Point(0, 0)
        ' The verb is given by name in ANSI and Unicode form, matching the UNICODE mask set above.
        cmii.lpVerb = Runtime.InteropServices.Marshal.StringToHGlobalAnsi("delete")
        cmii.lpVerbW = Runtime.InteropServices.Marshal.StringToHGlobalUni("delete")

        m_WindowsContextMenu.winMenu.InvokeCommand(cmii)

        ' The menu is released, then both verb strings are freed, after InvokeCommand returns.
        m_WindowsContextMenu.ReleaseMenu()
        Runtime.InteropServices.Marshal.FreeHGlobal(cmii.lpVerb)
        Runtime.InteropServices.Marshal.FreeHGlobal(cmii.lpVerbW)
    End Sub

    '=================== End Code for ExpTree =================================


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Each sync-folder button is enabled from its stored path, or from a probe of the user
        ' profile, before the two check boxes are loaded. Setting a box to a new value raises its
        ' CheckedChanged handler, which saves the same value back.
        SetBoxDirectory()
        SetDropboxDirectory()
        SetGoogleDriveDirectory()
        SetOneDriveDirectory()
        Me.cbMindManagerFilesOnly.Checked = My.Settings.settMyMapsPlusShowMindManagerFilesOnly
        Me.cbEnhancedMode.Checked = My.Settings.settMyMapsPlusEnhancedMode

    End Sub

    Private Sub tsBtnMyDesktop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBtnMyDesktop.Click
        Me.Cursor = Cursors.WaitCursor
        ' Roots the tree at the shell desktop.
        Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(ExpTreeLib.ShellDll.ShellAPI.CSIDL.DESKTOP)
        ExpTree1.RootItem = csi
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TsBtnMyMaps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsBtnMyMaps.Click
        Me.Cursor = Cursors.WaitCursor
        ' Roots the tree at the My Maps directory reported by the MindManager application object.
        ' The template and macro buttons below do the same for their directories.
        Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(Connect.OMapMm.Path(MmDirectory.mmDirectoryMyMaps))
        ExpTree1.RootItem = csi
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' With no stored path, looks for the sync folder named below in the user profile, and stores
    ''' and saves its full path if it exists. The button is enabled only when a path is stored or
    ''' found. The other three Set...Directory methods follow the same pattern with their own folder
    ''' names.
    ''' </summary>
    Private Sub SetBoxDirectory()
        If My.Settings.settMyMapsPlusBoxPath = String.Empty Then
            Dim di As New IO.DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Box Sync")
            If di.Exists Then
                My.Settings.settMyMapsPlusBoxPath = di.FullName
                My.Settings.Save()
                Me.TsBtnMyBox.Enabled = True
            Else
                Me.TsBtnMyBox.Enabled = False
            End If
        Else
            Me.TsBtnMyBox.Enabled = True
        End If
    End Sub

    Private Sub TsBtnMyBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnMyBox.Click
        ' Checks that the stored path still exists before rooting the tree at it. A missing folder
        ' shows a message and disables the button. The other sync buttons behave the same way.
        If My.Settings.settMyMapsPlusBoxPath <> String.Empty Then
            Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(My.Settings.settMyMapsPlusBoxPath)
            If di.Exists Then
                Me.Cursor = Cursors.WaitCursor
                Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(My.Settings.settMyMapsPlusBoxPath)
                ExpTree1.RootItem = csi
                Me.Cursor = Cursors.Default
            Else
                MsgBox("MyMapsPlus could not connect to your Box Directory. Please check the Directory Path in the Options.", vbInformation, "MyMapsPlus Box Directory Error")
                Me.TsBtnMyBox.Enabled = False
            End If
        Else
            Me.TsBtnMyBox.Enabled = False
        End If
    End Sub

    Private Sub SetDropboxDirectory()
        If My.Settings.settMyMapsPlusDropBoxPath = String.Empty Then
            Dim di As New IO.DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Dropbox")
            If di.Exists Then
                My.Settings.settMyMapsPlusDropBoxPath = di.FullName
                My.Settings.Save()
                Me.TsBtnMyDropbox.Enabled = True
            Else
                Me.TsBtnMyDropbox.Enabled = False
            End If
        Else
            Me.TsBtnMyDropbox.Enabled = True
        End If
    End Sub

    Private Sub TsBtnMyDropbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnMyDropbox.Click
        If My.Settings.settMyMapsPlusDropBoxPath <> String.Empty Then
            Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(My.Settings.settMyMapsPlusDropBoxPath)
            If di.Exists Then
                Me.Cursor = Cursors.WaitCursor
                Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(My.Settings.settMyMapsPlusDropBoxPath)
                ExpTree1.RootItem = csi
                Me.Cursor = Cursors.Default
            Else
                MsgBox("MyMapsPlus could not connect to your Dropbox Directory. Please check the Directory Path in the Options.", vbInformation, "MyMapsPlus Dropbox Directory Error")
                Me.TsBtnMyDropbox.Enabled = False
            End If
        Else
            Me.TsBtnMyDropbox.Enabled = False
        End If
    End Sub

    Private Sub SetGoogleDriveDirectory()
        If My.Settings.settMyMapsPlusGoogleDrivePath = String.Empty Then
            Dim di As New IO.DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Google Drive")
            If di.Exists Then
                My.Settings.settMyMapsPlusGoogleDrivePath = di.FullName
                My.Settings.Save()
                Me.TsBtnMyGoogleDrive.Enabled = True
            Else
                Me.TsBtnMyGoogleDrive.Enabled = False
            End If
        Else
            Me.TsBtnMyGoogleDrive.Enabled = True
        End If
    End Sub

    Private Sub TsBtnMyGoogleDrive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnMyGoogleDrive.Click
        If My.Settings.settMyMapsPlusGoogleDrivePath <> String.Empty Then
            Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(My.Settings.settMyMapsPlusGoogleDrivePath)
            If di.Exists Then
                Me.Cursor = Cursors.WaitCursor
                Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(My.Settings.settMyMapsPlusGoogleDrivePath)
                ExpTree1.RootItem = csi
                Me.Cursor = Cursors.Default
            Else
                MsgBox("MyMapsPlus could not connect to your GoogleDrive Directory. Please check the Directory Path in the Options.", vbInformation, "MyMapsPlus GoogleDrive Directory Error")
                Me.TsBtnMyGoogleDrive.Enabled = False
            End If
        Else
            Me.TsBtnMyGoogleDrive.Enabled = False
        End If
    End Sub

    Private Sub SetOneDriveDirectory()
        If My.Settings.settMyMapsPlusOneDrivePath = String.Empty Then
            Dim di As New IO.DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\OneDrive")
            If di.Exists Then
                My.Settings.settMyMapsPlusOneDrivePath = di.FullName
                My.Settings.Save()
                Me.TsBtnMyOneDrive.Enabled = True
            Else
                Me.TsBtnMyOneDrive.Enabled = False
            End If
        Else
            Me.TsBtnMyOneDrive.Enabled = True
        End If
    End Sub

    Private Sub TsBtnMyOneDrive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnMyOneDrive.Click
        If My.Settings.settMyMapsPlusOneDrivePath <> String.Empty Then
            Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(My.Settings.settMyMapsPlusOneDrivePath)
            If di.Exists Then
                Me.Cursor = Cursors.WaitCursor
                Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(My.Settings.settMyMapsPlusOneDrivePath)
                ExpTree1.RootItem = csi
                Me.Cursor = Cursors.Default
            Else
                MsgBox("MyMapsPlus could not connect to your OneDrive Directory. Please check the Directory Path in the Options.", vbInformation, "MyMapsPlus OneDrive Directory Error")
                Me.TsBtnMyOneDrive.Enabled = False
            End If
        Else
            Me.TsBtnMyOneDrive.Enabled = False
        End If
    End Sub

    Private Sub TsBtnTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnTemplates.Click
        Me.Cursor = Cursors.WaitCursor
        Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(Connect.OMapMm.Path(MmDirectory.mmDirectoryTemplates))
        ExpTree1.RootItem = csi
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TsBtnMacros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnMacros.Click
        Me.Cursor = Cursors.WaitCursor
        Dim csi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(Connect.OMapMm.Path(MmDirectory.mmDirectoryMacros))
        ExpTree1.RootItem = csi
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cbMindManagerFilesOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMindManagerFilesOnly.CheckedChanged
        ' Saved at once. The filter takes effect the next time a different folder is selected.
        My.Settings.settMyMapsPlusShowMindManagerFilesOnly = cbMindManagerFilesOnly.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbEnhancedMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnhancedMode.CheckedChanged
        ' lv1_DoubleClick reads the check box itself; the saved setting restores the box in New.
        My.Settings.settMyMapsPlusEnhancedMode = cbEnhancedMode.Checked
        My.Settings.Save()
    End Sub

    Private Sub TsBtnAddFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnAddFavorite.Click
        Dim FavoriteString As String = My.Settings.SettMyMapsFavorites
        ' Favorites are stored as paths each followed by a comma, so adding appends "path,"; an
        ' empty setting becomes "C:\Maps,". The setting is saved even when nothing changed.
        Dim AddString As String = ExpTree1.SelectedItem.Path & ","

        If FavoriteString.Contains(AddString) Then
            MsgBox("The folder: " & ExpTree1.SelectedItem.DisplayName & ", is already in the Favorite list.", vbInformation, "MyMapsPluis Favorite Already Exists")
        Else
            FavoriteString = FavoriteString & AddString
            MsgBox("The folder: " & ExpTree1.SelectedItem.DisplayName & ", has been added to the Favorite list.", vbInformation, "MyMapsPlus New Favorite Added")
        End If
        My.Settings.SettMyMapsFavorites = FavoriteString
        My.Settings.Save()
    End Sub

    Private Sub TsBtnRemoveFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBtnRemoveFavorite.Click
        Dim FavoriteString As String = My.Settings.SettMyMapsFavorites
        Dim RemoveString As String = ExpTree1.SelectedItem.Path & ","

        If FavoriteString.Contains(RemoveString) Then
            ' Example: removing "C:\A," from "C:\A,C:\B," leaves "C:\B,".
            FavoriteString = FavoriteString.Replace(RemoveString, "")
            MsgBox("The folder: " & ExpTree1.SelectedItem.DisplayName & ", has been removed from the Favorite list.", vbInformation, "MyMapsPlus Favorite Removed")
        End If
        My.Settings.SettMyMapsFavorites = FavoriteString
        My.Settings.Save()
    End Sub

    Private Sub TsCboFavorites_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsCboFavorites.DropDown
        'populate list with favorite folder items from Settings
        Me.TsCboFavorites.Items.Clear()
        ' Splitting on commas leaves an empty piece after the final comma; empty pieces are
        ' skipped.
        Dim FavoriteString As String() = My.Settings.SettMyMapsFavorites.Split(CChar(","))
        For Each Fav As String In FavoriteString
            If Fav <> String.Empty Then
                Dim favCsi As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(Fav)
                Try
                    If Not TsCboFavorites.Items.Contains(favCsi.DisplayName) Then
                        ' The combo stores MyListItem objects, which show the display name and
                        ' keep the path for SelectedIndexChanged.
                        Me.TsCboFavorites.Items.Add(New MyListItem(favCsi.DisplayName, favCsi.Path))
                    End If
                Catch ex As Exception
                End Try
            End If
        Next
        ' Sorted orders the items by their ToString result, the display name.
        Me.TsCboFavorites.Sorted = True
    End Sub

    ''' <summary>
    ''' Pairs a display text with a path value for the favorites combo. ToString supplies the text
    ''' the combo shows and sorts by.
    ''' </summary>
    Public Class MyListItem

        Private ReadOnly mText As String
        Private ReadOnly mValue As String

        Public Sub New(ByVal pText As String, ByVal pValue As String)
            mText = pText
            mValue = pValue
        End Sub

        Public ReadOnly Property Text() As String
            Get
                Return mText
            End Get
        End Property

        Public ReadOnly Property Value() As String
            Get
                Return mValue
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return mText
        End Function

    End Class

    ''' <summary>
    ''' Empty combo text, as AfterNodeSelect sets it, disables Remove; a chosen favorite enables it
    ''' and roots the tree at its stored path.
    ''' </summary>
    Private Sub TsCboFavorites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsCboFavorites.SelectedIndexChanged
        If TsCboFavorites.Text <> String.Empty Then
            Me.TsBtnRemoveFavorite.Enabled = True
            Dim selectedFavorite As MyListItem = DirectCast(Me.TsCboFavorites.SelectedItem, MyListItem)
            ExpTree1.RootItem = ExpTreeLib.CShItem.GetCShItem(selectedFavorite.Value)
        Else
            Me.TsBtnRemoveFavorite.Enabled = False
        End If
    End Sub

    Private Sub tsMyMapsPlusOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMyMapsPlusOptions.Click
        Dim FoptionsDialog As New MAPforMindManager.Forms.F_MyMapsOptions
        ' Positions the dialog with the add-in's helper before showing it modally. The dialog is
        ' disposed whatever the result.
        FoptionsDialog.Location = Connect.NewFormScreenPosition(FoptionsDialog)
        If FoptionsDialog.ShowDialog <> DialogResult.OK Then
            FoptionsDialog.Close()
        End If
        FoptionsDialog.Dispose()
    End Sub


    ''' <summary>
    ''' Number of rows AfterNodeSelect fills completely on the UI thread before handing the rest to
    ''' the worker. The default of 32 matches the field initializer. It must not be negative, since
    ''' it sizes a List.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.Category("Misc"), System.ComponentModel.Description("Maximum # of Items to build in GUI Thread for initial display"), System.ComponentModel.DefaultValue(32)> _
    Public Property InitialLoadLimit() As Integer
        Get
            Return _InitialLoadLimit
        End Get
        Set(ByVal value As Integer)
            _InitialLoadLimit = value
        End Set
    End Property
    Private _InitialLoadLimit As Integer = 32

    ''' <summary>
    ''' Batch size for the worker's progress reports, default 100. Each batch is filled on the UI
    ''' thread in one ProgressChanged call, so larger values mean fewer but longer UI updates. It
    ''' must not be negative, since it is used as a List capacity.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.Category("Misc"), System.ComponentModel.Description("Maximum # of Items in each Background update interval"), System.ComponentModel.DefaultValue(100)> _
    Public Property WorkUpdateInterval() As Integer
        Get
            Return _WorkUpdateInterval
        End Get
        Set(ByVal value As Integer)
            _WorkUpdateInterval = value
        End Set
    End Property
    Private _WorkUpdateInterval As Integer = 100

End Class
End Namespace
