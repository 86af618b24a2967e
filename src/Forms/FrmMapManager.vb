Imports System.Data.SQLite
Imports System.IO
Imports MAPforMindManager.Modules

Namespace Forms
''' <summary>
''' Main window of the add-in. Each populate method rebuilds panelMain from the database on every
''' call and re-reads the database path setting each time.
''' </summary>
Public Class FrmMapManager
    ''' <summary>
    ''' Shows one MapCategoryButton per MapCategories row, sorted by name. The property pane is
    ''' disabled in this view, so the property links cannot be clicked.
    ''' </summary>
    Sub PopulateMapCategories() 'Populates Map Categories View
        Me.SuspendLayout()
        Me.SplitContainer1.Panel2.Enabled = False
        Me.tsCbxSortBy.Enabled = False
        Me.txtKeywordsData.Enabled = True
        Dim conn As New SQLiteConnection
        Dim myFile As New FileInfo(My.MySettings.Default.mtDefaultDatabasePath)
        ' Uses the configured database file if it exists on disk; otherwise falls back to the
        ' static path. The same choice is repeated in every populate method.
        If myFile.Exists = True Then 'does ini file exist?
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in ini
        Else
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePathStatic & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in AppData
        End If
        Dim mcComm As New SQLiteCommand("SELECT * FROM  MapCategories", conn)
        Dim mcDA As New SQLiteDataAdapter
        mcDA.SelectCommand = mcComm
        Dim mcDs As New System.Data.DataSet 'create table to store retrieved data
        ' Fill opens and closes the connection itself when it is closed, so the rows are already
        ' loaded before the Open below.
        ' This Open only decides whether the loaded rows are shown. On failure the message is
        ' shown and panelMain keeps its previous contents.
        Try
            mcDA.Fill(mcDs, "MapCategories")
            conn.Open()
        Catch ex As SQLiteException 'if data source not found (i.e. if Map Tracker was running on a different computer before)
            MsgBox(ex.Message)
        End Try
        If conn.State = ConnectionState.Open Then 'database alright
            Me.panelMain.Controls.Clear()
            If mcDs.Tables("MapCategories").Rows.Count > 0 Then 'database has at least one row
                Dim r As DataRow
                ' Rows are sorted ascending by CategoryName, and buttons are added in that order.
                For Each r In mcDs.Tables("MapCategories").Select(Nothing, "CategoryName", DataViewRowState.CurrentRows) 'cycles through record set; each record is one dataRow
                    Dim CatButton As New MapCategoryButton 'Create a new instance of button
                    CatButton.MapCategoryX = r("CategoryName").ToString 'Set user defined property of button to categoryName
                    CatButton.Margin = New Padding(2)
                    ' A null CategoryImage gives an empty string from ToString, so it also takes
                    ' the default-image path.
                    If r("CategoryImage").ToString.Length < 1 Then 'No image exists, setting default image
                        If r("CategoryName").ToString = "All Maps" Then
                            CatButton.btnImage.BackgroundImage = ImageList1.Images(2)
                            CatButton.btnImage.BackgroundImageLayout = ImageLayout.Center
                        ElseIf r("CategoryName").ToString = "Mindjet Connect Maps" Then
                            CatButton.btnImage.BackgroundImage = ImageList1.Images(3)
                            CatButton.btnImage.BackgroundImageLayout = ImageLayout.Center
                        Else
                            CatButton.btnImage.BackgroundImage = ImageList1.Images(0)
                            CatButton.btnImage.BackgroundImageLayout = ImageLayout.Center
                        End If
                    Else
                        ' An image that cannot be read only loses its picture; the button is still
                        ' added with its other settings.
                        Try
                            Using ms As New MemoryStream(CType(r("CategoryImage"), Byte()))
                                Dim img As Image = Image.FromStream(ms)
                                CatButton.btnImage.BackgroundImage = img
                                CatButton.btnImage.BackgroundImageLayout = ImageLayout.Zoom
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    ' The delete button only shows for empty categories. The three built-in
                    ' categories never show it, even when empty.
                    If CInt(r("CategoryMapCount")) > 0 Then 'if the selected category has a map count greater than 0:
                        CatButton.MapCount = r("CategoryMapCount")
                        CatButton.lblMapCount.Text = CatButton.MapCount.ToString
                        CatButton.btnDelete.Visible = False
                    Else 'if map count is 0, set count text to "0" and enable/disable delete button accordingly (cannot delete "All Maps")
                        CatButton.lblMapCount.Text = "0"
                        If CatButton.MapCategoryX = "All Maps" Or CatButton.MapCategoryX = "Mindjet Connect Maps" Or CatButton.MapCategoryX = "Uncategorized" Then
                            CatButton.btnDelete.Visible = False
                        Else
                            CatButton.btnDelete.Visible = True
                        End If
                    End If

                    'Set text of button label to CategoryName (truncate if necessary)
                    Dim tempString As String = r("CategoryName").ToString
                    ' Names longer than 15 characters keep their first 15 plus "...". For example,
                    ' "Project Planning 2" (18 characters) becomes "Project Plannin...".
                    If tempString.Length > 15 Then
                        tempString = tempString.Substring(0, 15) + "..."
                    End If
                    CatButton.Label1.Text = tempString

                    'set MapCategoryDescription property to Category description (or default) and append this to the CatButton.Tag along with the category name
                    If r("CategoryDescription").ToString.Length < 1 Then
                        CatButton.MapCategoryDescription = "No description available"
                    Else
                        CatButton.MapCategoryDescription = r("CategoryDescription").ToString
                    End If
                    ' Tag holds the full name, a blank line, then the description (or the default
                    ' text when there is none).
                    CatButton.Tag = r("CategoryName").ToString & vbCrLf & vbCrLf & CatButton.MapCategoryDescription.ToString
                    Me.panelMain.Controls.Add(CatButton) 'Add button to flowPanel
                Next
            Else 'no records
                ' Placeholder button for an empty MapCategories table. It is disabled so it cannot
                ' be clicked.
                Me.panelMain.Controls.Clear()
                Dim noCatButton As New MapCategoryButton
                noCatButton.btnImage.BackgroundImage = ImageList1.Images(1)
                noCatButton.btnImage.BackgroundImageLayout = ImageLayout.Center
                noCatButton.Margin = New Padding(2)
                noCatButton.Label1.Text = "No Categories"
                noCatButton.btnText.Visible = False
                noCatButton.btnChangeImage.Visible = False
                noCatButton.btnDelete.Visible = False
                noCatButton.lblMapCount.Visible = False
                noCatButton.Enabled = False
                Me.panelMain.Controls.Add(noCatButton)
            End If
        End If
        ' Runs whether or not Open succeeded.
        conn.Close()
        conn.Dispose()

        Me.lblMainViewData.Text = "All Categories"
        ClearMapPropertyPane()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Rebuilds the category drop-down from MapCategories and adds "All Categories". If the
    ''' database does not open, the list stays empty after the Clear above.
    ''' </summary>
    Sub PopulateCatagoryComboBox() 'Called by addCategory form on success
        Me.tsCbxCatgegory.Items.Clear() 'Clear any existing entries
        Dim conn As New SQLiteConnection 'open the DB and select all entries
        Dim myFile As New FileInfo(My.MySettings.Default.mtDefaultDatabasePath)
        If myFile.Exists = True Then
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
        Else
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePathStatic & ";Version=3;Pooling=True;Max Pool Size=100;")
        End If
        Dim mcComm As New SQLiteCommand("SELECT * FROM  MapCategories", conn)
        Dim mcDA As New SQLiteDataAdapter 'Dataadpater holds data and acts as bridge between database and dataset
        mcDA.SelectCommand = mcComm 'set dataadapter's select match to command instance
        Dim mcDs As New System.Data.DataSet 'dataset stores data
        Try
            mcDA.Fill(mcDs, "MapCategories") 'fill defined data table with one row per record from selection 
            conn.Open()
        Catch ex As SQLiteException
            MsgBox(ex.Message)
        End Try
        If conn.State = ConnectionState.Open Then 'Read values from the data table into the ComboBox
            If mcDs.Tables("MapCategories").Rows.Count > 0 Then
                For Each r As DataRow In mcDs.Tables("MapCategories").Rows
                    Me.tsCbxCatgegory.Items.Add(r("CategoryName")) 'Add CategoryName values to combo box
                Next
            End If
            ' "All Categories" is not a table row; tsCbxCatgegory_SelectedIndexChanged and
            ' btnHome_Click depend on this entry.
            Me.tsCbxCatgegory.Items.Add("All Categories")
            ' With Sorted set, "All Categories" sits among the category names in alphabetical
            ' order rather than at the top.
            Me.tsCbxCatgegory.Sorted = True 'sort combo box contents
        End If
        conn.Close()
        conn.Dispose()
    End Sub
    Private Sub tsCbxCatgegory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tsCbxCatgegory.SelectedIndexChanged 'loads the selected category
        ' Any other text is passed on as a category name. This includes "All Maps" and "Mindjet
        ' Connect Maps", which PopulateDocumentView handles separately.
        If Me.tsCbxCatgegory.Text = "All Categories" Then 'All Categories selected from combobox
            PopulateMapCategories() 'Repopulate main panel with category icons
        Else 'load selected category maps to panelMain
            PopulateDocumentView(Me.tsCbxCatgegory.Text.ToString) 'populate panelMain based on value selected in combobox
        End If
    End Sub

    ''' <summary>
    ''' cat is never assigned here. Callers pass tsCbxCatgegory.Text ByRef, and VB copies ByRef
    ''' property arguments back, so assigning cat would change the combo box text.
    ''' </summary>
    Sub PopulateDocumentView(ByRef cat As String)
        Me.SuspendLayout()
        Me.SplitContainer1.Panel2.Enabled = True

        Me.tsCbxSortBy.Enabled = True
        Me.txtKeywordsData.Enabled = True
        Dim conn As New SQLiteConnection
        Dim myFile As New FileInfo(My.MySettings.Default.mtDefaultDatabasePath)
        If myFile.Exists = True Then 'does ini file exist?
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in ini
        Else
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePathStatic & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in AppData
        End If

        Dim sqlstr As String = "" 'SQLITE string

        ' "All Maps" ignores MapCategory. "Mindjet Connect Maps" selects by MapConnect = 1
        ' whatever the map's category. Any other value is matched exactly against MapCategory.
        Select Case cat
            Case "All Maps"
                sqlstr = "SELECT * FROM  MapCollection"
            Case "Mindjet Connect Maps"
                sqlstr = "SELECT * FROM  MapCollection WHERE MapConnect = 1"
            Case Else
                sqlstr = "SELECT * FROM  MapCollection WHERE MapCategory=@cat" 'get values for supplied category
        End Select

        Dim mcComm As New SQLiteCommand(sqlstr, conn)
        ' The parameter is bound in every branch, but only the Case Else query refers to it.
        mcComm.Parameters.AddWithValue("@cat", cat)
        Dim mcDA As New SQLiteDataAdapter
        mcDA.SelectCommand = mcComm
        Dim mcDs As New System.Data.DataSet 'create new dataset to store retrieved data
        Try
            mcDA.Fill(mcDs, "MapCollection") 'fill the dataset for the specific category
            conn.Open()
        Catch ex As SQLiteException
            MsgBox(ex.Message)
        End Try 'if data source not found (i.e. if Map Tracker was running on a different comnputer before)
        If conn.State = ConnectionState.Open Then 'database alright
            If mcDs.Tables("MapCollection").Rows.Count > 0 Then 'at least one record
                Me.panelMain.Controls.Clear() 'Clear maps in gui
                ' sortColumn must name a MapCollection column, or the Select below fails. The sort
                ' order is shared by all three document views.
                Dim sortColumn As String = MtMVariables.sortColumn 'field to sort by
                For Each r As DataRow In mcDs.Tables("MapCollection").Select(Nothing, sortColumn, DataViewRowState.CurrentRows) 'cycle through each row (map) in the dataset and add button (map) to the gui according to order

                    Dim docButton As New MapDocumentButton 'New button reference

                    ' A missing or unreadable thumbnail shows a message for that map only; the
                    ' map's button is still built and added.
                    Try
                        Using ms As New MemoryStream(CType(r("MapImage"), Byte())) 'set button parameters to be those stored in db record (r)
                            Using src As Image = Image.FromStream(ms)
                                Dim img As Image = New Bitmap(src)
                                docButton.btnMain.BackgroundImage = img
                                docButton.btnMain.BackgroundImageLayout = ImageLayout.Zoom
                            End Using
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    docButton.MapId = r("MapID").ToString
                    docButton.MapPath = r("MapPath").ToString
                    docButton.MapTitle = r("MapTitle").ToString
                    docButton.MapSubject = r("MapSubject").ToString
                    docButton.MapAuthor = r("MapAuthor").ToString
                    docButton.MapEmail = r("MapEmail").ToString
                    docButton.MapManagerX = r("MapManager").ToString
                    docButton.MapCompany = r("MapCompany").ToString
                    docButton.MapCategory = r("MapCategory").ToString
                    docButton.MapKeywords = r("MapKeywords").ToString
                    docButton.MapComments = r("MapComments").ToString
                    ' Only 0 and 1 are handled in the Select Case below. Any other value leaves
                    ' the availability and connect icons as the button created them.
                    docButton.MapConnect = r("MapConnect")
                    If r("MapAccessedTime").ToString IsNot "" Then
                        docButton.MapAccessedTime = r("MapAccessedTime")
                    End If
                    docButton.MapCreatedBy = r("MapCreatedBy").ToString
                    ' An empty creator is shown as "Unknown". lblCreatedByData_TextChanged then
                    ' keeps the Created by link disabled, so there is no filtering on unknown
                    ' creators.
                    If docButton.MapCreatedBy.Length < 1 Then
                        docButton.MapCreatedBy = "Unknown"
                    End If
                    If r("MapCreatedTime").ToString IsNot "" Then
                        docButton.MapCreatedTime = r("MapCreatedTime")
                    End If
                    If r("MapModifiedTime").ToString IsNot "" Then
                        docButton.MapModifiedTime = r("MapModifiedTime")
                    End If
                    If r("MapPrintedTime").ToString IsNot "" Then
                        docButton.MapPrintedTime = r("MapPrintedTime")
                    End If
                    docButton.MapVersion = r("MapVersion").ToString
                    docButton.MapLocation = r("MapLocation").ToString
                    docButton.Margin = New Padding(8)
                    Dim tempString As String = r("MapTitle").ToString 'stores full length title in temporary string
                    If tempString.Length > 15 Then 'truncates tempstring and then sets the visible button label
                        tempString = tempString.Substring(0, 15) + "..."
                    End If
                    docButton.Label1.Text = tempString
                    ' Tag keeps the untruncated title; documentButton_Hover shows it as the
                    ' tooltip.
                    docButton.Tag = r("MapTitle").ToString
                    ' The handler is attached to each new button. Old buttons are dropped with
                    ' panelMain.Controls.Clear on the next populate.
                    AddHandler docButton.MouseHover, New System.EventHandler(AddressOf documentButton_Hover) 'new handler to show tooltip
                    Select Case docButton.MapConnect 'enable appropriate visual cues (image/pictureboxes)
                        Case 0
                            docButton.pbConnect.Visible = False
                            ' The path is MapLocation joined directly to MapTitle with no
                            ' separator. The file is only found when MapLocation ends with a
                            ' separator and MapTitle is the file name. For example, "C:\Maps\" and
                            ' "Plan.mmap" give "C:\Maps\Plan.mmap".
                            If (IO.File.Exists(docButton.MapLocation & docButton.MapTitle)) Then
                                docButton.pbAvailability.Image = My.Resources.File_Connected 'set document availability icon for connected maps
                            Else
                                docButton.pbAvailability.Image = My.Resources.Not_Connected 'set document availability  icon for unconnected maps (press should be disabled)
                                docButton.pbOpen.Enabled = False
                            End If
                            ' Checked after the existence test, so Locked replaces either icon.
                            ' pbOpen stays disabled if the map file itself is missing. For the
                            ' example above, the lock file is "C:\Maps\~$Plan.mmap.~$lock".
                            If (IO.File.Exists(docButton.MapLocation & "~$" & docButton.MapTitle & ".~$lock")) Then
                                docButton.pbAvailability.Image = My.Resources.Locked 'set document availability icon for locked (open in mindjet) maps
                            End If
                        Case 1 'connected to Mindjet Connect so constant availability = true
                            docButton.pbConnect.Visible = True
                            docButton.pbAvailability.Visible = False
                    End Select
                    Me.panelMain.Controls.Add(docButton) 'add document button to the flowpanel gui
                Next
            Else 'no records         
                ' Placeholder shown only when the query returns no rows; it is disabled and has
                ' its action icons hidden.
                Me.panelMain.Controls.Clear()
                Dim noDocButton As New MapDocumentButton
                noDocButton.btnMain.BackgroundImage = ImageList1.Images(1)
                noDocButton.btnMain.BackgroundImageLayout = ImageLayout.Center
                noDocButton.Margin = New Padding(8)
                noDocButton.Label1.Text = "No Maps to Display"
                noDocButton.pbOpen.Visible = False
                noDocButton.pbPreview.Visible = False
                noDocButton.pbAvailability.Visible = False
                noDocButton.pbDelete.Visible = False
                noDocButton.Enabled = False
                Me.panelMain.Controls.Add(noDocButton)
            End If
        End If
        conn.Close()
        conn.Dispose()

        ' Set even when the database did not open, so the header can name a view whose contents
        ' were not refreshed.
        Me.lblMainViewData.Text = cat
        ClearMapPropertyPane()
        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Same query and button building as PopulateDocumentView, plus a keyword test on each row.
    ''' </summary>
    Sub PopulateDocumentViewByKeyword(ByRef cat As String, ByRef keyword As String)
        'Populates Document View with maps from supplied category that contain keyword

        Me.SuspendLayout()
        Me.SplitContainer1.Panel2.Enabled = True

        Me.tsCbxSortBy.Enabled = True
        Me.txtKeywordsData.Enabled = True
        Dim conn As New SQLiteConnection
        Dim myFile As New FileInfo(My.MySettings.Default.mtDefaultDatabasePath)
        If myFile.Exists = True Then 'ini file exists
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in ini
        Else
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePathStatic & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in AppData
        End If
        Dim sqlstr As String = ""
        Select Case cat
            Case "All Maps"
                sqlstr = "SELECT * FROM  MapCollection"
            Case "Mindjet Connect Maps"
                sqlstr = "SELECT * FROM  MapCollection WHERE MapConnect = 1"
            Case Else
                sqlstr = "SELECT * FROM  MapCollection WHERE MapCategory=@cat" 'select the specific category
        End Select
        Dim mcComm As New SQLiteCommand(sqlstr, conn)
        mcComm.Parameters.AddWithValue("@cat", cat)
        Dim mcDA As New SQLiteDataAdapter
        mcDA.SelectCommand = mcComm
        Dim mcDs As New System.Data.DataSet
        Try
            mcDA.Fill(mcDs, "MapCollection")
            conn.Open()
        Catch ex As SQLiteException
            MsgBox(ex.Message)
        End Try 'if data source not found, report
        If conn.State = ConnectionState.Open Then
            If mcDs.Tables("MapCollection").Rows.Count > 0 Then 'get all records
                Me.panelMain.Controls.Clear()
                Dim sortColumn As String = MtMVariables.sortColumn
                For Each r As DataRow In mcDs.Tables("MapCollection").Select(Nothing, sortColumn, DataViewRowState.CurrentRows)
                    ' Plain substring match on lower-cased text. Keywords "Budget; Q3" match
                    ' "budget" and also "udg". An empty keyword matches every map.
                    If r("MapKeywords").ToString.ToLower.Contains(keyword.ToLower) Then 'only show maps that contain keyword; filter is not case sensitive
                        Dim docButton As New MapDocumentButton
                        ' Unlike PopulateDocumentView, the thumbnail load here is not inside a
                        ' Try.
                        If Not r.IsNull("MapImage") Then
                            Using ms As New MemoryStream(CType(r("MapImage"), Byte()))
                                Using src As Image = Image.FromStream(ms)
                                    Dim img As Image = New Bitmap(src)
                                    docButton.btnMain.BackgroundImage = img
                                    docButton.btnMain.BackgroundImageLayout = ImageLayout.Zoom
                                End Using
                            End Using
                        End If
                        docButton.MapId = r("MapID").ToString
                        docButton.MapPath = r("MapPath").ToString
                        docButton.MapTitle = r("MapTitle").ToString
                        docButton.MapSubject = r("MapSubject").ToString
                        docButton.MapAuthor = r("MapAuthor").ToString
                        docButton.MapEmail = r("MapEmail").ToString
                        docButton.MapManagerX = r("MapManager").ToString
                        docButton.MapCompany = r("MapCompany").ToString
                        docButton.MapCategory = r("MapCategory").ToString
                        docButton.MapKeywords = r("MapKeywords").ToString
                        docButton.MapComments = r("MapComments").ToString
                        docButton.MapConnect = r("MapConnect")
                        If r("MapAccessedTime").ToString IsNot "" Then
                            docButton.MapAccessedTime = r("MapAccessedTime")
                        End If
                        docButton.MapCreatedBy = r("MapCreatedBy").ToString
                        If docButton.MapCreatedBy.Length < 1 Then
                            docButton.MapCreatedBy = "Unknown"
                        End If
                        If r("MapCreatedTime").ToString IsNot "" Then
                            docButton.MapCreatedTime = r("MapCreatedTime")
                        End If
                        If r("MapModifiedTime").ToString IsNot "" Then
                            docButton.MapModifiedTime = r("MapModifiedTime")
                        End If
                        If r("MapPrintedTime").ToString IsNot "" Then
                            docButton.MapPrintedTime = r("MapPrintedTime")
                        End If
                        docButton.MapVersion = r("MapVersion").ToString
                        docButton.MapLocation = r("MapLocation").ToString
                        docButton.Margin = New Padding(8)
                        Dim tempString As String = r("MapTitle").ToString
                        If tempString.Length > 15 Then
                            tempString = tempString.Substring(0, 15) + "..."
                        End If
                        docButton.Label1.Text = tempString
                        docButton.Tag = r("MapTitle").ToString
                        AddHandler docButton.MouseHover, New System.EventHandler(AddressOf documentButton_Hover)
                        Select Case docButton.MapConnect
                            Case 0
                                docButton.pbConnect.Visible = False
                                If (IO.File.Exists(docButton.MapLocation & docButton.MapTitle)) Then
                                    docButton.pbAvailability.Image = My.Resources.File_Connected  'set document availability icon
                                Else
                                    docButton.pbAvailability.Image = My.Resources.Not_Connected  'set document availability icon
                                    docButton.pbOpen.Enabled = False
                                End If
                                If (IO.File.Exists(docButton.MapLocation & "~$" & docButton.MapTitle & ".~$lock")) Then
                                    docButton.pbAvailability.Image = My.Resources.Locked
                                End If
                            Case 1
                                docButton.pbConnect.Visible = True
                                docButton.pbAvailability.Visible = False
                        End Select
                        Me.panelMain.Controls.Add(docButton)
                    End If
                Next
            Else 'no records         
                Me.panelMain.Controls.Clear()
                Dim noDocButton As New MapDocumentButton
                noDocButton.btnMain.BackgroundImage = ImageList1.Images(1)
                noDocButton.btnMain.BackgroundImageLayout = ImageLayout.Center
                noDocButton.Margin = New Padding(8)
                noDocButton.Label1.Text = "No Maps to Display"
                noDocButton.pbOpen.Visible = False
                noDocButton.pbPreview.Visible = False
                noDocButton.pbAvailability.Visible = False
                noDocButton.pbDelete.Visible = False
                noDocButton.Enabled = False
                Me.panelMain.Controls.Add(noDocButton)
            End If
        End If
        conn.Close()
        conn.Dispose()
        Me.lblMainViewData.Text = cat & " - Filtered by keyword : " & keyword
        ClearMapPropertyPane()
        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' mapProperty is used as a MapCollection column name. mapPropertyValue is the text shown in
    ''' the property pane; linkLabelText only feeds the header.
    ''' </summary>
    Sub PopulateDocumentViewBySelectedMapProperty(ByRef cat As String, ByRef mapProperty As String, ByRef mapPropertyValue As String, ByRef linkLabelText As String)
        'Populates Document View with maps from supplied category that contain specified mapProperty with the mapPropertyValue supplied

        Me.SuspendLayout()
        Me.SplitContainer1.Panel2.Enabled = True
        Me.tsCbxSortBy.Enabled = True
        Me.txtKeywordsData.Enabled = True
        Dim conn As New SQLiteConnection
        Dim myFile As New FileInfo(My.MySettings.Default.mtDefaultDatabasePath)
        If myFile.Exists = True Then 'does ini file exist?
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in ini
        Else
            conn = New SQLiteConnection("Data Source = " & My.MySettings.Default.mtDefaultDatabasePathStatic & ";Version=3;Pooling=True;Max Pool Size=100;") 'source is DB stored in AppData
        End If
        Dim sqlstr As String = ""
        Select Case cat
            Case "All Maps"
                sqlstr = "SELECT * FROM  MapCollection"
            Case "Mindjet Connect Maps"
                sqlstr = "SELECT * FROM  MapCollection WHERE MapConnect = 1"
            Case Else
                sqlstr = "SELECT * FROM  MapCollection WHERE MapCategory=@cat"
        End Select
        Dim mcComm As New SQLiteCommand(sqlstr, conn)
        mcComm.Parameters.AddWithValue("@cat", cat)
        Dim mcDA As New SQLiteDataAdapter
        mcDA.SelectCommand = mcComm
        Dim mcDs As New System.Data.DataSet
        Try
            mcDA.Fill(mcDs, "MapCollection")
            conn.Open()
        Catch ex As SQLiteException
            MsgBox(ex.Message)
        End Try 'if source not found
        If conn.State = ConnectionState.Open Then 'if DB connection is open
            If mcDs.Tables("MapCollection").Rows.Count > 0 Then
                Me.panelMain.Controls.Clear() 'remove all maps in the main view
                Dim sortColumn As String = MtMVariables.sortColumn 'get sort order for maps
                For Each r As DataRow In mcDs.Tables("MapCollection").Select(Nothing, sortColumn, DataViewRowState.CurrentRows) 'cycle through all the rows and then add documents based on further filtering
                    ' Compares the column's text form, so a null column equals an empty value. The
                    ' row must match the shown text exactly.
                    If r(mapProperty).ToString = mapPropertyValue Then 'row is the one we want  
                        Dim docButton As New MapDocumentButton
                        If Not r.IsNull("MapImage") Then
                            Using ms As New MemoryStream(CType(r("MapImage"), Byte()))
                                Using src As Image = Image.FromStream(ms)
                                    Dim img As Image = New Bitmap(src)
                                    docButton.btnMain.BackgroundImage = img
                                    docButton.btnMain.BackgroundImageLayout = ImageLayout.Zoom
                                End Using
                            End Using
                        End If
                        docButton.MapId = r("MapID").ToString
                        docButton.MapPath = r("MapPath").ToString
                        docButton.MapTitle = r("MapTitle").ToString
                        docButton.MapSubject = r("MapSubject").ToString
                        docButton.MapAuthor = r("MapAuthor").ToString
                        docButton.MapEmail = r("MapEmail").ToString
                        docButton.MapManagerX = r("MapManager").ToString
                        docButton.MapCompany = r("MapCompany").ToString
                        docButton.MapCategory = r("MapCategory").ToString
                        docButton.MapKeywords = r("MapKeywords").ToString
                        docButton.MapComments = r("MapComments").ToString
                        docButton.MapConnect = r("MapConnect")
                        If r("MapAccessedTime").ToString IsNot "" Then
                            docButton.MapAccessedTime = r("MapAccessedTime")
                        End If
                        docButton.MapCreatedBy = r("MapCreatedBy").ToString
                        If docButton.MapCreatedBy.Length < 1 Then
                            docButton.MapCreatedBy = "Unknown"
                        End If
                        If r("MapCreatedTime").ToString IsNot "" Then
                            docButton.MapCreatedTime = r("MapCreatedTime")
                        End If
                        If r("MapModifiedTime").ToString IsNot "" Then
                            docButton.MapModifiedTime = r("MapModifiedTime")
                        End If
                        If r("MapPrintedTime").ToString IsNot "" Then
                            docButton.MapPrintedTime = r("MapPrintedTime")
                        End If
                        docButton.MapVersion = r("MapVersion").ToString
                        docButton.MapLocation = r("MapLocation").ToString
                        docButton.Margin = New Padding(8)
                        Dim tempString As String = r("MapTitle").ToString
                        If tempString.Length > 15 Then
                            tempString = tempString.Substring(0, 15) + "..."
                        End If
                        docButton.Label1.Text = tempString
                        docButton.Tag = r("MapTitle").ToString
                        AddHandler docButton.MouseHover, New System.EventHandler(AddressOf documentButton_Hover)
                        Select Case docButton.MapConnect 'set visual cues/availability icons appropriately
                            Case 0
                                docButton.pbConnect.Visible = False
                                If (IO.File.Exists(docButton.MapLocation & docButton.MapTitle)) Then
                                    docButton.pbAvailability.Image = My.Resources.File_Connected  'set document availability icon
                                Else
                                    docButton.pbAvailability.Image = My.Resources.Not_Connected   'set document availability icon
                                    docButton.pbOpen.Enabled = False
                                End If
                                If (IO.File.Exists(docButton.MapLocation & "~$" & docButton.MapTitle & ".~$lock")) Then
                                    docButton.pbAvailability.Image = My.Resources.Locked
                                End If
                            Case 1
                                docButton.pbConnect.Visible = True
                                docButton.pbAvailability.Visible = False
                        End Select
                        Me.panelMain.Controls.Add(docButton)
                    End If
                Next
            Else 'no records         
                Me.panelMain.Controls.Clear()
                Dim noDocButton As New MapDocumentButton
                noDocButton.btnMain.BackgroundImage = ImageList1.Images(1)
                noDocButton.btnMain.BackgroundImageLayout = ImageLayout.Center
                noDocButton.Margin = New Padding(8)
                noDocButton.Label1.Text = "No Maps to Display"
                noDocButton.pbOpen.Visible = False
                noDocButton.pbPreview.Visible = False
                noDocButton.pbAvailability.Visible = False
                noDocButton.pbDelete.Visible = False
                noDocButton.Enabled = False
                Me.panelMain.Controls.Add(noDocButton)
            End If
        End If
        conn.Close()
        conn.Dispose()
        ' For example: "All Maps - Filtered by map property : Author: equal to: Smith", since
        ' linkLabelText already ends with a colon.
        Me.lblMainViewData.Text = cat & " - Filtered by map property : " & linkLabelText & " equal to: " & mapPropertyValue
        ClearMapPropertyPane()
        Me.ResumeLayout()
    End Sub

    Private Sub documentButton_Hover(sender As Object, e As EventArgs) 'Displays Map Title using tooltip
        Dim tempControl As Control = DirectCast(sender, Control)
        ' Only document buttons get this handler, and their Tag is always set to the title before
        ' it is attached.
        Me.ToolTipHover.SetToolTip(tempControl, "Map Title: " + tempControl.Tag.ToString)
    End Sub

    ''' <summary>
    ''' Each data label's TextChanged enables or disables its link. ClearMapPropertyPane therefore
    ''' disables every property link at once.
    ''' </summary>
    Private Sub lblAuthor_TextChanged(sender As Object, e As EventArgs) Handles lblAuthorData.TextChanged 'enable linklabel (show clickable) if property exists
        If lblAuthorData.Text.Length > 0 Then
            llAuthor.Enabled = True
        Else
            llAuthor.Enabled = False
        End If
    End Sub

    Private Sub llAuthor_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llAuthor.LinkClicked 'Map Property click; filter by map property
        ' Uses the combo box text as the category. The property pane is only enabled in document
        ' views, so this is never "All Categories" when the link can be clicked.
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapAuthor", Me.lblAuthorData.Text, Me.llAuthor.Text)
        Me.btnClearFilter.Enabled = True
    End Sub
    Private Sub lblSubjectData_TextChanged(sender As Object, e As EventArgs) Handles lblSubjectData.TextChanged 'enable linklabel (show clickable) if property exists
        If lblSubjectData.Text.Length > 0 Then
            llSubject.Enabled = True
        Else
            llSubject.Enabled = False
        End If
    End Sub
    Private Sub llSubject_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llSubject.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapSubject", Me.lblSubjectData.Text, Me.llSubject.Text)
        Me.btnClearFilter.Enabled = True
    End Sub

    Private Sub llEmailData_TextChanged(sender As Object, e As EventArgs) Handles llEmailData.TextChanged 'enable linklabel (show clickable) if property exists
        If llEmailData.Text.Length > 0 Then
            llEmail.Enabled = True
        Else
            llEmail.Enabled = False
        End If
    End Sub
    Private Sub llEmail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llEmail.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapEmail", Me.llEmailData.Text, Me.llEmail.Text)
        Me.btnClearFilter.Enabled = True
    End Sub
    Private Sub llEmailData_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llEmailData.LinkClicked 'Map Property click; open email client when clicking on emal link
        ' Hands a mailto: URI built from the displayed address to the shell, which opens the
        ' default mail client.
        System.Diagnostics.Process.Start("mailto:" & Me.llEmailData.Text.ToString)
    End Sub

    Private Sub lblManagerData_TextChanged(sender As Object, e As EventArgs) Handles lblManagerData.TextChanged 'enable linklabel (show clickable) if property exists
        If lblManagerData.Text.Length > 0 Then
            llManager.Enabled = True
        Else
            llManager.Enabled = False
        End If
    End Sub
    Private Sub llManager_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llManager.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapManager", Me.lblManagerData.Text, Me.llManager.Text)
        Me.btnClearFilter.Enabled = True
    End Sub

    Private Sub lblCompanyData_TextChanged(sender As Object, e As EventArgs) Handles lblCompanyData.TextChanged 'enable linklabel (show clickable) if property exists
        If lblCompanyData.Text.Length > 0 Then
            llCompany.Enabled = True
        Else
            llCompany.Enabled = False
        End If
    End Sub
    Private Sub llCompany_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llCompany.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapCompany", Me.lblCompanyData.Text, Me.llCompany.Text)
        Me.btnClearFilter.Enabled = True
    End Sub
    Private Sub lblCategoryData_TextChanged(sender As Object, e As EventArgs) Handles lblCategoryData.TextChanged 'enable linklabel (show clickable) if property exists
        If lblCategoryData.Text.Length > 0 Then
            llCategory.Enabled = True
        Else
            llCategory.Enabled = False
        End If
    End Sub
    Private Sub llCategory_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llCategory.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapCategory", Me.lblCategoryData.Text, Me.llCategory.Text)
        Me.btnClearFilter.Enabled = True
    End Sub

    Private Sub lblCreatedByData_TextChanged(sender As Object, e As EventArgs) Handles lblCreatedByData.TextChanged 'enable linklabel (show clickable) if property exists
        If lblCreatedByData.Text.Length > 0 And lblCreatedByData.Text <> "Unknown" Then
            llCreatedBy.Enabled = True
        Else
            llCreatedBy.Enabled = False
        End If
    End Sub
    Private Sub llCreatedBy_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llCreatedBy.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapCreatedBy", Me.lblCreatedByData.Text, Me.llCreatedBy.Text)
        Me.btnClearFilter.Enabled = True
    End Sub

    Private Sub llLocationData_TextChanged(sender As Object, e As EventArgs) Handles llLocationData.TextChanged 'enable linklabel (show clickable) if property exists
        If llLocationData.Text.Length > 0 Then
            llLocation.Enabled = True
        Else
            llLocation.Enabled = False
        End If
    End Sub
    Private Sub llLocation_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llLocation.LinkClicked 'Map Property click; filter by map property
        PopulateDocumentViewBySelectedMapProperty(Me.tsCbxCatgegory.Text, "MapLocation", Me.llLocationData.Text, Me.llLocation.Text)
        Me.btnClearFilter.Enabled = True
    End Sub
    Private Sub llLocationData_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llLocationData.LinkClicked 'Map Property click; opens location in windows explorer
        ' The shell opens a folder path in Windows Explorer.
        System.Diagnostics.Process.Start(Me.llLocationData.Text)
    End Sub

    Private Sub btnClearFilter_Click(sender As Object, e As EventArgs) Handles btnClearFilter.Click 'Clears any active filters
        ' Reloads the current category with no filter. Only property-link filters enable this
        ' button; keyword searches do not.
        PopulateDocumentView(Me.tsCbxCatgegory.Text)
        Me.btnClearFilter.Enabled = False
    End Sub

    Private Sub tsBtnKeywordSearch_Click(sender As Object, e As EventArgs) Handles tsBtnKeywordSearch.Click 'Keyword filter... No force case
        ' From the category view the search runs over All Maps. The combo box text is changed
        ' first because the sort, filter and Clear Filter handlers read it as the current
        ' category.
        If Me.tsCbxCatgegory.Text = "All Categories" Then 'All categories selected
            Me.tsCbxCatgegory.Text = "All Maps"
            PopulateDocumentViewByKeyword("All Maps", Me.txtKeywordsData.Text)
        Else
            PopulateDocumentViewByKeyword(Me.tsCbxCatgegory.Text, Me.txtKeywordsData.Text) 'populate document view with maps from a given category that have a certain keyword
        End If
    End Sub

    Private Sub tsCbxSortBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tsCbxSortBy.SelectedIndexChanged 'sortBy combobox selected 
        ' Sorting is ignored in the category view, which always orders by CategoryName.
        If Me.tsCbxCatgegory.Text <> "All Categories" Then
            Select Case Me.tsCbxSortBy.Text 'Select sort by options from dropdown in toolstipcombobox
                Case "Title"
                    MtMVariables.sortColumn = "MapTitle"
                Case "Author"
                    MtMVariables.sortColumn = "MapAuthor"
                Case "Subject"
                    MtMVariables.sortColumn = "MapSubject"
                Case "Manager"
                    MtMVariables.sortColumn = "MapManager"
                Case "Category"
                    MtMVariables.sortColumn = "MapCategory"
                Case "Email"
                    MtMVariables.sortColumn = "MapEmail"
                Case "Company"
                    MtMVariables.sortColumn = "MapCompany"
            End Select
            ' Reloads without any keyword or property filter, so changing the sort drops an active
            ' filter.
            PopulateDocumentView(Me.tsCbxCatgegory.Text) 'repopulate documents view with new sort order
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click 'add new  map category
        Dim catForm As New FrmCreateCategory
        ' On OK, both the main panel and the combo box are refreshed so the new category appears
        ' in each.
        If (catForm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            PopulateMapCategories() 'repopulate main panel
            PopulateCatagoryComboBox() 'update combobox
            catForm.Dispose()
        Else
            catForm.Close()
            catForm.Dispose()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click 'edit settings
        Dim isChecked As Boolean = True
        Dim settingsForm As New MtFrmSettings
        settingsForm.txtDefaultDatabasePathData.Text = My.MySettings.Default.mtDefaultDatabasePath
        settingsForm.txtDefaultImageDirectoryData.Text = My.MySettings.Default.mtDefaultImageDirectory

        ' A stored value other than "Preview" or "Open" leaves both radio buttons as the form sets
        ' them.
        Select Case My.MySettings.Default.mtDefaultMouseClick 'sets radio button value corresponding to default click action
            Case "Preview"
                settingsForm.rbPreview.Checked = True
                settingsForm.rbOpen.Checked = False
            Case "Open"
                settingsForm.rbOpen.Checked = True
                settingsForm.rbPreview.Checked = False
        End Select
        Select Case My.MySettings.Default.mtMapConfirmations 'sets checkbox based on setting
            Case True
                settingsForm.checkConfirmations.Checked = True
            Case False
                settingsForm.checkConfirmations.Checked = False
        End Select

        ' Settings are only written back and saved on OK. Cancel leaves every setting unchanged.
        If (settingsForm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            My.MySettings.Default.mtDefaultDatabasePath = settingsForm.txtDefaultDatabasePathData.Text 'write back settings database and image stores, and other settings
            My.MySettings.Default.mtDefaultImageDirectory = settingsForm.txtDefaultImageDirectoryData.Text
            My.MySettings.Default.mtDefaultCategory = settingsForm.cbxCategoryList.Text
            ' If neither radio button is checked, mtDefaultMouseClick keeps its old value.
            If (settingsForm.rbOpen.Checked) Then
                My.MySettings.Default.mtDefaultMouseClick = "Open"
            End If
            If (settingsForm.rbPreview.Checked) Then
                My.MySettings.Default.mtDefaultMouseClick = "Preview"
            End If
            If (settingsForm.checkConfirmations.CheckState = CheckState.Checked) Then
                My.MySettings.Default.mtMapConfirmations = True
            Else
                My.MySettings.Default.mtMapConfirmations = False
            End If
            My.MySettings.Default.Save()
            ' Each populate reads mtDefaultDatabasePath afresh, so this reload uses the new path.
            ' If no file exists there, it falls back to the static path.
            Connect.WindowMapManager.PopulateMapCategories() 'reset document panel
            settingsForm.Dispose()
        Else
            settingsForm.Close()
            settingsForm.Dispose()
        End If
    End Sub
    Private Sub VacuumDatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VacuumDatabaseToolStripMenuItem.Click 'vacuum the database
        vacuumDatabase()
    End Sub
    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles btnHome.Click 'return to category view
        ' No reload call here. If this Text selects the "All Categories" item added by
        ' PopulateCatagoryComboBox, SelectedIndexChanged raises
        ' tsCbxCatgegory_SelectedIndexChanged, which rebuilds the category view.
        Me.tsCbxCatgegory.Text = "All Categories"
        Me.tsCbxCatgegory.Select()
    End Sub
    ''' <summary>
    ''' Called at the end of every populate, so no map stays selected in the pane after the view
    ''' changes.
    ''' </summary>
    Private Sub ClearMapPropertyPane() 'resets map property pane
        Me.lblAccessedData.Text = ""
        Me.lblAuthorData.Text = ""
        Me.lblCategoryData.Text = ""
        Me.lblCommentsData.Text = ""
        Me.lblCompanyData.Text = ""
        Me.lblCreatedByData.Text = ""
        Me.lblCreatedData.Text = ""
        Me.lblKeywordsData.Text = ""
        Me.lblManagerData.Text = ""
        Me.lblModifiedData.Text = ""
        Me.lblMpaTitleData.Text = ""
        Me.lblPrintedData.Text = ""
        Me.lblSubjectData.Text = ""
        Me.lblVersionData.Text = ""
        Me.llEmailData.Text = ""
        Me.llLocationData.Text = ""
    End Sub
    ''' <summary>
    ''' Only swaps the search icon to show there is text to search; the search itself runs on
    ''' tsBtnKeywordSearch_Click.
    ''' </summary>
    Private Sub txtKeywordsData_TextChanged(sender As Object, e As EventArgs) Handles txtKeywordsData.TextChanged
        If Me.txtKeywordsData.Text.Length > 0 Then
            Me.tsBtnKeywordSearch.Image = My.Resources.SearchKeywordlive
            Me.tsBtnKeywordSearch.ImageScaling = ToolStripItemImageScaling.None
        Else
            Me.tsBtnKeywordSearch.Image = My.Resources.SearchKeyword
            Me.tsBtnKeywordSearch.ImageScaling = ToolStripItemImageScaling.None
        End If
    End Sub
    Private Sub UserGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserGuideToolStripMenuItem.Click 'help/user guide map
        ' The guide path is built from Connect.str_MapAppPath plus a fixed relative file name.
        System.Diagnostics.Process.Start(Connect.str_MapAppPath & "\Resources\Map Tracker User Guide.mmap")
    End Sub
End Class
End Namespace
