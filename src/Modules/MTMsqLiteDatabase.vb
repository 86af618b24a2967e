' Creates and maintains the SQLite database that catalogs maps. createDatabase builds a fresh file
' with the MapCategories and MapCollection tables and seeds three fixed categories, each with an
' image read from the application folder. vacuumDatabase compacts the database named in the
' settings, but only when no pooled connections to it remain.
Imports System.Data.SQLite
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.IO
Imports MAPforMindManager.Forms

Namespace Modules
Module MtMsqLiteDatabase

    Public Sub createDatabase(ByVal dBasePath As String)

        Try
            ' CreateFile makes a new empty file and replaces any file already at the path; if it
            ' fails, the message is shown and the method still goes on to open the path.
            SQLiteConnection.CreateFile(dBasePath)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Pooling keeps closed connections alive for reuse, and vacuumDatabase uses the same pool
        ' settings when it checks PoolCount.
        Using sqliteCon As New SQLiteConnection("Data Source = " & dBasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
            sqliteCon.Open()

            'Create database Vacuum Statement
            Using sqliteSetVacuum As New SQLiteCommand
                sqliteSetVacuum.Connection = sqliteCon
                sqliteSetVacuum.CommandText = "PRAGMA auto_vacuum = 1;"
                sqliteSetVacuum.ExecuteNonQuery()
            End Using

            Using sqlStatement As New SQLiteCommand
                sqlStatement.Connection = sqliteCon
                ' CategoryName is the primary key, so each seeded name can be inserted only once;
                ' a second insert with the same name fails on the constraint.
                sqlStatement.CommandText = "CREATE TABLE MapCategories(CategoryName VARCHAR(50) PRIMARY KEY ASC, CategoryImage BLOB, CategoryDescription VARCHAR(255), CategoryMapCount INTEGER DEFAULT 0 NOT NULL)"
                sqlStatement.ExecuteNonQuery()
            End Using

            Using sqlStatement As New SQLiteCommand
                sqlStatement.Connection = sqliteCon
                ' Dates are kept in text columns, and every map row needs a MapID that is present
                ' and unique.
                sqlStatement.CommandText = "CREATE TABLE MapCollection(MapID VARCHAR(24) UNIQUE NOT NULL, " & _
                                    "MapTitle VARCHAR(255), MapSubject VARCHAR(64), MapAuthor VARCHAR(64), MapEmail VARCHAR(128), " & _
                                    "MapManager VARCHAR(64), MapCompany VARCHAR(64), MapCategory VARCHAR(64), MapKeywords VARCHAR(64)," & _
                                    "MapComments VARCHAR(192), MapPath TEXT, MapImage BLOB, MapConnect INTEGER DEFAULT 0, MapAccessedTime VARCHAR(50), MapCreatedBy VARCHAR(128), " & _
                                    "MapCreatedTime VARCHAR(50), MapModifiedTime VARCHAR(50), MapPrintedTime VARCHAR(50), " & _
                                    "MapVersion VARCHAR(10), MapLocation TEXT) "
                sqlStatement.ExecuteNonQuery()
            End Using

            ' Each seed row uses its own command, because adding the same parameter names again to
            ' one command would leave duplicate parameters.
            Using sqlStatement As New SQLiteCommand
                sqlStatement.Connection = sqliteCon
                sqlStatement.CommandText = "INSERT INTO MapCategories (CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"

                With sqlStatement
                    .Parameters.Add("@CategoryName", DbType.String).Value = "Uncategorized"
                    ' mMAppPath is joined directly to the relative path, so it must end with a
                    ' separator; a missing image makes ReadAllBytes throw out of the method, and
                    ' the row is not inserted.
                    .Parameters.Add("@CategoryImage", DbType.Binary).Value = File.ReadAllBytes(mMAppPath & "Resources\Images\Uncategorised.png")
                    .Parameters.Add("@CategoryDescription", DbType.String).Value = "All uncategorized map listed in the database."
                    .Parameters.Add("@CategoryMapCount", DbType.Int32).Value = 0
                    sqlStatement.ExecuteNonQuery()
                End With
            End Using

            Using sqlStatement As New SQLiteCommand
                sqlStatement.Connection = sqliteCon
                sqlStatement.CommandText = "INSERT INTO MapCategories (CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"

                With sqlStatement
                    .Parameters.Add("@CategoryName", DbType.String).Value = "All Maps"
                    .Parameters.Add("@CategoryImage", DbType.Binary).Value = File.ReadAllBytes(mMAppPath & "Resources\Images\All_Maps.png")
                    .Parameters.Add("@CategoryDescription", DbType.String).Value = "All maps listed in the database."
                    .Parameters.Add("@CategoryMapCount", DbType.Int32).Value = 0
                    sqlStatement.ExecuteNonQuery()
                End With
            End Using

            Using sqlStatement As New SQLiteCommand
                sqlStatement.Connection = sqliteCon
                sqlStatement.CommandText = "INSERT INTO MapCategories (CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"

                With sqlStatement
                    .Parameters.Add("@CategoryName", DbType.String).Value = "Mindjet Connect Maps"
                    .Parameters.Add("@CategoryImage", DbType.Binary).Value = File.ReadAllBytes(mMAppPath & "Resources\Images\Mindjet_Connect_Maps.png")
                    .Parameters.Add("@CategoryDescription", DbType.String).Value = "All Mindjet Connect maps listed in the database."
                    .Parameters.Add("@CategoryMapCount", DbType.Int32).Value = 0
                    sqlStatement.ExecuteNonQuery()
                End With
            End Using

            sqliteCon.Close()
        End Using

    End Sub

    Public Sub vacuumDatabase()

        Using sqliteCon As New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
            sqliteCon.Open()
            SQLiteConnection.ClearPool(sqliteCon)

            ' Idle pooled connections are cleared first, so VACUUM runs unless PoolCount still
            ' reports connections for this file; then the user is asked to retry and nothing changes.
            If sqliteCon.PoolCount = 0 Then

                Using sqlstatement As New SQLiteCommand
                    sqlstatement.Connection = sqliteCon
                    ' VACUUM rebuilds the whole database file, so it can take a while on a large
                    ' database.
                    sqlstatement.CommandText = "VACUUM;"
                    sqlstatement.ExecuteNonQuery()
                End Using

                sqliteCon.Close()
            Else
                Dim messageBox As New MtFrmMessagebox
                messageBox.lblMessageText.Text = "There are currently open connections on the database. Please try again later."

                ' The dialog result does not matter, because both branches close and dispose the
                ' message form.
                If messageBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                    messageBox.Close()
                    messageBox.Dispose()
                Else
                    messageBox.Close()
                    messageBox.Dispose()
                End If

                sqliteCon.Close()

            End If
        End Using

    End Sub

End Module
End Namespace
