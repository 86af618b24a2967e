' Fills a category drop-down from a SQLite database and lets the user pick a database file and an
' image folder through dialogs. The constructor loads the categories right after the designer
' controls exist. The two button handlers only copy the chosen path into a text box.
Imports System.Data.SQLite
Imports System.IO
Imports MAPforMindManager.Modules

Namespace Forms
Public Class MtFrmSettings

    Public Sub New()
        InitializeComponent()
        PopulateSettingsCategoryComboBox()
    End Sub

    Public Sub PopulateSettingsCategoryComboBox()
        cbxCategoryList.Items.Clear()

        Dim mConn As SQLiteConnection
        ' The file check picks the database: the default path if that file exists, otherwise the
        ' static path.
        Dim mTestFile As New IO.FileInfo(My.Settings.mtDefaultDatabasePath)

        If mTestFile.Exists Then
            mConn = New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
        Else
            mConn = New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePathStatic & ";Version=3;Pooling=True;Max Pool Size=100;")
        End If

        Dim mSql As String = "SELECT * FROM  MapCategories"

        Dim mCmd As New SQLiteCommand(mSql, mConn)
        Dim da As New SQLiteDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = mCmd
        Try
            ' Fill opens and closes the connection by itself. The later Open exists so the State
            ' check below passes. If Fill throws, Open is skipped, the connection stays closed and
            ' the list stays empty.
            da.Fill(ds, "MapCategories")
            mConn.Open()
        Catch ex As System.Data.SQLite.SQLiteException
            MsgBox(ex.Message)
        End Try

        If mConn.State = ConnectionState.Open Then
            If ds.Tables("MapCategories").Rows.Count > 0 Then
                For Each r As DataRow In ds.Tables("MapCategories").Rows
                    cbxCategoryList.Items.Add(r("CategoryName"))
                Next
                ' "All Categories" is added only when at least one row came back. Sorted then puts
                ' it in alphabetical order among the names.
                cbxCategoryList.Items.Add("All Categories") 'add all categories into combo box	
                cbxCategoryList.Sorted = True
            End If
        End If

        mConn.Close()
        mConn.Dispose()

    End Sub

    Private Sub btnChangeDatabasePath_Click(sender As Object, e As EventArgs) Handles btnChangeDatabasePath.Click
        Dim mDialog As New OpenFileDialog
        mDialog.Title = "Select Map Tracker Database"
        mDialog.InitialDirectory = MtMVariables.mMUserAppPath

        If mDialog.ShowDialog = DialogResult.OK Then
            ' A cancelled dialog leaves the existing text unchanged.
            txtDefaultDatabasePathData.Text = mDialog.FileName
        End If
        mDialog.Dispose()
    End Sub

    Private Sub btnChnageImageDirectory_Click(sender As Object, e As EventArgs) Handles btnChnageImageDirectory.Click
        Dim mDialog As New FolderBrowserDialog
        mDialog.Description = "Select default directory for images"
        mDialog.SelectedPath = My.Settings.mtDefaultImageDirectory

        If mDialog.ShowDialog = DialogResult.OK Then
            txtDefaultImageDirectoryData.Text = mDialog.SelectedPath
        End If
        mDialog.Dispose()
    End Sub


End Class
End Namespace
