' Shows a pop-up list of MindManager map shortcut collections: those that can be opened, in the
' first list group, and those whose maps are already open and can be closed, in the second. The
' two Populate methods fill the list from the application's shortcut collections and from the
' attribute namespace stamped on open documents. A left click on an item opens or closes the whole
' collection, then either rebuilds the list or closes the form, depending on the keep-open
' checkbox. The chosen view mode is kept in user settings.
Imports System.IO
Imports Mindjet.MindManager.Interop
Imports System.Runtime.InteropServices

Namespace Forms
Public Class FrmMapCollections
    ''' <summary>
    ''' Gives the form a slide animation, down on show and up on hide.
    ''' </summary>
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)
    ''' <summary>
    ''' Every map opened through a collection carries an attribute in this namespace, and it is the
    ''' only link back to its collection name.
    ''' </summary>
    Dim attrUri As String = "http://www.mapformindmanager.com/MapCollectionAccess/" 'Our Namespace location

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PopulateMapCollectionsOpen()
        PopulateMapCollectionsClose()
        If My.Settings.CollectionViewDetails = True Then
            ListView1.View = View.Details
        Else
            ListView1.View = View.Tile
        End If
    End Sub

    Private Sub Colwidth()
        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    ''' <summary>
    ''' Collects the distinct collection names found on open documents, so five open maps from one
    ''' collection give a single "Close" item.
    ''' </summary>
    Private Sub PopulateMapCollectionsClose()
        Dim tempList As New ArrayList
        For Each mapDocument As Document In Connect.OMapMm.Documents(False)
            If mapDocument.HasAttributesNamespace(attrUri) Then
                If Not tempList.Contains(mapDocument(attrUri).GetAttributeValue("MapCollectionUri")) Then
                    tempList.Add(mapDocument(attrUri).GetAttributeValue("MapCollectionUri"))
                End If
            End If
        Next

        For Each myitem As String In tempList

            Dim Item As New ListViewItem(myitem.ToString, 1, ListView1.Groups(1))
            Item.Tag = "Close"
            ListView1.Items.Add(Item)
        Next
        ListView1.Sort()
    End Sub


    Private Sub PopulateMapCollectionsOpen()

        For Each aMSC As MapShortcutCollection In Connect.OMapMm.MapShortcutCollections

            ' Empty collections are left out, so they never show up as openable.
            If aMSC.Count > 0 Then
                Dim item As New ListViewItem(aMSC.Name, 0, ListView1.Groups(0))
                item.Tag = "Open"
                item.Text = aMSC.Name
                For Each aMapShortCut As MapShortcut In aMSC
                    ' Any shortcut with an invalid path switches the whole item to image 2, which
                    ' marks the collection as containing a broken link.
                    If aMapShortCut.IsPathValid = False Then
                        item.ImageIndex = 2
                    End If
                Next
                item.SubItems.Add("Map Count: " & aMSC.Count)
                ListView1.Items.Add(item)
            End If

        Next
        ListView1.Sort()
        Colwidth()
    End Sub
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim clickedItem As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
            If Not clickedItem Is Nothing Then
                ' The Tag set during population picks the action, and the item text is the
                ' collection name matched below.
                If clickedItem.Tag = "Open" Then
                    Dim tempMapShortcutListBad As New ArrayList
                    Dim tempMapShortcutListGood As New ArrayList
                    For Each maSc As MapShortcutCollection In Connect.OMapMm.MapShortcutCollections
                        If maSc.Name = clickedItem.Text Then
                            Dim mscMap As MapShortcut
                            If maSc.Count > 0 Then
                                For Each mscMap In maSc
                                    If mscMap.IsPathValid = True Then
                                        ' Opens the map and stamps it with the collection name,
                                        ' which is what later puts it in the "Close" group.
                                        Connect.OMapMm.Documents(False).Open(mscMap.Path, "", True)(attrUri).SetAttributeValue("MapCollectionUri", maSc.Name)
                                        ' A shortcut that was marked broken but now resolves again
                                        ' is queued so the marker can be removed.
                                        If mscMap.Name.Contains(" - ***-Link Broken-***") Then
                                            tempMapShortcutListGood.Add(mscMap)
                                        End If
                                    Else
                                        MsgBox("The Map Shortcut named: " & mscMap.Name & ", appears to be broken", MsgBoxStyle.Information, "Map Shortcut Problem")
                                        ' The check stops a shortcut that is already marked from
                                        ' getting the suffix a second time.
                                        If Not mscMap.Name.Contains(" - ***-Link Broken-***") Then
                                            tempMapShortcutListBad.Add(mscMap)
                                        End If
                                    End If
                                Next
                            End If
                            ' Shortcuts are renamed by adding a new one under the new name and
                            ' deleting the old one, after the loop over the collection has
                            ' finished.
                            For Each badShortcut As MapShortcut In tempMapShortcutListBad
                                maSc.Add(badShortcut.Path, badShortcut.Name & " - ***-Link Broken-***")
                                badShortcut.Delete()
                            Next
                            For Each mapShortcutGood As MapShortcut In tempMapShortcutListGood
                                ' Strips the 22-character suffix " - ***-Link Broken-***", so
                                ' "Plan - ***-Link Broken-***" becomes "Plan".
                                mapShortcutGood.Name = mapShortcutGood.Name.Remove(mapShortcutGood.Name.Length - 22, 22)
                                maSc.Add(mapShortcutGood.Path, mapShortcutGood.Name)
                                mapShortcutGood.Delete()
                            Next
                        End If
                    Next
                    tempMapShortcutListBad.Clear()
                    tempMapShortcutListBad = Nothing
                    tempMapShortcutListGood.Clear()
                    tempMapShortcutListGood = Nothing

                    ' When keep-open is checked, the list is cleared and rebuilt so newly opened
                    ' maps show up as closable.
                    If cbxKeepOpen.CheckState = CheckState.Checked Then
                        ListView1.Items.Clear()
                        PopulateMapCollectionsOpen()
                        PopulateMapCollectionsClose()
                    Else
                        Close()
                        MyBase.Dispose()
                    End If


                ElseIf clickedItem.Tag = "Close" Then
                    Dim tempClose = clickedItem.Text
                    ' Documents are copied into a separate list first, so that closing them does
                    ' not change the collection being looped over.
                    Dim openDocuments As New ArrayList
                    For Each openDocument As Document In Connect.OMapMm.Documents(False)
                        openDocuments.Add(openDocument)
                    Next
                    For Each mapDocument As Document In openDocuments
                        If mapDocument.HasAttributesNamespace(attrUri) Then
                            If mapDocument(attrUri).GetAttributeValue("MapCollectionUri") = tempClose Then
                                ' Removing the attributes before saving takes the map out of the
                                ' collection for good, so it won't reappear as closable.
                                mapDocument(attrUri).DeleteAll()
                                Try
                                    ' A failed save is only reported, and the document is still
                                    ' closed afterward.
                                    mapDocument.Save()
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                                mapDocument.Close()
                            End If
                        End If
                    Next
                    If cbxKeepOpen.CheckState = CheckState.Checked Then
                        ListView1.Items.Clear()
                        PopulateMapCollectionsOpen()
                        PopulateMapCollectionsClose()
                    Else
                        Close()
                        MyBase.Dispose()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        ' Saving right away keeps the view choice the next time the form is built.
        My.Settings.CollectionViewDetails = True
        My.Settings.Save()
        ListView1.View = View.Details
    End Sub

    Private Sub btnTiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTiles.Click
        My.Settings.CollectionViewDetails = False
        My.Settings.Save()
        ListView1.View = View.Tile
    End Sub

    Private Sub btnClose_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
        MyBase.Dispose()
    End Sub
End Class
End Namespace
