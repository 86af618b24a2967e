' Lets the user pick an image file and store its bytes as the CategoryImage of the MapCategories
' row whose CategoryName equals OldCategoryName, which must be set before Apply is clicked.
' btnImage_Click loads the chosen file to preview it on the button and remembers its path.
' btnApply_Click then reads the file again from that path and writes its raw bytes.
Imports System.IO
Imports System.Data.SQLite

Namespace Forms
Public Class FrmEditCategoryImage
    Dim selectedCategory As String
    Dim EditedCategory As String = ""
    Dim xImg As Image
    Dim xImgPath As String = ""

    Public OldCategoryName As String = ""


    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim DBPath As String = My.Settings.mtDefaultDatabasePath

        Dim connection = New SQLiteConnection("Data Source = " & DBPath & ";Version=3;Pooling=True;Max Pool Size=100;")
        ' An empty path means no image has been picked yet, so Apply writes nothing.
        If xImgPath.Length >= 1 Then
            Dim queryText = "UPDATE MapCategories SET CategoryImage = @CategoryImage WHERE CategoryName = @OldCategoryName"

            Dim command As SQLiteCommand = New SQLiteCommand(queryText, connection)
            ' The original file bytes are stored, not the decoded bitmap, so the saved image keeps
            ' the file's own format.
            command.Parameters.Add("@CategoryImage", DbType.Binary).Value = File.ReadAllBytes(xImgPath)
            command.Parameters.Add("@OldCategoryName", DbType.String).Value = Me.OldCategoryName
            Try
                connection.Open()

            Catch ex As SQLiteException
                MsgBox(ex.Message)
            End Try
            Try
                ' If opening failed, the error was already shown and the update is skipped, but
                ' the Finally block still disposes the command and connection.
                If connection.State = ConnectionState.Open Then
                    command.ExecuteNonQuery()
                End If
            Finally
                command.Dispose()
                connection.Close()
                connection.Dispose()
            End Try
        End If

    End Sub

    Private Sub btnImage_Click(sender As Object, e As EventArgs) Handles btnImage.Click

        Dim ofd As OpenFileDialog = New OpenFileDialog() With {
            .InitialDirectory = My.Settings.mtDefaultImageDirectory,
            .Filter = "Image Files(*.BMP;*.JPG;*.GIF, *.PNG)|*.BMP;*.JPG;*.GIF;*.PNG|All files (*.*)|*.*"
        }


        If ofd.ShowDialog() = DialogResult.OK Then
            Dim newImg As Bitmap = Nothing
            Try
                ' Image.FromFile throws OutOfMemoryException for a file that is not a readable
                ' image, in which case the earlier path and preview stay as they were.
                newImg = CType(Image.FromFile(ofd.FileName, True), Bitmap)
            Catch ex As OutOfMemoryException
                MsgBox(ex.Message)
                ofd.Dispose()
                Return
            End Try
            xImgPath = ofd.FileName
            ' The old image is disposed only after the button shows the new one, so the button
            ' never holds a disposed image.
            Dim oldImg As Image = xImg
            xImg = newImg
            btnImage.Text = ""
            btnImage.BackgroundImage = xImg
            If oldImg IsNot Nothing Then oldImg.Dispose()
            btnImage.BackgroundImageLayout = ImageLayout.Zoom
            btnApply.Enabled = True
        End If
        ofd.Dispose()
    End Sub
End Class
End Namespace
