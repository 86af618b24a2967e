' Records an open map document in a SQLite catalog. The document's properties are copied into
' module-level fields, a category row is ensured, a PNG preview is written to a temporary folder,
' and the map row is inserted or updated by matching its path. Category totals in MapCategories
' are kept by reading the stored count, adjusting it by one and writing it back.
' AddDocumentToMapManagerDatabase drives the other routines and calls AssignDocumentVariables
' first, because every command reads the shared fields rather than the document. Each database
' routine builds its own pooled connection to the file named in My.Settings.mtDefaultDatabasePath.
Imports System.Data.OleDb
Imports System.Data.SQLite
Namespace Modules
Public Module MUpdateMapManagerDatabase
#Region "Variables"
    ''' <summary>
    ''' Stored in MapConnect: 0 for an ordinary file, 1 when the document is a service document.
    ''' </summary>
    Private _mapConnect As Integer = 0
    Private _mapId As String
    Private _mapTitle As String
    Private _mapSubject As String
    Private _mapAuthor As String
    Private _mapEmail As String
    Private _mapManager As String
    Private _mapCompany As String
    Private _mapCategory As String
    Private _mapKeywords As String
    Private _mapComments As String
    Private _mapTileBackColor As String
    Private _mapTileIcon As String
    Private _mapPath As String
    ''' <summary>
    ''' These five dates are bound as DbType.DateTime, but the created table declares their columns
    ''' as VARCHAR(50).
    ''' </summary>
    Private _mapAccessedTime As Date
    Private _mapCreatedBy As String
    Private _mapCreatedTime As Date
    Private _mapModifiedTime As Date
    Private _mapPrintedTime As Date
    Private _mapVersion As Integer
    Private _mapLocation As String
    ''' <summary>
    ''' Holds the map's previous category. It is seeded here from the document, then replaced by the
    ''' stored row's category when the map is already catalogued, and compared with _mapCategory to
    ''' decide whether counts move.
    ''' </summary>
    Private _oldMapCategory As String

#End Region
    ''' --------------------------------------------
    ''' <summary>
    ''' Assigns the document properties to the module variables
    ''' </summary>
    ''' ---------------------------------------------
    Public Sub AssignDocumentVariables(ByRef mDoc As Mindjet.MindManager.Interop.Document)
        _mapTitle = mDoc.Name
        _mapSubject = mDoc.Properties.Subject
        _mapAuthor = mDoc.Properties.AuthorName
        _mapEmail = mDoc.Properties.EmailAddress
        _mapManager = mDoc.Properties.ManagerName
        _mapCompany = mDoc.Properties.CompanyName
        ' An empty category falls back to the configured default, which is set to "Uncategorized"
        ' at load. In that branch _oldMapCategory keeps whatever value the previous document left.
        If mDoc.Properties.Category.Length < 1 Then
            _mapCategory = My.Settings.mtDefaultCategory
        Else
            _mapCategory = mDoc.Properties.Category
            _oldMapCategory = mDoc.Properties.Category
        End If
        _mapKeywords = mDoc.Properties.Keywords
        _mapComments = mDoc.Properties.Comments
        ' Tile colour and icon are cleared each time, and neither is bound by the commands that
        ' follow.
        _mapTileBackColor = ""
        _mapTileIcon = ""
        ' _mapPath is the key that the lookup and the update both match on; an ordinary file uses
        ' its full file name.
        _mapPath = mDoc.FullName
        _mapConnect = 0
        ' Service documents use Path instead and set MapConnect to 1. On first insert this also
        ' counts the map in the "Mindjet Connect Maps" category.
        If mDoc.IsMjServiceDocument = True Then
            _mapPath = mDoc.Path
            _mapConnect = 1
        End If
        _mapAccessedTime = mDoc.Properties.AccessedTime
        _mapCreatedBy = mDoc.Properties.CreatedBy
        _mapCreatedTime = mDoc.Properties.CreatedTime
        _mapModifiedTime = mDoc.Properties.ModifiedTime
        _mapPrintedTime = mDoc.Properties.PrintedTime
        _mapVersion = mDoc.Properties.Version
        _mapLocation = mDoc.Properties.Location
    End Sub
    ''' --------------------------------------------
    ''' <summary>
    ''' Adds documents to the Map Manager Database
    ''' </summary>
    ''' ---------------------------------------------
    Public Sub AddDocumentToMapManagerDatabase _
    (ByRef mDoc As Mindjet.MindManager.Interop.Document)
        Dim previewImage As Image
        Try
            ' Selecting only the central topic makes the later Selection.Copy put that topic on
            ' the clipboard. If the selection then lacks a central topic, nothing is recorded.
            mDoc.CentralTopic.SelectOnly()
            If mDoc.Selection.HasCentralTopic = False Then
                Exit Sub
            End If
            ' Must run before everything below: the category, the path and every parameter value
            ' come from the fields filled here.
            AssignDocumentVariables(mDoc)
            ' Ensures the map's category row exists, with count 0, before any count is raised. The
            ' count routines read Rows(0) and throw on a missing category.
            AddNewCategoryToMapManagerDatabase(
                _mapCategory, "No description", 0)
            mDoc.Selection.Copy()
            ' The clipboard image from the copied topic is the first source of the preview.
            previewImage = Clipboard.GetImage()
            ' Mono's clipboard carries no pictures: the host's export of the map gives the preview instead.
            If previewImage Is Nothing AndAlso mDoc.GraphicExport.ExportSized(MtMVariables.mMUserDocsPath & "\TEMP\TempImg" & mDoc.CentralTopic.Guid.GetHashCode & ".png", Mindjet.MindManager.Interop.MmGraphicType.mmGraphicTypePng, 256, 192) Then previewImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(MtMVariables.mMUserDocsPath & "\TEMP\TempImg" & mDoc.CentralTopic.Guid.GetHashCode & ".png")))
            ' The preview is saved as TempImg plus the integer hash of the central topic's Guid,
            ' with backslashes swapped for the platform separator. A failure here only shows a
            ' message; the later byte reads of the same name then throw into the outer handler.
            Try
                previewImage.Save(
                    (MtMVariables.mMUserDocsPath & "\TEMP\TempImg" & mDoc.CentralTopic.Guid.GetHashCode &
                    ".png").Replace("\", IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try

            ' The connection is opened only after both queries below have filled their DataSets.
            ' SQLiteDataAdapter.Fill opens a closed connection itself and closes it again.
            Dim db = New SQLiteConnection(
                "Data Source = " & My.Settings.mtDefaultDatabasePath &
                ";Version=3;Pooling=True;Max Pool Size=100;")

            ' Fills all twenty MapCollection columns, each matched by name to a parameter added
            ' below.
            Dim insertSQL As New SQLiteCommand(
                "INSERT INTO MapCollection " &
                "(" &
                "MapID, " &
                "MapTitle, " &
                "MapSubject, " &
                "MapAuthor, " &
                "MapEmail, " &
                "MapManager, " &
                "MapCompany, " &
                "MapCategory, " &
                "MapKeywords, " &
                "MapComments, " &
                "MapPath, " &
                "MapImage, " &
                "MapConnect, " &
                "MapAccessedTime, " &
                "MapCreatedBy, " &
                "MapCreatedTime, " &
                "MapModifiedTime, " &
                "MapPrintedTime, " &
                "MapVersion, " &
                "MapLocation" &
                ") " &
                "VALUES " &
                "(" &
                "@MapID" & ", " &
                "@MapTitle" & ", " &
                "@MapSubject" & ", " &
                "@MapAuthor" & ", " &
                "@MapEmail" & ", " &
                "@MapManager" & ", " &
                "@MapCompany" & ", " &
                "@MapCategory" & ", " &
                "@MapKeywords" & ", " &
                "@MapComments" & ", " &
                "@MapPath" & ", " &
                "@MapImage" & ", " &
                "@MapConnect" & ", " &
                "@MapAccessedTime" & ", " &
                "@MapCreatedBy" & ", " &
                "@MapCreatedTime" & ", " &
                "@MapModifiedTime" & ", " &
                "@MapPrintedTime" & ", " &
                "@MapVersion" & ", " &
                "@MapLocation" &
                ")", db)


            ' Each insert gets a fresh Guid, satisfying the UNIQUE NOT NULL MapID column. Later
            ' updates find the row by its path, not by this ID.
            insertSQL.Parameters.Add(
                "@MapID", DbType.String).Value = Guid.NewGuid
            insertSQL.Parameters.Add(
                "@MapTitle", DbType.String).Value = _mapTitle
            insertSQL.Parameters.Add(
                "@MapSubject", DbType.String).Value = _mapSubject
            insertSQL.Parameters.Add(
                "@MapAuthor", DbType.String).Value = _mapAuthor
            insertSQL.Parameters.Add(
                "@MapEmail", DbType.String).Value = _mapEmail
            insertSQL.Parameters.Add(
                "@MapManager", DbType.String).Value = _mapManager
            insertSQL.Parameters.Add(
                "@MapCompany", DbType.String).Value = _mapCompany
            insertSQL.Parameters.Add(
                "@MapCategory", DbType.String).Value = _mapCategory
            insertSQL.Parameters.Add(
                "@MapKeywords", DbType.String).Value = _mapKeywords
            insertSQL.Parameters.Add(
                "@MapComments", DbType.String).Value = _mapComments
            insertSQL.Parameters.Add(
                "@MapPath", DbType.String).Value =
                    _mapPath
            ' Reads back the bytes of the PNG just saved. If that file was not written, this
            ' throws and the whole add ends in the outer message box.
            insertSQL.Parameters.Add(
                "@MapImage", DbType.Binary).Value =
                    System.IO.File.ReadAllBytes(
                        MtMVariables.mMUserDocsPath & "\TEMP\TempImg" & mDoc.CentralTopic.Guid.GetHashCode &
                        ".png")
            insertSQL.Parameters.Add(
                "@MapConnect", DbType.Int32).Value =
                    _mapConnect
            insertSQL.Parameters.Add(
                "@MapAccessedTime", DbType.DateTime).Value = _mapAccessedTime
            insertSQL.Parameters.Add(
                "@MapCreatedBy", DbType.String).Value = _mapCreatedBy
            insertSQL.Parameters.Add(
                "@MapCreatedTime", DbType.DateTime).Value = _mapCreatedTime
            insertSQL.Parameters.Add(
                "@MapModifiedTime", DbType.DateTime).Value = _mapModifiedTime
            insertSQL.Parameters.Add(
                "@MapPrintedTime", DbType.DateTime).Value = _mapPrintedTime
            insertSQL.Parameters.Add(
                "@MapVersion", DbType.Int32).Value = _mapVersion
            insertSQL.Parameters.Add(
                "@MapLocation", DbType.String).Value = _mapLocation

            ' Rewrites every column except MapID in rows matching MapPath. @MapPath both sets and
            ' filters, so the stored path itself never changes, and all rows sharing the path are
            ' rewritten.
            Dim updateSQL As New SQLiteCommand(
                "UPDATE MapCollection " &
                "SET " &
                "MapTitle = @MapTitle, " &
                "MapSubject = @MapSubject, " &
                "MapAuthor = @MapAuthor, " &
                "MapEmail = @MapEmail, " &
                "MapManager = @MapManager, " &
                "MapCompany = @MapCompany, " &
                "MapCategory = @MapCategory, " &
                "MapKeywords = @MapKeywords, " &
                "MapComments = @MapComments, " &
                "MapPath = @MapPath, " &
                "MapImage = @MapImage, " &
                "MapConnect = @MapConnect, " &
                "MapAccessedTime = @MapAccessedTime, " &
                "MapCreatedBy = @MapCreatedBy, " &
                "MapCreatedTime = @MapCreatedTime, " &
                "MapModifiedTime = @MapModifiedTime, " &
                "MapPrintedTime = @MapPrintedTime, " &
                "MapVersion = @MapVersion, " &
                "MapLocation = @MapLocation " &
                "WHERE MapPath = @MapPath", db)


            updateSQL.Parameters.Add(
                "@MapTitle", DbType.String).Value = _mapTitle
            updateSQL.Parameters.Add(
                "@MapSubject", DbType.String).Value = _mapSubject
            updateSQL.Parameters.Add(
                "@MapAuthor", DbType.String).Value = _mapAuthor
            updateSQL.Parameters.Add(
                "@MapEmail", DbType.String).Value = _mapEmail
            updateSQL.Parameters.Add(
                "@MapManager", DbType.String).Value = _mapManager
            updateSQL.Parameters.Add(
                "@MapCompany", DbType.String).Value = _mapCompany
            updateSQL.Parameters.Add(
                "@MapCategory", DbType.String).Value = _mapCategory
            updateSQL.Parameters.Add(
                "@MapKeywords", DbType.String).Value = _mapKeywords
            updateSQL.Parameters.Add(
                "@MapComments", DbType.String).Value = _mapComments
            updateSQL.Parameters.Add(
                "@MapPath", DbType.String).Value =
                    _mapPath
            ' The same temporary file is read a second time, so the insert and update commands
            ' carry identical image bytes.
            updateSQL.Parameters.Add(
                "@MapImage", DbType.Binary).Value =
                    System.IO.File.ReadAllBytes(MtMVariables.mMUserDocsPath & "\TEMP\TempImg" &
                                                mDoc.CentralTopic.Guid.GetHashCode & ".png")
            updateSQL.Parameters.Add(
                "@MapConnect", DbType.Int32).Value =
                    _mapConnect
            updateSQL.Parameters.Add(
                "@MapAccessedTime", DbType.DateTime).Value = _mapAccessedTime
            updateSQL.Parameters.Add(
                "@MapCreatedBy", DbType.String).Value = _mapCreatedBy
            updateSQL.Parameters.Add(
                "@MapCreatedTime", DbType.DateTime).Value = _mapCreatedTime
            updateSQL.Parameters.Add(
                "@MapModifiedTime", DbType.DateTime).Value = _mapModifiedTime
            updateSQL.Parameters.Add(
                "@MapPrintedTime", DbType.DateTime).Value = _mapPrintedTime
            updateSQL.Parameters.Add(
                "@MapVersion", DbType.Int32).Value = _mapVersion
            updateSQL.Parameters.Add(
                "@MapLocation", DbType.String).Value = _mapLocation

            ' Fetches the rows already stored under this path; their count decides below between
            ' update and insert.
            Dim queryMapManagerSQL As New SQLiteCommand(
                "SELECT * FROM  MapCollection " &
                "WHERE MapPath = @MapPath", db)
            queryMapManagerSQL.Parameters.Add(
                "@MapPath", DbType.String).Value = _mapPath
            Dim queryAdapter As New SQLiteDataAdapter
            queryAdapter.SelectCommand = queryMapManagerSQL
            Dim queryDataSet As New DataSet
            '  Fill the DataSet with records returned by the query.
            queryAdapter.Fill(queryDataSet, "MapCollection")

            ' Loads the whole MapCollection table into a separate DataSet.
            Dim queryMapManagerSQLAll As New SQLiteCommand(
                "SELECT * FROM  MapCollection", db)
            Dim queryAdapterAll As New SQLiteDataAdapter
            queryAdapterAll.SelectCommand = queryMapManagerSQLAll
            Dim queryDataSetAll As New DataSet
            '  Fill the DataSet with records returned by the query.
            queryAdapterAll.Fill(queryDataSetAll, "MapCollection")

            ' Writes happen only if the connection reports Open after this step.
            Try
                db.Open()
            Catch oleDbEx As OleDbException
                MsgBox(oleDbEx.Message)
            End Try

            If db.State = ConnectionState.Open Then
                ' Exactly one stored row means the map is known, and its stored category becomes
                ' the old category. If the category is unchanged, only the row is rewritten. If it
                ' differs, the new category gains one and the old loses one: moving a map from
                ' Work (5) to Home (2) leaves Work 4 and Home 3, with All Maps unchanged. Zero
                ' rows, or more than one, take the insert branch.
                If queryDataSet.Tables("MapCollection").Rows.Count = 1 Then
                    _oldMapCategory = queryDataSet.Tables("MapCollection").Rows(0)("MapCategory").ToString
                    If _oldMapCategory = _mapCategory Then
                        updateSQL.ExecuteNonQuery()
                    Else
                        updateSQL.ExecuteNonQuery()
                        UpdateCategoryMapCountMapAdded(_mapCategory)
                        UpdateCategoryMapCountMapRemoved(_oldMapCategory)
                    End If
                Else
                    ' A new map is counted in its own category and in "All Maps", and for service
                    ' documents also in the connect category. These fixed categories are created
                    ' in S_CreateDatabase; the count routine reads Rows(0) and fails if they are
                    ' absent.
                    insertSQL.ExecuteNonQuery()
                    UpdateCategoryMapCountMapAdded(_mapCategory)
                    UpdateCategoryMapCountMapAdded("All Maps")
                    If mDoc.IsMjServiceDocument = True Then
                        UpdateCategoryMapCountMapAdded("Mindjet Connect Maps")
                    End If
                End If
            End If
            ' Deletes every file in the TEMP folder, not only this preview, once the bytes are in
            ' the database.
            Dim di As New IO.DirectoryInfo(MtMVariables.mMUserDocsPath & "\TEMP\")
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            For Each fi As IO.FileInfo In aryFi
                fi.Delete()
            Next
            ' Repopulates the categories of the window reached through Connect.WindowMapManager,
            ' only while it is visible, so the new counts show.
            If Connect.WindowMapManager.Visible = True Then
                Connect.WindowMapManager.PopulateMapCategories()
            End If
            db.Close()
            db.Dispose()
        Catch ex As System.Exception
            ' Any failure above ends here as a message, including a missing preview file or a
            ' missing category row. Statements already executed stay in the database.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' --------------------------------------------
    ''' <summary>
    ''' Decreases the mapCategory count in the Category Table of
    ''' the Map Manager Database
    ''' </summary>
    ''' ---------------------------------------------
    Public Sub UpdateCategoryMapCountMapRemoved _
    (ByRef mapCategoryToUpdate As String)
        ' The count is read through the adapter before the connection is opened, then written back
        ' by a separate UPDATE.
        Dim categoryCount As Integer
        'check for category
        Dim db = New SQLiteConnection(
            "Data Source = " & My.Settings.mtDefaultDatabasePath &
            ";Version=3;Pooling=True;Max Pool Size=100;")

        Dim queryCategoryCountSQL As New SQLiteCommand(
            "SELECT * FROM  MapCategories " &
            "WHERE CategoryName = @CategoryName", db)
        queryCategoryCountSQL.Parameters.Add(
            "@CategoryName", DbType.String).Value = mapCategoryToUpdate
        Dim queryAdapter As New SQLiteDataAdapter
        queryAdapter.SelectCommand = queryCategoryCountSQL
        Dim queryDataSet As New DataSet
        '  Fill the DataSet with records returned by the query.
        queryAdapter.Fill(queryDataSet, "MapCategories")

        ' Rows(0) requires the category to exist. A missing name throws here, outside the
        ' SQLiteException handlers below, and the exception passes to the caller. The Object value
        ' is converted to Integer implicitly.
        categoryCount = queryDataSet.Tables("MapCategories").Rows(0)("CategoryMapCount")

        ' For example, a stored 3 is written back as 2.
        categoryCount -= 1
        Dim updateCategoryCountSQL As New SQLiteCommand(
                    "UPDATE MapCategories SET CategoryMapCount = @CategoryMapCount " &
                    "WHERE CategoryName = @CategoryName", db)


        ' The count is bound as DbType.String. The INTEGER affinity of CategoryMapCount stores a
        ' numeric string such as "2" as the integer 2.
        updateCategoryCountSQL.Parameters.Add(
            "@CategoryMapCount", DbType.String).Value = categoryCount
        updateCategoryCountSQL.Parameters.Add(
            "@CategoryName", DbType.String).Value = mapCategoryToUpdate

        Try
            db.Open()
        Catch ex As SQLiteException
            MsgBox(ex.Message)
        End Try

        ' If Open failed, its message has already been shown and the write is skipped.
        If db.State = ConnectionState.Open Then
            Try
                updateCategoryCountSQL.ExecuteNonQuery()
            Catch ex As SQLiteException
                MsgBox(ex.ToString)
            End Try
        End If

        db.Close()
        db.Dispose()
    End Sub
    ''' <summary>
    ''' Inserts a category row only when no row has that name, storing the given description and
    ''' count; AddDocumentToMapManagerDatabase passes 0. An empty name becomes "Uncategorized", and
    ''' because the name is ByRef, that replacement is also written back to the caller's variable.
    ''' </summary>
    Public Sub AddNewCategoryToMapManagerDatabase _
    (ByRef categoryName As String, ByRef categoryDescription As String, ByRef categoryMapCount As Integer)
        Dim queryCategoryExistsSQL As String
        If categoryName.Length < 1 Then
            categoryName = "Uncategorized"
        End If

        Dim db = New SQLiteConnection(
            "Data Source = " & My.Settings.mtDefaultDatabasePath &
            ";Version=3;Pooling=True;Max Pool Size=100;")

        Dim insertSQL As New SQLiteCommand(
                "INSERT INTO MapCategories " &
                "(CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) " &
                "VALUES (@MapCategoryName, @MapCategoryImage, @MapCategoryDescription, @MapCategoryMapCount)", db)


        insertSQL.Parameters.Add(
            "@MapCategoryName", DbType.String).Value = categoryName
        ' Every new category gets the same image, read from the application path. If that file is
        ' missing, this throws before any query runs and no category is added.
        insertSQL.Parameters.Add(
            "@MapCategoryImage", DbType.Binary).Value =
             System.IO.File.ReadAllBytes(MtMVariables.mMAppPath & "Images\Uncategorised.png")
        insertSQL.Parameters.Add(
            "@MapCategoryDescription", DbType.String).Value = categoryDescription
        insertSQL.Parameters.Add(
            "@MapCategoryMapCount", DbType.Int32).Value = categoryMapCount

        'check for category
        queryCategoryExistsSQL = "SELECT * FROM  MapCategories WHERE CategoryName = @CategoryName"


        ' Matches the name exactly. CategoryName is also the table's primary key, so a second row
        ' with the same name could not be stored.
        Dim queryMapManagerSQL As New SQLiteCommand(queryCategoryExistsSQL, db)
        queryMapManagerSQL.Parameters.Add(
            "@CategoryName", DbType.String).Value = categoryName
        Dim queryAdapter As New SQLiteDataAdapter
        queryAdapter.SelectCommand = queryMapManagerSQL
        Dim queryDataSet As New DataSet
        '  Fill the DataSet with records returned by the query.
        queryAdapter.Fill(queryDataSet, "MapCategories")

        Try
            db.Open()
        Catch oleDbEx As OleDbException
            MsgBox(oleDbEx.Message)
        End Try

        If db.State = ConnectionState.Open Then
            ' Inserts only when no row matched, so repeated calls with the same name leave the
            ' existing row and its count untouched.
            If queryDataSet.Tables("MapCategories").Rows.Count <= 0 Then
                'add new category
                insertSQL.ExecuteNonQuery()
            End If
        End If

        db.Close()
        db.Dispose()
    End Sub
    ''' --------------------------------------------
    ''' <summary>
    ''' Increases the mapCategory count in the Category Table of
    ''' the Map Manager Database
    ''' </summary>
    ''' ---------------------------------------------
    Public Sub UpdateCategoryMapCountMapAdded _
    (ByRef mapCategory As String)
        ' Mirrors the removal routine with an increment: the count is read first, raised by one,
        ' and written back by a separate UPDATE.
        Dim categoryCount As Integer
        'check for category
        Dim db = New SQLiteConnection(
            "Data Source = " & My.Settings.mtDefaultDatabasePath &
            ";Version=3;Pooling=True;Max Pool Size=100;")

        Dim queryCategoryCountSQL As New SQLiteCommand(
            "SELECT * FROM  MapCategories " &
            "WHERE CategoryName = @CategoryName", db)
        queryCategoryCountSQL.Parameters.Add(
            "@CategoryName", DbType.String).Value = mapCategory
        Dim queryAdapter As New SQLiteDataAdapter
        queryAdapter.SelectCommand = queryCategoryCountSQL
        Dim queryDataSet As New DataSet
        '  Fill the DataSet with records returned by the query.
        queryAdapter.Fill(queryDataSet, "MapCategories")

        ' Needs an existing row for the category. AddDocumentToMapManagerDatabase creates the
        ' map's own category beforehand, while "All Maps" and the connect category depend on the
        ' rows made when the database is created.
        categoryCount = queryDataSet.Tables("MapCategories").Rows(0)("CategoryMapCount")

        ' For example, a stored 4 is written back as 5.
        categoryCount += 1
        Dim updateCategoryCountSQL As New SQLiteCommand(
                    "UPDATE MapCategories SET CategoryMapCount = @CategoryMapCount " &
                    "WHERE CategoryName = @CategoryName", db)


        ' As in the removal routine, the string-bound count is stored as an integer through the
        ' column's INTEGER affinity.
        updateCategoryCountSQL.Parameters.Add(
            "@CategoryMapCount", DbType.String).Value = categoryCount
        updateCategoryCountSQL.Parameters.Add(
            "@CategoryName", DbType.String).Value = mapCategory

        Try
            db.Open()
        Catch ex As SQLiteException
            MsgBox(ex.Message)
        End Try

        ' If Open failed, its message has already been shown and the count is left unchanged.
        If db.State = ConnectionState.Open Then
            Try
                updateCategoryCountSQL.ExecuteNonQuery()
            Catch ex As SQLiteException
                MsgBox(ex.ToString)
            End Try
        End If

        db.Close()
        db.Dispose()
    End Sub
End Module
End Namespace
