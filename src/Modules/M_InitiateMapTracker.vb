Imports System.Data.SQLite
Imports System.IO
Imports MAPforMindManager.Forms
Namespace Modules
''' <summary>
''' On add-in load this module fills in settings and creates the catalog file when neither known
''' database file nor the configured one exists.
''' </summary>
Module M_InitiateMapTracker

    'Start off by setting up the some file infos to store paths
    Private fi_MapTrackerDataBaseFileOld As FileInfo = _
        New FileInfo(Environment.GetFolderPath( _
        Environment.SpecialFolder.LocalApplicationData) _
                     & "\Northwind Traders\Map Tracker\MMDB\defaultMmDbase.s3db")

    ''' <summary>
    ''' This is the same location that S_InitiateSettings writes as the default database path, so a
    ''' catalog created there counts as installed on the next load.
    ''' </summary>
    Private fi_MapTrackerDataBaseFileNew As FileInfo = _
    New FileInfo(Environment.GetFolderPath( _
        Environment.SpecialFolder.MyDocuments) _
                 & "\Contoso\MAP\Map Tracker\MMDB\defaultMmDbase.s3db")

    Public Sub S_InitiateSettings() 'This is used during the add-in load routine
        'Just check if key settings have been initiated yet and init if necessary
        'First check if an installation date is applied
        If My.Settings.mtInstallDate.ToString = String.Empty Then
            My.Settings.mtInstallDate = DateTime.UtcNow.ToString("u")
        End If

        'Now check the default database path
        If My.Settings.mtDefaultDatabasePath.Length < 5 Then

            Dim dbPath As String
            ' Use the personal folder for Windows7
            dbPath = Environment.GetFolderPath( _
                Environment.SpecialFolder.MyDocuments) _
                    & "\Contoso\MAP\Map Tracker\MMDB\defaultMmDbase.s3db"

            My.Settings.mtDefaultDatabasePath = dbPath
            My.Settings.mtDefaultDatabasePathStatic = dbPath
        End If

        'Set up the storage for the map category images
        Dim imgPath As String = MtMVariables.mMAppPath & "Resources\Category Images\"

        My.Settings.mtDefaultImageDirectory = imgPath
        My.Settings.mtDefaultImageDirectoryStatic = imgPath


        'Next check the database connection string
        My.Settings.mtDatabaseConnectionString = ""

        ' These defaults are written on every load, so any other value saved for them does not
        ' last past the next start. AssignDocumentVariables relies on mtDefaultCategory.
        My.Settings.mtDefaultCategory = "Uncategorized"
        My.Settings.mtDefaultMouseClick = "Preview"
        My.Settings.mtMapConfirmations = True

        My.Settings.Save()


        'Check if MapTracker is Installed
        If F_MapTrackerIsInstalled() OrElse File.Exists(My.Settings.mtDefaultDatabasePath) Then

            'Initiate the database as established pre 4.1 international through to 1.3
        ElseIf F_MapTrackerIsInstalled() = True Then

        Else

            ' The database is created only when neither known file nor the configured one
            ' exists; an existing catalog is never replaced here.
            Try
                S_CreateDatabase(My.Settings.mtDefaultDatabasePath)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    Public Sub S_CreateDatabase(ByVal dBasePath As String)
        'Create a new database
        Try
            SQLiteConnection.CreateFile(dBasePath)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

        Dim db As SQLiteConnection

        db = New SQLiteConnection( _
                "Data Source = " & dBasePath & ";Version=3;Pooling=True;Max Pool Size=100;")

        db.Open()
        Try
            'Before creating any tables we need to set the auto vacuum to allow a long term database
            Using cmdAutoVacuum As SQLiteCommand = New SQLiteCommand()
                cmdAutoVacuum.Connection = _
                    db
                ' SQLite only accepts a change to auto_vacuum on a database with no tables yet. A
                ' value of 1 gives full mode, which returns freed pages to the file on each commit.
                cmdAutoVacuum.CommandText = _
                    "PRAGMA auto_vacuum = 1;"
                cmdAutoVacuum.ExecuteNonQuery()
            End Using
            'Create the table for the categories followed by the maps
            Using cmdCreateCategoryTable As SQLiteCommand = New SQLiteCommand()
                cmdCreateCategoryTable.Connection = _
                    db
                ' CategoryName is the primary key, so inserting a duplicate name fails;
                ' AddNewCategoryToMapManagerDatabase checks for the name before inserting.
                cmdCreateCategoryTable.CommandText = _
                    "CREATE TABLE MapCategories(" & _
                    "CategoryName VARCHAR(50) PRIMARY KEY ASC, CategoryImage BLOB, CategoryDescription VARCHAR(255), CategoryMapCount INTEGER DEFAULT 0 NOT NULL)"
                cmdCreateCategoryTable.ExecuteNonQuery()
            End Using

            Using cmdCreateMapCollectionTable As SQLiteCommand = New SQLiteCommand()
                cmdCreateMapCollectionTable.Connection = _
                    db
                ' MapPath has no unique constraint; one row per path is kept only by the lookup in the
                ' catalog module. The date and version columns are text.
                cmdCreateMapCollectionTable.CommandText = _
                    "CREATE TABLE MapCollection(" & _
                    "MapID VARCHAR(24) UNIQUE NOT NULL, " & _
                    "MapTitle VARCHAR(255), " & _
                    "MapSubject VARCHAR(64), " & _
                    "MapAuthor VARCHAR(64), " & _
                    "MapEmail VARCHAR(128), " & _
                    "MapManager VARCHAR(64), " & _
                    "MapCompany VARCHAR(64), " & _
                    "MapCategory VARCHAR(64), " & _
                    "MapKeywords VARCHAR(64)," & _
                    "MapComments VARCHAR(192), " & _
                    "MapPath TEXT, " & _
                    "MapImage BLOB, " & _
                    "MapConnect INTEGER DEFAULT 0, " & _
                    "MapAccessedTime VARCHAR(50), " & _
                    "MapCreatedBy VARCHAR(128), " & _
                    "MapCreatedTime VARCHAR(50), " & _
                    "MapModifiedTime VARCHAR(50), " & _
                    "MapPrintedTime VARCHAR(50), " & _
                    "MapVersion VARCHAR(10), " & _
                    "MapLocation TEXT) "
                cmdCreateMapCollectionTable.ExecuteNonQuery()
            End Using
            'Now we need to set up some default categories
            'First up we'll sort out the "Uncategorized" option. 
            Using cmdInsertSqlDefault As SQLiteCommand = New SQLiteCommand()
                cmdInsertSqlDefault.Connection = _
                    db
                cmdInsertSqlDefault.CommandText = _
                    "INSERT INTO MapCategories " & _
                    "(CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) " & _
                    "VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"

                With _
                        cmdInsertSqlDefault
                    .Parameters.Add( _
                        "@CategoryName", DbType.String).Value = "Uncategorized"
                    ' A missing image file throws here, leaving the later default categories
                    ' uninserted, and the exception reaches the message box in S_InitiateSettings.
                    .Parameters.Add( _
                        "@CategoryImage", DbType.Binary).Value = _
                         System.IO.File.ReadAllBytes(MtMVariables.mMAppPath & "Resources\Images\Uncategorised.png")
                    .Parameters.Add( _
                        "@CategoryDescription", DbType.String).Value = "All uncategorized map listed in the database."
                    .Parameters.Add( _
                        "@CategoryMapCount", DbType.Int32).Value = 0
                End With

                cmdInsertSqlDefault.ExecuteNonQuery()

            End Using
            'Secondly we'll put in the "All Maps" option
            Using cmdInsertSqlAll As SQLiteCommand = New SQLiteCommand()
                cmdInsertSqlAll.Connection = _
                    db
                cmdInsertSqlAll.CommandText = _
                    "INSERT INTO MapCategories " & _
                    "(CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) " & _
                    "VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"

                With _
                        cmdInsertSqlAll
                    .Parameters.Add( _
                        "@CategoryName", DbType.String).Value = "All Maps"
                    .Parameters.Add( _
                        "@CategoryImage", DbType.Binary).Value = _
                         System.IO.File.ReadAllBytes(MtMVariables.mMAppPath & "Resources\Images\All_Maps.png")
                    .Parameters.Add( _
                        "@CategoryDescription", DbType.String).Value = "All maps listed in the database."
                    .Parameters.Add( _
                        "@CategoryMapCount", DbType.Int32).Value = 0
                End With

                cmdInsertSqlAll.ExecuteNonQuery()
            End Using
            'Thirdly we'll put in the Connect Maps option
            Using cmdInsertSqlMjService As SQLiteCommand = New SQLiteCommand()
                cmdInsertSqlMjService.Connection = _
                    db
                cmdInsertSqlMjService.CommandText = _
                    "INSERT INTO MapCategories " & _
                    "(CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) " & _
                    "VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"

                With _
                        cmdInsertSqlMjService
                    .Parameters.Add( _
                        "@CategoryName", DbType.String).Value = "Mindjet Connect Maps"
                    .Parameters.Add( _
                        "@CategoryImage", DbType.Binary).Value = _
                         System.IO.File.ReadAllBytes(MtMVariables.mMAppPath & "Resources\Images\Mindjet_Connect_Maps.png")
                    .Parameters.Add( _
                        "@CategoryDescription", DbType.String).Value = _
                            "All Mindjet Connect maps listed in the database."
                    .Parameters.Add( _
                        "@CategoryMapCount", DbType.Int32).Value = 0
                End With

                cmdInsertSqlMjService.ExecuteNonQuery()
            End Using
        Finally
            db.Close()
        End Try
    End Sub
    Public Sub S_VacuumDatabase()
        Dim db As SQLiteConnection
        db = New SQLiteConnection("Data Source = " _
                            & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")

        db.Open()

        ' VACUUM runs only when the connection reports a pool count of zero; otherwise the user is
        ' asked to try again.
        If db.PoolCount = 0 Then
            Using cmdVacuum As SQLiteCommand = New SQLiteCommand()
                cmdVacuum.Connection = db
                cmdVacuum.CommandText = "VACUUM;"
                cmdVacuum.ExecuteNonQuery()
            End Using
            db.Close()
        Else
            Dim msgFrm As New MtFrmMessagebox
            msgFrm.lblMessageText.Text = "There are currently open connections on the database. Please try again later."
            If msgFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                msgFrm.Close()
                msgFrm.Dispose()
            Else
                msgFrm.Close()
                msgFrm.Dispose()
            End If
            db.Close()
        End If
    End Sub
    ''' <summary>
    ''' Either the older or the current database file counts as an installation.
    ''' </summary>
    Public Function F_MapTrackerIsInstalled() As Boolean
        Dim trackerIsInstalled As Boolean = False

        'Check for legacy database (versions pre-4.1 international through to 1.3)
        If fi_MapTrackerDataBaseFileOld.Exists Then
            trackerIsInstalled = True
            'check for current database (v4 - present)
        ElseIf fi_MapTrackerDataBaseFileNew.Exists Then
            trackerIsInstalled = True
            'Map Tracker really isn't installed
        Else
            trackerIsInstalled = False
        End If
        'return result
        Return trackerIsInstalled
    End Function

End Module
End Namespace
