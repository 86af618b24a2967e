' Handles document saves in two stages, telling a save of a map with no location apart from a save
' of one that already has a location, and keeping the Map Manager database in step. The first
' handler records in flgSaved whether the document had a location when it fired. The second reads
' that flag; for a map without one it shows a properties dialog, pre-filled from the document with
' categories read from a SQLite database, and writes the edited values back before adding the map
' to the database. Both handlers share flgSaved, so the first must fire before the second for the
' same save.
Imports Mindjet.MindManager.Interop
Imports System.Data.SQLite

Namespace Events
    Module MtEventDocumentSaved
        Private WithEvents _mtEventDocumentSaved As Mindjet.MindManager.Interop.Event
        Private WithEvents _mtEventDocumentSavedAfter As Mindjet.MindManager.Interop.Event

        ''' <summary>
        ''' Shared between the two handlers, this starts False and keeps its last value whenever the
        ''' first handler gets no document.
        ''' </summary>
        Dim flgSaved As Boolean = False

        Friend Sub MtEventInitDocumentSaved()
            Try
                Const lEventFlags As Integer = 32
                ' Both registrations use the same flag value and differ only in the two Boolean
                ' arguments, one per handler below. Any failure exits quietly with no message,
                ' possibly after only the first registration succeeded.
                _mtEventDocumentSaved = Connect.OMapMm.Events.AddDocumentEvent(lEventFlags, True, False, Nothing)
                _mtEventDocumentSavedAfter = Connect.OMapMm.Events.AddDocumentEvent(lEventFlags, False, True, Nothing)
            Catch ex As Exception
                Exit Sub
            End Try

        End Sub

        Private Sub mt_EventDocumentSaved_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mtEventDocumentSaved.Fire

            Dim mDocument As Document = f_ObjectToDocument(pSource)
            Try
                If Not mDocument Is Nothing Then
                    ' An empty location string marks the map as having no file yet. A null
                    ' location would throw here and be reported by the catch below.
                    If mDocument.Properties.Location.Length < 1 Then
                        flgSaved = False
                    Else
                        flgSaved = True
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
        Private Sub mt_EventDocumentSavedAfter_Fire(ByVal eventFlag As Integer, ByVal time As MmEventTime, ByVal pSource As Object, ByRef pExtra As Object) Handles _mtEventDocumentSavedAfter.Fire
            Dim mDocument As Document = f_ObjectToDocument(pSource)
            Try
                If Not mDocument Is Nothing Then
                    ' False means the map had no location when the first handler ran, so its
                    ' properties are collected before it enters the database.
                    If flgSaved = False Then
                        If My.Settings.mtMapManagerEnabled = True Then
                            'Pre-fill properties
                            Dim sCentralTopic As String = mDocument.CentralTopic.Text
                            Dim sSubject As String = mDocument.Properties.Subject
                            Dim sAuthor As String = mDocument.Properties.AuthorName
                            Dim sEmail As String = mDocument.Properties.EmailAddress
                            Dim sManager As String = mDocument.Properties.ManagerName
                            Dim sCompany As String = mDocument.Properties.CompanyName
                            Dim sCategory As String = mDocument.Properties.Category
                            Dim sKeywords As String = mDocument.Properties.Keywords
                            Dim sComments As String = mDocument.Properties.Comments

                            Dim frmMapProperties As New MAPforMindManager.Forms.MtFrmMapProperties
                            With frmMapProperties
                                'Fill category combo
                                Dim objdbConnection As New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
                                Dim objSqlCommand As New SQLiteCommand("SELECT * FROM  MapCategories", objdbConnection)
                                Dim objSqlAdapter As New SQLiteDataAdapter
                                objSqlAdapter.SelectCommand = objSqlCommand
                                Dim objDataSet As New DataSet
                                objSqlAdapter.Fill(objDataSet, "MapCategories")
                                If objDataSet.Tables("MapCategories").Rows.Count > 0 Then
                                    For Each objDataRow As DataRow In objDataSet.Tables("MapCategories").Rows
                                        ' Rows whose category name is one of the three listed here
                                        ' are skipped. Every other name is added as an item, and
                                        ' the list is sorted once all have been added.
                                        If Not (objDataRow("CategoryName").ToString = "All Maps" Or objDataRow("CategoryName").ToString = "Mindjet Connect Maps" Or objDataRow("CategoryName").ToString = "Uncategorized") Then
                                            .mapPropertiesCbxCategory.Items.Add(objDataRow("CategoryName"))
                                        End If
                                    Next
                                    .mapPropertiesCbxCategory.Sorted = True
                                End If
                                objdbConnection.Dispose()

                                'Fill fields from document settings
                                .txtMapTitle.Text = sCentralTopic
                                .txtSubject.Text = sSubject
                                .txtAuthor.Text = sAuthor
                                .txtEmail.Text = sEmail
                                .txtManager.Text = sManager
                                .txtCompany.Text = sCompany
                                .mapPropertiesCbxCategory.Text = sCategory
                                .txtKeywords.Text = sKeywords
                                .txtComments.Text = sComments
                            End With

                            ' Only an OK result writes the edited fields back and registers the
                            ' map. Any other result discards the dialog and leaves both the
                            ' document and the database unchanged.
                            If frmMapProperties.ShowDialog = Windows.Forms.DialogResult.OK Then
                                With frmMapProperties
                                    mDocument.Properties.Subject = .txtSubject.Text
                                    mDocument.Properties.AuthorName = .txtAuthor.Text
                                    mDocument.Properties.EmailAddress = .txtEmail.Text
                                    mDocument.Properties.ManagerName = .txtManager.Text
                                    mDocument.Properties.CompanyName = .txtCompany.Text
                                    mDocument.Properties.Category = .mapPropertiesCbxCategory.Text
                                    mDocument.Properties.Keywords = .txtKeywords.Text
                                    mDocument.Properties.Comments = .txtComments.Text
                                End With
                                frmMapProperties.Close()
                                frmMapProperties.Dispose()

                                'Add the new map to the Map Manager database
                                MAPforMindManager.Modules.MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(mDocument)
                            Else
                                frmMapProperties.Close()
                                frmMapProperties.Dispose()
                            End If
                        End If
                    Else
                        ' A map that already had a location is passed to the database on every
                        ' save, without showing the dialog.
                        If My.Settings.mtMapManagerEnabled = True Then
                            MAPforMindManager.Modules.MUpdateMapManagerDatabase.AddDocumentToMapManagerDatabase(mDocument)
                        End If
                    End If


                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
        ''' <summary>
        ''' This is the same guarded cast as in the selection module: a null source or a
        ''' non-Document object yields Nothing.
        ''' </summary>
        Friend Function f_ObjectToDocument(ByRef oObject As Object) As Document

            f_ObjectToDocument = Nothing
            If Not oObject Is Nothing Then
                Try
                    f_ObjectToDocument = DirectCast(oObject, Document)
                Catch ex As Exception
                    f_ObjectToDocument = Nothing
                End Try
            End If
        End Function

        Friend Sub MtEventDeInitDocumentSaved()
            p_DestroyEvent(_mtEventDocumentSaved)
            p_DestroyEvent(_mtEventDocumentSavedAfter)
        End Sub

        ''' <summary>
        ''' ByRef lets this clear the caller's WithEvents field, which detaches the Fire handler as
        ''' well as disabling the event.
        ''' </summary>
        Private Sub p_DestroyEvent(ByRef mEvent As Mindjet.MindManager.Interop.Event)
            If Not mEvent Is Nothing Then
                mEvent.Enabled = False
                mEvent = Nothing
            End If
        End Sub

    End Module
End Namespace
