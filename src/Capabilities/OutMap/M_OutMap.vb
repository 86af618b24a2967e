Option Explicit On
Imports Mindjet.MindManager.Interop
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Namespace Capabilities.OutMap
Module M_OutMap
    'This is the Interop for the Microsoft Outlook Objects.
    'We are using as much MindManager Objects as possible.
    '
    'Outlook Interop Variables 
#Disable Warning BC42006 ' Array is always nothing.
    Public oNS As Outlook.NameSpace
    Public oFolders As Outlook.Folders
    Public oRootFolder As Outlook.MAPIFolder
    Public oActiveFolder As Outlook.MAPIFolder
    'For Export  
    Public oApp As Outlook.Application
    Public ItemCount As Integer = 0

    'MEMO: Some of these variables are not necessary but we leave them as place holder for future development 
    Public oMap As Mindjet.MindManager.Interop.Document
    Public oTopic As Mindjet.MindManager.Interop.Topic
    Public oTreeViewNode As System.Windows.Forms.TreeNode
    Public mySubFolder As Outlook.Folder
    Public folderStoreID As String
    Public mySelectedFolder As Outlook.Folder
#Enable Warning BC42006 ' Array is always nothing.

    ''' <summary>
    ''' Depth-first search on exact FullFolderPath. A hit is kept in mySelectedFolder. With no hit,
    ''' that field keeps its previous value. Exit Sub leaves only the current level, so outer loops
    ''' keep walking the remaining folders.
    ''' </summary>
    Public Sub GetSubFolderByName(ByVal folders As Outlook.Folders, ByVal folderPath As String)
        For Each folder1 As Outlook.Folder In folders
            Dim tempFolder As String = folderPath

            If folder1.FullFolderPath = tempFolder Then
                mySelectedFolder = folder1
                Exit Sub
            End If
            GetSubFolderByName(folder1.Folders, tempFolder)
        Next
    End Sub

    Public Sub ProcessSelectedOutlookFolder()
        oMap = Connect.OMapMm.ActiveDocument

        ' oMap is set before the dialog opens and cleared only after it closes, so it holds the
        ' active map for the whole dialog.
        Dim _Form = New F_OutlookMapperProgress
        _Form.Location = MAPforMindManager.Connect.NewFormScreenPosition(_Form)
        _Form.ShowDialog()
        ' Release the shared COM references once the modal dialog has returned.
        oMap = Nothing
        oTopic = Nothing
    End Sub

End Module
End Namespace
