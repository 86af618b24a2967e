' Lets the user pick an Outlook folder and set export options. The constructor fills a TreeView
' with every mail store and its folder tree, then loads the option checkboxes from saved user
' settings. Each checkbox handler writes its value back to the settings and saves at once, so
' choices persist across sessions. A node click stores the node's Tag in the shared folderStoreID
' field. The Outlook objects (oApp, oNS, oFolders, oRootFolder) are fields shared with the rest of
' the class.
Imports MindManager, MAPforMindManager.Capabilities.OutMap.Import
Imports Outlook = Microsoft.Office.Interop.Outlook
Namespace Capabilities.OutMap
Public Class F_OutMap

#Region "Form Specific"
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()
        MyBase.New
        InitializeComponent()
        oApp = Connect.GetOutlookApplicationObject()
        oNS = oApp.GetNamespace("MAPI")
        oFolders = oNS.Folders
        Dim iRootFolder As Integer
        Dim iCountFolders As Integer
        iCountFolders = oFolders.Count
        ' Outlook collections are 1-based and TreeView nodes are 0-based, so store 1 becomes node
        ' 0, store 2 becomes node 1, and so on.
        For iRootFolder = 1 To iCountFolders
            oRootFolder = oFolders.Item(iRootFolder)
            ' Store nodes get the Tag "ROOT", while every child node carries its FullFolderPath.
            TreeView1.Nodes.Add(oRootFolder.Name).Tag = "ROOT"
            PopulateTreeView(oRootFolder, TreeView1.Nodes(iRootFolder - 1))
        Next
        TreeView1.Nodes(0).Expand()

        ' If a loaded value differs from the designer default, setting Checked here raises the
        ' matching CheckedChanged handler, which saves the same value again.
        cbxAttachMsg.Checked  = My.Settings.SettOutMapSaveMsg
        cbxIncludeAttachments.Checked  = My.Settings.settOutMapSaveAttachments 
        cbxIncludeReturnAddress.Checked  = My.Settings.settOutMapReturnAddress 
        cbxIncludeTopicNotes.Checked  = My.Settings.settOutMapMsgBody 
        cbxRecursive.Checked  = My.Settings.settOutMapRecursive
        cbxProperties.Checked  = My.Settings.SettOutMapProperties
    End Sub

    ''' <summary>
    ''' Walks the folder hierarchy depth-first, adding one node per subfolder beneath parentNode and
    ''' recursing until folders have no children.
    ''' </summary>
    Public Shared Sub PopulateTreeView(ByVal rootFolder As Microsoft.Office.Interop.Outlook.MAPIFolder, _
ByVal parentNode As TreeNode)
        Dim childFolder As Microsoft.Office.Interop.Outlook.MAPIFolder = Nothing
        Dim childNode As TreeNode = Nothing

        For Each childFolder In rootFolder.Folders
            childNode = New TreeNode(childFolder.Name)
            childNode.Tag = childFolder.FullFolderPath
            parentNode.Nodes.Add(childNode)
            PopulateTreeView(childFolder, childNode)
        Next
    End Sub

    ''' <summary>
    ''' Collects checked nodes in pre-order at every depth, including checked children of unchecked
    ''' parents.
    ''' </summary>
    Private Function GetCheck(node As TreeNodeCollection) As List(Of TreeNode)
        Dim result As New List(Of TreeNode)
        For Each _node As TreeNode In node
            If _node.Checked Then result.Add(_node)
            result.AddRange(GetCheck(_node.Nodes))
        Next
        Return result
    End Function

#End Region

    ''' <summary>
    ''' Each option handler saves settings immediately on every toggle.
    ''' </summary>
    Private Sub cbxIncludeTopicNotes_CheckedChanged(sender As Object, e As EventArgs) Handles cbxIncludeTopicNotes.CheckedChanged
        My.Settings.settOutMapMsgBody = cbxIncludeTopicNotes.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbxAttachMsg_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAttachMsg.CheckedChanged
        My.Settings.SettOutMapSaveMsg = cbxAttachMsg.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbxIncludeReturnAddress_CheckedChanged(sender As Object, e As EventArgs) Handles cbxIncludeReturnAddress.CheckedChanged
        My.Settings.settOutMapReturnAddress = cbxIncludeReturnAddress.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbxIncludeAttachments_CheckedChanged(sender As Object, e As EventArgs) Handles cbxIncludeAttachments.CheckedChanged
        My.Settings.settOutMapSaveAttachments = cbxIncludeAttachments.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbxRecursive_CheckedChanged(sender As Object, e As EventArgs) Handles cbxRecursive.CheckedChanged
        My.Settings.settOutMapRecursive = cbxRecursive.Checked
        My.Settings.Save()
    End Sub

    Private Sub cbxProperties_CheckedChanged(sender As Object, e As EventArgs) Handles cbxProperties.CheckedChanged
        My.Settings.SettOutMapProperties = cbxProperties.Checked
        My.Settings.Save()
    End Sub

    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Store nodes also pass this test, so clicking one sets folderStoreID to "ROOT" instead of
        ' a folder path.
        If e.Node.Tag.ToString.Length > 0 Then
            folderStoreID = e.Node.Tag.ToString
        End If
    End Sub
End Class
End Namespace
