Imports System.IO
Imports System.Data.SQLite

Namespace Forms
''' <summary>
''' Adds a new category (name, description and an optional image) to the MapCategories table.
''' </summary>
Public Class FrmCreateCategory
    Dim xImgPath As String = ""

    Private Sub txtCategoryName_TextChanged(sender As Object, e As EventArgs) Handles txtCategoryName.TextChanged
        ' Names shorter than two characters keep Apply disabled.
        btnApply.Enabled = txtCategoryName.Text.Trim.Length > 1
    End Sub

    Private Sub btnImage_Click(sender As Object, e As EventArgs) Handles btnImage.Click
        Dim ofd As OpenFileDialog = New OpenFileDialog() With {
            .InitialDirectory = My.Settings.mtDefaultImageDirectory,
            .Filter = "Image Files(*.BMP;*.JPG;*.GIF, *.PNG)|*.BMP;*.JPG;*.GIF;*.PNG|All files (*.*)|*.*"
        }
        If ofd.ShowDialog() = DialogResult.OK Then
            xImgPath = ofd.FileName
            btnImage.Text = ""
            btnImage.BackgroundImage = Image.FromFile(xImgPath, True)
            btnImage.BackgroundImageLayout = ImageLayout.Zoom
        End If
        ofd.Dispose()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim connection = New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
        Dim sql = "INSERT INTO MapCategories (CategoryName, CategoryImage, CategoryDescription, CategoryMapCount) VALUES (@CategoryName, @CategoryImage, @CategoryDescription, @CategoryMapCount)"
        Dim command As SQLiteCommand = New SQLiteCommand(sql, connection)
        command.Parameters.Add("@CategoryName", DbType.String).Value = txtCategoryName.Text.Trim
        ' Without a picked image the column stays null and the manager shows its default image.
        command.Parameters.Add("@CategoryImage", DbType.Binary).Value = If(xImgPath.Length > 0, CObj(File.ReadAllBytes(xImgPath)), DBNull.Value)
        command.Parameters.Add("@CategoryDescription", DbType.String).Value = txtCategoryDescription.Text
        command.Parameters.Add("@CategoryMapCount", DbType.Int32).Value = 0
        Try
            connection.Open()
            command.ExecuteNonQuery()
        Catch ex As SQLiteException
            ' An existing name breaks the primary key; the form stays open for another name.
            MsgBox(ex.Message)
            Me.DialogResult = DialogResult.None
        End Try
        connection.Close()
        connection.Dispose()
    End Sub
End Class
End Namespace
