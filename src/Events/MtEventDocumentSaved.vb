' Hooks two registrations of the same document event, which differ only in their two Boolean
' arguments, to decide how a saved map is entered into the map manager database. The first handler
' records in flgSaved whether the document already had a file location, and the second handler
' reads that flag, so the code depends on the first firing before the second for the same save.
' For a document with no earlier location it shows a properties dialog seeded from the document,
' writes the edits back on OK and then adds the document to the database. Otherwise it adds the
' document directly. Both paths run only while the map manager setting is enabled.
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Forms
Imports System.Data.SQLite
''' <exclude />
Namespace Events
Module MtEventDocumentSaved

    ''' <summary>
    ''' Shared by the two handlers. False means the document had no location when the first handler
    ''' ran, and the flag keeps its last value until the next save event.
    ''' </summary>
    Dim flgSaved As Boolean = False

    ' ***** local event declarations - must be declared at module level to catch events *******
    Private WithEvents _mtEventDocumentSaved As Mindjet.MindManager.Interop.Event
    Private WithEvents _mtEventDocumentSavedAfter As Mindjet.MindManager.Interop.Event

    ''' <summary>
    ''' Both registrations are stored in WithEvents fields so that the Handles clauses receive them;
    ''' a registration error is swallowed and leaves the failed field Nothing.
    ''' </summary>
    Friend Sub MtEventInitDocumentSaved()
        Try
            Dim iFire As Integer = 32

            ' ========== document events ==========
            _mtEventDocumentSaved = Connect.OMapMm.Events.AddDocumentEvent(iFire, True, False, Nothing)
            _mtEventDocumentSavedAfter = Connect.OMapMm.Events.AddDocumentEvent(iFire, False, True, Nothing)

        Catch ex As Exception
        End Try

    End Sub

    ' ========== event handlers ==========

    Private Sub mt_EventDocumentSaved_Fire( _
        ByVal eventFlag As Integer, _
        ByVal time As Mindjet.MindManager.Interop.MmEventTime, _
        ByVal pSource As Object, _
        ByRef pExtra As Object) Handles _mtEventDocumentSaved.Fire

        Dim doc As Document = f_ObjectToDocument(pSource)

        Try
            If Not (doc Is Nothing) Then
                ' An empty Location string means the map has never been written to a file, so the
                ' later handler treats this save as a first save.
                If doc.Properties.Location.Length < 1 Then flgSaved = False Else flgSaved = True

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub mt_EventDocumentSavedAfter_Fire( _
        ByVal eventFlag As Integer, _
        ByVal time As Mindjet.MindManager.Interop.MmEventTime, _
        ByVal pSource As Object, _
        ByRef pExtra As Object) Handles _mtEventDocumentSavedAfter.Fire

        Dim doc As Document = f_ObjectToDocument(pSource)

        Try
            If Not (doc Is Nothing) Then

                If flgSaved = False Then

                    If My.Settings.mtMapManagerEnabled = True Then

                        Dim mapTitle As String = doc.CentralTopic.Text()
                        Dim mapSubject As String = doc.Properties.Subject
                        Dim mapAuthor As String = doc.Properties.AuthorName
                        Dim mapEmail As String = doc.Properties.EmailAddress
                        Dim mapManager As String = doc.Properties.ManagerName
                        Dim mapCompany As String = doc.Properties.CompanyName
                        Dim mapCategory As String = doc.Properties.Category
                        Dim mapKeywords As String = doc.Properties.Keywords
                        Dim mapComments As String = doc.Properties.Comments

                        ' The dialog is filled before it is shown, so the user edits the
                        ' document's current properties.
                        Dim frmPopup = New MtFrmMapProperties
                        With frmPopup
                            ' The category choices come from the MapCategories table of the
                            ' database whose path is held in settings.
                            Dim dbst As String = "Data Source = " & My.Settings.mtDefaultDatabasePath & _
                            ";Version=3;Pooling=True;Max Pool Size=100;"
                            Dim sqlConnection1 = New SQLiteConnection(dbst)
                            Dim cmdRead1 As SQLiteCommand
                            cmdRead1 = New SQLiteCommand("SELECT * FROM  MapCategories", sqlConnection1)
                            Dim adapterRead1 As New SQLiteDataAdapter
                            adapterRead1.SelectCommand = cmdRead1
                            Dim dsRead1 As New DataSet
                            ' Fill opens and closes a closed connection by itself, so no explicit
                            ' Open is needed.
                            adapterRead1.Fill(dsRead1, "MapCategories")
                            Dim drRead1 As DataRow
                            If dsRead1.Tables("MapCategories").Rows.Count > 0 Then
                                For Each drRead1 In dsRead1.Tables("MapCategories").Rows
                                    ' The three built-in names are skipped and only other
                                    ' categories are offered; for example, rows All Maps, Work and
                                    ' Uncategorized add only Work.
                                    If drRead1.Item("CategoryName").ToString = "All Maps" Or _
                                            drRead1.Item("CategoryName").ToString = "Mindjet Connect Maps" Or _
                                            drRead1.Item("CategoryName").ToString = "Uncategorized" Then
                                    Else
                                        .mapPropertiesCbxCategory.Items.Add(drRead1.Item("CategoryName"))
                                    End If
                                Next
                                ' Sorting is turned on after the items are added, which puts them
                                ' in alphabetical order.
                                .mapPropertiesCbxCategory.Sorted = True
                            End If

                            sqlConnection1.Dispose()
                            .txtMapTitle.Text = mapTitle
                            .txtSubject.Text = mapSubject
                            .txtAuthor.Text = mapAuthor
                            .txtEmail.Text = mapEmail
                            .txtManager.Text = mapManager
                            .txtCompany.Text = mapCompany
                            .mapPropertiesCbxCategory.Text = mapCategory
                            .txtKeywords.Text = mapKeywords
                            .txtComments.Text = mapComments
                        End With
                        ' Only OK copies the edited fields back and passes the document to the
                        ' database routine, after the properties are written. The title box is
                        ' shown but is not written back. Cancelling discards the edits and skips
                        ' the database call.
                        If frmPopup.ShowDialog = Windows.Forms.DialogResult.OK Then
                            With frmPopup
                                doc.Properties.Subject = .txtSubject.Text
                                doc.Properties.AuthorName = .txtAuthor.Text
                                doc.Properties.EmailAddress = .txtEmail.Text
                                doc.Properties.ManagerName = .txtManager.Text
                                doc.Properties.CompanyName = .txtCompany.Text
                                doc.Properties.Category = .mapPropertiesCbxCategory.Text
                                doc.Properties.Keywords = .txtKeywords.Text
                                doc.Properties.Comments = .txtComments.Text
                            End With
                            frmPopup.Close()
                            frmPopup.Dispose()
                            Modules.MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(doc)
                        Else
                            frmPopup.Close()
                            frmPopup.Dispose()
                        End If
                    End If

                Else  ' Document has been saved before

                    ' A repeat save skips the dialog and passes the document straight to the
                    ' database routine.
                    If My.Settings.mtMapManagerEnabled = True Then
                        Modules.MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(doc)
                    End If

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Same conversion as in the selection module: Nothing for a null source or for a failed cast.
    ''' </summary>
    Friend Function f_ObjectToDocument(ByRef oObject As Object) _
                                 As Document
        Dim mDoc As Document = Nothing
        If Not (oObject Is Nothing) Then
            Try
                mDoc = CType(oObject, Document)
            Catch ex As Exception
                mDoc = Nothing
            End Try
        End If

        Return mDoc

    End Function

    Friend Sub MtEventDeInitDocumentSaved()
        ' Each call is skipped when its field is already Nothing.
        p_DestroyEvent(_mtEventDocumentSaved)
        p_DestroyEvent(_mtEventDocumentSavedAfter)

    End Sub

    ' ========== methods ==========

    Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
        ' Disabling first stops further Fire calls, and clearing the ByRef field also detaches the
        ' Handles wiring of the WithEvents variable.
        If Not (mEvent Is Nothing) Then
            mEvent.Enabled = False
            mEvent = Nothing
        End If
    End Sub

End Module
End Namespace
