''' <summary>
''' A control for one map category tile that holds the category's name, description and map count.
''' Clicking the tile, its label or its image selects the category by setting the map manager's
''' category combo box text. Hovering the image shows a tooltip with the name and description.
''' Delete and rename are blocked while the category holds maps. A confirmed delete removes the
''' category's rows from the SQLite MapCategories table and reloads the manager's categories; a
''' changed image also triggers that reload.
''' </summary>
Public Class MapCategoryButton

    ''' <summary>
    ''' Any value above zero blocks both delete and rename; nothing in this class sets it.
    ''' </summary>
    Private _mapCount As Integer
    Public Property MapCount As Integer
        Get
            Return _mapCount
        End Get
        Set(ByVal value As Integer)
            _mapCount = value
        End Set
    End Property
    ''' <summary>
    ''' The category name: it becomes the combo box text, the tooltip's first line and the
    ''' CategoryName key for deletion.
    ''' </summary>
    Private _mapCategoryX As String
    Public Property MapCategoryX As String
        Get
            Return _mapCategoryX
        End Get
        Set(ByVal value As String)
            _mapCategoryX = value
        End Set
    End Property
    Private _mapCategoryDescription As String
    Public Property MapCategoryDescription As String
        Get
            Return _mapCategoryDescription
        End Get
        Set(ByVal value As String)
            _mapCategoryDescription = value
        End Set
    End Property

    ''' <summary>
    ''' The tile and Label1 share this handler, so a click on either selects the category the same
    ''' way as the image button.
    ''' </summary>
    Private Sub MapCategoryButton_Click(sender As Object, e As EventArgs) Handles Me.Click, Label1.Click


        Connect.WindowMapManager.tsCbxCatgegory.Text = MapCategoryX


    End Sub

    Private Sub btnImage_Click(sender As Object, e As EventArgs) Handles btnImage.Click
        Connect.WindowMapManager.tsCbxCatgegory.Text = MapCategoryX
    End Sub

    Private Sub btnImage_MouseHover(sender As Object, e As EventArgs) Handles btnImage.MouseHover
        ' The tooltip shows the name, a blank line, then the description.
        Dim winHandle As Button = CType(sender, Button)
        ToolTip1.SetToolTip(winHandle, MapCategoryX & vbNewLine & vbNewLine & MapCategoryDescription)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Checks run in order: map count, then system categories, then confirmation; each one
        ' disposes its dialog and returns early.
        If Me.MapCount > 0 Then
            Dim frmMessage As New MAPforMindManager.Forms.MtFrmMessagebox
            frmMessage.lblMessageText.Text = "You cannot delete the category while it contains maps." & vbNewLine & vbNewLine & "Remove any maps and try again."
            frmMessage.Size = New Size(300, 140)
            frmMessage.ShowDialog()

            frmMessage.Close()
            frmMessage.Dispose()

            Return

        End If
        ' Only these two exact, case-sensitive names are protected.
        If Me.MapCategoryX = "All Maps" Or Me.MapCategoryX = "Mindjet Connect Maps" Then

            Dim frmMessage As New MAPforMindManager.Forms.MtFrmMessagebox
            frmMessage.lblMessageText.Text = "This is a Map Tracker system category which cannot be deleted."

            frmMessage.Size = New Size(300, 120)
            frmMessage.ShowDialog()

            frmMessage.Close()
            frmMessage.Dispose()

            Return
        End If
        Dim frmConfirm As New MAPforMindManager.Forms.MtFrmConfirmationBox
        frmConfirm.lblConfirmationText.Text = "Are you sure you wish to delete this category?"
        frmConfirm.Size = New Size(300, 140)
        Dim Result = frmConfirm.ShowDialog
        ' Any result other than OK, such as Cancel or closing the window, aborts the delete.
        If Not Result = Windows.Forms.DialogResult.OK Then

            frmConfirm.Close()
            frmConfirm.Dispose()

            Return
        End If
        frmConfirm.Dispose()

        Dim sqlCon As New SQLite.SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")

        Dim DeleteCategory As String = "DELETE FROM MapCategories WHERE CategoryName = @CategoryName"

        Dim sqlCmd_DeleteCategory As New SQLite.SQLiteCommand(DeleteCategory, sqlCon)
        ' The parameter matches the name literally, even with quotes, and every row with that name
        ' is deleted.
        sqlCmd_DeleteCategory.Parameters.Add("@CategoryName", DbType.String).Value = Me.MapCategoryX
        Try

            ' An open failure is shown in a message box and swallowed; the query is then skipped
            ' because the state is not Open.
            sqlCon.Open()
        Catch ex As SQLite.SQLiteException
            MsgBox(ex.Message)
        End Try

        Try
            If sqlCon.State = ConnectionState.Open Then
                sqlCmd_DeleteCategory.ExecuteNonQuery()
            End If
        Finally
            sqlCmd_DeleteCategory.Dispose()
            sqlCon.Close()
            sqlCon.Dispose()
        End Try

        ' Runs after a successful delete and also after a failed open.
        Connect.WindowMapManager.PopulateMapCategories()

    End Sub


#Region "Hover"
    ''' <summary>
    ''' The hover handlers swap each button between its normal and _Hover background images.
    ''' </summary>
    Private Sub btnDelete_MouseEnter(sender As Object, e As EventArgs) Handles btnDelete.MouseEnter
        btnDelete.BackgroundImage = My.Resources.Resources.Delete_Hover
    End Sub

    Private Sub btnDelete_MouseLeave(sender As Object, e As EventArgs) Handles btnDelete.MouseLeave
        btnDelete.BackgroundImage = My.Resources.Resources.Delete
    End Sub

    Private Sub btnText_MouseEnter(sender As Object, e As EventArgs) Handles btnText.MouseEnter
        btnText.BackgroundImage = My.Resources.Resources.Text_Hover
    End Sub

    Private Sub btnText_MouseLeave(sender As Object, e As EventArgs) Handles btnText.MouseLeave
        btnText.BackgroundImage = My.Resources.Resources.Text
    End Sub

    Private Sub btnChangeImage_MouseEnter(sender As Object, e As EventArgs) Handles btnChangeImage.MouseEnter
        btnChangeImage.BackgroundImage = My.Resources.Resources.Image_Hover
    End Sub

    Private Sub btnChangeImage_MouseLeave(sender As Object, e As EventArgs) Handles btnChangeImage.MouseLeave
        btnChangeImage.BackgroundImage = My.Resources.Resources.Image
    End Sub
#End Region

    Private Sub btnText_Click(sender As Object, e As EventArgs) Handles btnText.Click
        ' Renaming uses the same map-count rule as deleting; this handler does not reload the
        ' categories afterwards.
        If Me.MapCount > 0 Then
            Dim frmMessage As New MAPforMindManager.Forms.MtFrmMessagebox
            frmMessage.lblMessageText.Text = "You cannot rename the category while it contains maps." & vbNewLine & vbNewLine & "Remove any maps and try again."
            frmMessage.Size = New Size(300, 140)
            frmMessage.ShowDialog()

            frmMessage.Close()
            frmMessage.Dispose()


            Return
        End If
        Dim Frm As New Forms.FrmEditCategoryName
        Frm.lblCurrentNameData.Text = MapCategoryX
        Frm.ShowDialog()
        Frm.Close()
        Frm.Dispose()
    End Sub

    Private Sub btnChangeImage_Click(sender As Object, e As EventArgs) Handles btnChangeImage.Click
        Dim Frm As New Forms.FrmEditCategoryImage
        ' The editor receives the current image, zoomed and without text, and uses OldCategoryName
        ' to identify which category to change.
        Frm.btnImage.BackgroundImage = btnImage.BackgroundImage
        Frm.btnImage.BackgroundImageLayout = ImageLayout.Zoom
        Frm.btnImage.Text = ""
        Frm.OldCategoryName = Me.MapCategoryX
        Dim Result = Frm.ShowDialog

        ' Only OK reloads the categories; both branches close and dispose the editor.
        If Result = Windows.Forms.DialogResult.OK Then
            Frm.Close()
            Frm.Dispose()
            Connect.WindowMapManager.PopulateMapCategories()
        Else

            Frm.Close()
            Frm.Dispose()
        End If

    End Sub


End Class
