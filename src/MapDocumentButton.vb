' Represents one stored map as a clickable tile and carries that map's database fields.
' Left-clicking the main button copies those fields into the labels of the shared map manager
' window, and right-clicking either previews or opens the map, depending on the saved mouse-click
' setting. The delete icon asks for confirmation, removes the map's row from the SQLite
' MapCollection table, and lowers the stored map counts of the affected categories. It then asks
' the manager window to rebuild its document view. All windows and the open-document object are
' reached through Connect, so this class keeps no state beyond its own field values.
Imports MAPforMindManager.Forms
Imports System.Data.SQLite
Public Class MapDocumentButton


#Region " Properties - Database Table "

    Private _mapPath As String

    Public Property MapId As String


    Private _mapTitle As String


    Private _mapSubject As String


    Private _mapAuthor As String


    Private _mapEmail As String


    Private _mapManager As String


    Private _mapCompany As String


    Private _mapCategory As String


    Private _mapKeywords As String


    Private _mapComments As String


    ''' <summary>
    ''' Compared with -1 when the map is deleted; only that value also lowers the count of the
    ''' "Mindjet Connect Maps" category.
    ''' </summary>
    Private _mapConnect As Integer


    ''' <summary>
    ''' The four timestamp fields stay at DateTime.MinValue until assigned, and btnMain_MouseDown
    ''' shows "n/a" for that value.
    ''' </summary>
    Private _mapAccessedTime As DateTime

    Private _mapCreatedBy As String


    Private _mapCreatedTime As DateTime


    Private _mapModifiedTime As DateTime


    Private _mapPrintedTime As DateTime


    Private _mapVersion As String


    Private _mapLocation As String


#End Region

#Region " Properties - User Document Button Class "


    Public Property MapAccessedTime() As DateTime
        Get
            Return _mapAccessedTime
        End Get
        Set(ByVal value As DateTime)
            _mapAccessedTime = value
        End Set
    End Property


    Public Property MapCreatedBy() As String
        Get
            Return _mapCreatedBy
        End Get
        Set(ByVal value As String)
            _mapCreatedBy = value
        End Set
    End Property


    Public Property MapCreatedTime() As DateTime
        Get
            Return _mapCreatedTime
        End Get
        Set(ByVal value As DateTime)
            _mapCreatedTime = value
        End Set
    End Property


    Public Property MapModifiedTime() As DateTime
        Get
            Return _mapModifiedTime
        End Get
        Set(ByVal value As DateTime)
            _mapModifiedTime = value
        End Set
    End Property


    Public Property MapPrintedTime() As DateTime
        Get
            Return _mapPrintedTime
        End Get
        Set(ByVal value As DateTime)
            _mapPrintedTime = value
        End Set
    End Property


    Public Property MapVersion() As String
        Get
            Return _mapVersion
        End Get
        Set(ByVal value As String)
            _mapVersion = value
        End Set
    End Property


    Public Property MapLocation() As String
        Get
            Return _mapLocation
        End Get
        Set(ByVal value As String)
            _mapLocation = value
        End Set
    End Property


    Public Property MapPath() As String
        Get
            Return _mapPath
        End Get
        Set(ByVal value As String)
            _mapPath = value
        End Set
    End Property


    Public Property MapTitle() As String
        Get
            Return _mapTitle
        End Get
        Set(ByVal value As String)
            _mapTitle = value
        End Set
    End Property


    Public Property MapSubject() As String
        Get
            Return _mapSubject
        End Get
        Set(ByVal value As String)
            _mapSubject = value
        End Set
    End Property


    Public Property MapAuthor() As String
        Get
            Return _mapAuthor
        End Get
        Set(ByVal value As String)
            _mapAuthor = value
        End Set
    End Property


    Public Property MapEmail() As String
        Get
            Return _mapEmail
        End Get
        Set(ByVal value As String)
            _mapEmail = value
        End Set
    End Property


    Public Property MapManagerX() As String
        Get
            Return _mapManager
        End Get
        Set(ByVal value As String)
            _mapManager = value
        End Set
    End Property


    Public Property MapCompany() As String
        Get
            Return _mapCompany
        End Get
        Set(ByVal value As String)
            _mapCompany = value
        End Set
    End Property


    Public Property MapCategory() As String
        Get
            Return _mapCategory
        End Get
        Set(ByVal value As String)
            _mapCategory = value
        End Set
    End Property


    Public Property MapKeywords() As String
        Get
            Return _mapKeywords
        End Get
        Set(ByVal value As String)
            _mapKeywords = value
        End Set
    End Property


    Public Property MapComments() As String
        Get
            Return _mapComments
        End Get
        Set(ByVal value As String)
            _mapComments = value
        End Set
    End Property

    Public Property MapConnect() As Integer
        Get
            Return _mapConnect
        End Get
        Set(ByVal value As Integer)
            _mapConnect = value
        End Set
    End Property

#End Region

#Region "Document Button Events"

    Private Sub MapDocumentButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click, Label1.Click

    End Sub

    Private Sub pbPreview_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbPreview.MouseEnter
        pbPreview.Image = My.Resources.Preview_Hover
    End Sub

    Private Sub pbPreview_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbPreview.MouseLeave
        pbPreview.Image = My.Resources.Preview
    End Sub

    ''' <summary>
    ''' The image is copied in both branches, so an already visible preview window just swaps its
    ''' picture. A hidden one gets the picture before Show, so it never appears with a stale
    ''' thumbnail.
    ''' </summary>
    Private Sub pbPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPreview.Click
        If Connect.WindowMapPreview.Visible = True Then
            Connect.WindowMapPreview.PictureBox1.Image = btnMain.BackgroundImage
        Else
            Connect.WindowMapPreview.PictureBox1.Image = btnMain.BackgroundImage
            Connect.WindowMapPreview.Show()
        End If
    End Sub

    Private Sub pbOpen_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpen.MouseEnter
        pbOpen.Image = My.Resources.Open_Hover
    End Sub

    Private Sub pbOpen_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpen.MouseLeave
        pbOpen.Image = My.Resources.Open
    End Sub

    ''' <summary>
    ''' A path containing the host string "connect.mindjet.com" goes through openExternalfromPath;
    ''' any other path is passed to Documents.Open, leaving its second argument at the default.
    ''' </summary>
    Private Sub pbOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpen.Click
        If MapPath.Contains("connect.mindjet.com") Then
            Connect.OMapMm.Documents.openExternalfromPath(MapPath, True)
        Else
            Connect.OMapMm.Documents.Open((MapPath), , True)
        End If
    End Sub

    ''' <summary>
    ''' Only the left and right buttons are handled; a middle click or any other button does
    ''' nothing.
    ''' </summary>
    Private Sub btnMain_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnMain.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Every detail label is overwritten on each left click, so no value from a previously
            ' selected map remains on screen.
            Connect.WindowMapManager.lblMpaTitleData.Text = MapTitle
            Connect.WindowMapManager.lblSubjectData.Text = MapSubject
            Connect.WindowMapManager.lblAuthorData.Text = MapAuthor
            Connect.WindowMapManager.llEmailData.Text = MapEmail
            Connect.WindowMapManager.lblManagerData.Text = MapManagerX
            Connect.WindowMapManager.lblCompanyData.Text = MapCompany
            Connect.WindowMapManager.lblCategoryData.Text = MapCategory
            Connect.WindowMapManager.lblKeywordsData.Text = MapKeywords
            Connect.WindowMapManager.lblCommentsData.Text = MapComments
            Connect.WindowMapManager.lblCreatedByData.Text = MapCreatedBy

            ' An unset DateTime is DateTime.MinValue. The check compares the date part with that
            ' value, so it does not depend on the current culture's date format.
            If MapCreatedTime.Date = DateTime.MinValue Then
                Connect.WindowMapManager.lblCreatedData.Text = "n/a"
            Else
                Connect.WindowMapManager.lblCreatedData.Text = MapCreatedTime.ToString
            End If
            If MapAccessedTime.Date = DateTime.MinValue Then
                Connect.WindowMapManager.lblAccessedData.Text = "n/a"
            Else
                Connect.WindowMapManager.lblAccessedData.Text = MapAccessedTime.ToString
            End If
            If MapModifiedTime.Date = DateTime.MinValue Then
                Connect.WindowMapManager.lblModifiedData.Text = "n/a"
            Else
                Connect.WindowMapManager.lblModifiedData.Text = MapModifiedTime.ToString
            End If
            ' Printed time alone is also shown as "n/a" when its text form contains "1970". For
            ' example, a value whose ToString gives "01/01/1970 00:00:00" displays "n/a" even
            ' though it is not MinValue.
            If MapPrintedTime.ToString.Contains("1970") Or MapPrintedTime.Date = DateTime.MinValue Then
                Connect.WindowMapManager.lblPrintedData.Text = "n/a"
            Else
                Connect.WindowMapManager.lblPrintedData.Text = MapPrintedTime.ToString
            End If
            Connect.WindowMapManager.lblVersionData.Text = MapVersion

            Connect.WindowMapManager.llLocationData.Text = MapLocation
        End If
        If e.Button = MouseButtons.Right Then
            ' Any setting value other than "Preview" falls through to opening the map. The two
            ' branches repeat pbPreview_Click and pbOpen_Click, so a change to either behaviour
            ' has to be made in both places.
            If My.Settings.mtDefaultMouseClick = "Preview" Then
                If Connect.WindowMapPreview.Visible = True Then
                    Connect.WindowMapPreview.PictureBox1.Image = btnMain.BackgroundImage
                Else
                    Connect.WindowMapPreview.PictureBox1.Image = btnMain.BackgroundImage
                    Connect.WindowMapPreview.Show()
                End If
            Else
                If MapPath.Contains("connect.mindjet.com") Then
                    Connect.OMapMm.Documents.openExternalfromPath(MapPath, True)
                Else
                    Connect.OMapMm.Documents.Open((MapPath), , True)
                End If

            End If
        End If
    End Sub

    Private Sub pbDelete_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.MouseEnter
        pbDelete.Image = My.Resources.Delete_Hover
    End Sub

    Private Sub pbDelete_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.MouseLeave
        pbDelete.Image = My.Resources.Delete
    End Sub

    ''' <summary>
    ''' Nothing is removed unless the confirmation dialog returns OK; on any other result the dialog
    ''' is closed and disposed, and the method ends.
    ''' </summary>
    Private Sub pbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.Click
        '--------------------------------------------------------------------------------------------------------------------------
        ' First Confirm the delete choice
        '--------------------------------------------------------------------------------------------------------------------------
        Dim dlgConfirmDelete As MAPforMindManager.Forms.MtFrmConfirmationBox = New MAPforMindManager.Forms.MtFrmConfirmationBox()
        dlgConfirmDelete.lblConfirmationText.Text = "Are you sure you wish to remove this map?"
        dlgConfirmDelete.Size = New Size(300, 140)

        If (dlgConfirmDelete.ShowDialog() <> DialogResult.OK) Then
            dlgConfirmDelete.Close()
            dlgConfirmDelete.Dispose()
        Else
            dlgConfirmDelete.Dispose()

            '--------------------------------------------------------------------------------------------------------------------------
            ' Execute the delete confirmed
            '--------------------------------------------------------------------------------------------------------------------------
            Dim _dbDatabase As New SQLiteConnection("Data Source = " + My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
            Dim queryStringMapSelectAll As String = "SELECT * FROM  MapCollection"
            Dim queryStringMapDelete As String = "DELETE FROM MapCollection WHERE MapID = @MapID"
            Dim myCommandMapDelete As New SQLiteCommand(queryStringMapDelete, _dbDatabase)
            myCommandMapDelete.Parameters.Add("@MapID", DbType.String).Value = MapId

            Dim myCommandMapSelect As New SQLiteCommand(queryStringMapSelectAll, _dbDatabase)
            Dim Adapter As New SQLiteDataAdapter

            Adapter.SelectCommand = myCommandMapSelect
            Dim ds As New DataSet
            ' DbDataAdapter.Fill opens and closes a closed connection by itself, so this read
            ' works before the explicit Open below.
            Adapter.Fill(ds, "MapCategories")

            Dim myException As SQLiteException
            ' A failed Open only shows its message; the State check that follows then skips the
            ' delete and every count update.
            Try
                _dbDatabase.Open()
            Catch myException
                MsgBox(myException.Message)
            End Try

            Try
                If _dbDatabase.State = ConnectionState.Open Then
                    ' The row is deleted before the counts are lowered. Each category's count
                    ' drops by one: the map's own category, "All Maps", and the online category
                    ' when MapConnect is -1.
                    myCommandMapDelete.ExecuteNonQuery()
                    ' Each call opens its own connection to the same file while this one is still
                    ' open, which the pooled connection string allows.
                    UpdateCategoryMapCountMapRemoved(MapCategory)
                    UpdateCategoryMapCountMapRemoved("All Maps")

                    If MapConnect = -1 Then
                        UpdateCategoryMapCountMapRemoved("Mindjet Connect Maps")
                    End If

                End If
            Finally
                ' The Finally disposes both commands and closes the connection even if the delete
                ' or an update throws; that exception is not caught here, so the refresh below is
                ' then skipped.
                myCommandMapDelete.Dispose()
                myCommandMapSelect.Dispose()
                _dbDatabase.Close()
                _dbDatabase.Dispose()
            End Try

            ' Rebuilds the manager's tile list for the category currently selected in its combo
            ' box, so this deleted tile disappears from the view.
            Connect.WindowMapManager.PopulateDocumentView(Connect.WindowMapManager.tsCbxCatgegory.Text)

        End If
    End Sub

    ''' <summary>
    ''' Reads the category's current count, subtracts one and writes it back. For example, a stored
    ''' CategoryMapCount of 5 is saved as 4. The category must already have a row, because the code
    ''' reads Rows(0) without checking that a row exists.
    ''' </summary>
    Public Sub UpdateCategoryMapCountMapRemoved(ByRef mapCategoryToUpdate As String)
        Dim intCount As Integer

        Dim _dbDatabase As New SQLiteConnection("Data Source = " + My.Settings.mtDefaultDatabasePath & ";Version=3;Pooling=True;Max Pool Size=100;")
        Dim queryStringMapSelect As String = "SELECT * FROM  MapCategories WHERE CategoryName = @CategoryName"
        Dim myCommandMapSelect As New SQLiteCommand(queryStringMapSelect, _dbDatabase)
        myCommandMapSelect.Parameters.Add("@CategoryName", DbType.String).Value = mapCategoryToUpdate
        Dim Adapter As New SQLiteDataAdapter
        Adapter.SelectCommand = myCommandMapSelect
        Dim ds As New DataSet
        ' The select runs through the adapter before Open, so the read itself opens and closes the
        ' connection.
        Adapter.Fill(ds, "MapCategories")

        intCount = CInt(ds.Tables("MapCategories").Rows(0).Item("CategoryMapCount"))
        intCount -= 1

        Dim queryStringMapUpdate As String = "UPDATE MapCategories SET CategoryMapCount = @CategoryMapCount WHERE CategoryName = @CategoryName"
        Dim myCommandMapUpdate As New SQLiteCommand(queryStringMapUpdate, _dbDatabase)
        myCommandMapUpdate.Parameters.Add("@CategoryMapCount", DbType.String).Value = intCount
        myCommandMapUpdate.Parameters.Add("@CategoryName", DbType.String).Value = mapCategoryToUpdate
        Dim myException As SQLiteException

        Try
            _dbDatabase.Open()
        Catch myException
            MsgBox(myException.Message)
        End Try

        ' The update runs only if Open succeeded; a SQLite error while updating is shown in full
        ' and not rethrown, so the caller goes on to its next category.
        If _dbDatabase.State = ConnectionState.Open Then
            Try
                myCommandMapUpdate.ExecuteNonQuery()
            Catch errReadError As SQLiteException
                MsgBox(errReadError.ToString)
            End Try
        End If

        ' Closed on every path, including after a failed Open or a failed update.
        _dbDatabase.Close()
        _dbDatabase.Dispose()
    End Sub

    Private Sub btnMain_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnMain.MouseHover
        ' The tooltip is set again each time the pointer rests on the main button, so it always
        ' shows the current MapTitle.
        Dim c As Control = CType(sender, System.Windows.Forms.Button)
        ToolTip1.SetToolTip(c, MapTitle)
    End Sub

#End Region


End Class
