' Renames a map category by replacing the name shown in lblCurrentNameData with the typed text in
' every MapCategories row that has that name. The map manager's category list is then reloaded.
Imports System.Data.SQLite


Namespace Forms
Public Class FrmEditCategoryName

    Private Sub txtEditCategoryName_TextChanged(sender As Object, e As EventArgs) Handles txtEditCategoryName.TextChanged
        ' Two or more characters are needed: "A" keeps Apply disabled, "AB" enables it.
        If txtEditCategoryName.Text.Length > 1 Then
            btnApply.Enabled = True
        Else
            btnApply.Enabled = False
        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' The label text is the WHERE key, so if no row has that name the update changes nothing.
        Dim xOldCategoryName As String = lblCurrentNameData.Text
        Dim xNewCategoryName As String = txtEditCategoryName.Text

        Dim connection = New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")


        Dim sql = "UPDATE MapCategories SET CategoryName = @NewCategoryName WHERE CategoryName = @OldCategoryName"
        Dim command As SQLiteCommand = New SQLiteCommand(sql, connection)
        command.Parameters.Add("@NewCategoryName", DbType.String).Value = xNewCategoryName
        command.Parameters.Add("@OldCategoryName", DbType.String).Value = xOldCategoryName

        Try
            Try
                connection.Open()

            Catch ex As SQLiteException
                MsgBox(ex.Message)
            End Try
            If connection.State = ConnectionState.Open Then
                command.ExecuteNonQuery()
            End If
        Finally
            command.Dispose()
            connection.Close()
            connection.Dispose()
        End Try
        ' This runs after the Finally block, so the list is reloaded even when the connection
        ' could not be opened.
        Connect.WindowMapManager.PopulateMapCategories()
    End Sub
End Class
End Namespace
