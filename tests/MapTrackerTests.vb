Imports System.Data.SQLite
Imports MAPforMindManager.Events
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Modules

''' <summary>
''' Each test drives the map tracker through its commands and forms and checks the SQLite catalogue
''' the settings point at.
''' </summary>
Public Class MapTrackerTests
    Inherits HostTest
    ''' <summary>
    ''' A six-character suffix from a fresh GUID for each test instance. Category and file names
    ''' carry it because the database outlives single tests, which is also why counts are compared
    ''' with values read before the action.
    ''' </summary>
    Private ReadOnly U As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New()
        ' Directories are checked and the tracker settings initialised before any test; the start
        ' test then expects the database file to exist. Automatic mode is switched off so that
        ' saves raise no properties form unless a test turns it on.
        Call New Connect().CheckRequiredDirectoriesExist()
        M_InitiateMapTracker.S_InitiateSettings()
        Settings.mtMapManagerEnabled = False
    End Sub

    Private Shared Function Rows(sql As String, ParamArray args() As Object) As DataRow()
        ' Opens a new connection for each query and binds args by position to @p0, @p1 and so on.
        ' A query that matches nothing returns an empty array.
        Using c As New SQLiteConnection("Data Source=" & Settings.mtDefaultDatabasePath & ";Version=3;"), cmd As New SQLiteCommand(sql, c), a As New SQLiteDataAdapter(cmd)
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Dim t As New DataTable
            a.Fill(t)
            Return t.Select()
        End Using
    End Function
    Private Shared Function MapRows(doc As Document) As DataRow()
        Return Rows("SELECT * FROM MapCollection WHERE MapPath = @p0", doc.FullName)
    End Function
    Private Shared Function Count(cat As String) As Integer
        ' Single throws unless exactly one row exists for the category.
        Return CInt(Rows("SELECT CategoryMapCount FROM MapCategories WHERE CategoryName = @p0", cat).Single()(0))
    End Function
    Private Sub AddByCommand(category As String, Optional keywords As String = "")
        ' The reply is queued before the click, because the properties form is shown modally
        ' during it.
        Answer(Of MtFrmMapProperties)(Sub(f)
                                          f.mapPropertiesCbxCategory.Text = category
                                          f.txtKeywords.Text = keywords
                                          f.btnOK.PerformClick()
                                      End Sub)
        ' A new Command is put in the field on each call before clicking it.
        Connect._cMtAddCurrentMapToMapManager = New Command()
        Connect._cMtAddCurrentMapToMapManager.DoClick()
    End Sub
    Private Function OpenManager() As FrmMapManager
        Connect.CMtOpenCloseMapManager = New Command()
        Connect.CMtOpenCloseMapManager.DoClick()
        Return Connect.WindowMapManager
    End Function
    Private Shared Function Tiles(Of T As Windows.Forms.Control)(m As FrmMapManager) As List(Of T)
        ' Counts only the direct children of panelMain, the tiles the manager shows.
        Return m.panelMain.Controls.OfType(Of T)().ToList()
    End Function

    <Fact>
    Public Sub StartCreatesTheDatabaseWithTheSeedCategoriesFromTheInstallFolder()
        Assert.True(File.Exists(Settings.mtDefaultDatabasePath))
        ' Each entry reads "category name|image file stem".
        For Each c In {"Uncategorized|Uncategorised", "All Maps|All_Maps", "Mindjet Connect Maps|Mindjet_Connect_Maps"}
            Dim p = c.Split("|"c)
            ' The seeded image must be byte for byte the PNG file from the install folder.
            Assert.Equal(File.ReadAllBytes(Connect.str_MapAppPath & "Resources\Images\" & p(1) & ".png"), Rows("SELECT CategoryImage FROM MapCategories WHERE CategoryName = @p0", p(0)).Single()(0))
        Next
    End Sub

    <Fact>
    Public Sub AddCommandWritesThePropertiesAndCataloguesTheMap()
        Dim doc = OpenMap("<map subject=""Plans""><topic text=""Budget map""/></map>", "Budget" & U & ".mmap")
        ' The All Maps count is read first so that the check stays relative to rows left by other
        ' tests.
        Dim all = Count("All Maps"), shown As MtFrmMapProperties = Nothing
        Answer(Of MtFrmMapProperties)(Sub(f)
                                          shown = f
                                          Assert.Equal("Budget map", f.txtMapTitle.Text)
                                          Assert.Equal("Plans", f.txtSubject.Text)
                                          Assert.Equal("Uncategorized", f.mapPropertiesCbxCategory.Text)
                                          ' The form is prefilled from the map (topic text as
                                          ' title, map subject, Uncategorized as default category)
                                          ' and does not offer All Maps as a choice.
                                          Assert.DoesNotContain("All Maps", f.mapPropertiesCbxCategory.Items.Cast(Of String))
                                          f.mapPropertiesCbxCategory.Text = "Finance" & U
                                          f.txtKeywords.Text = "money; q3"
                                          f.btnOK.PerformClick()
                                      End Sub)
        Connect._cMtAddCurrentMapToMapManager = New Command()
        Connect._cMtAddCurrentMapToMapManager.DoClick()
        Assert.NotNull(shown)
        Dim r = MapRows(doc).Single()
        ' MapTitle is stored as the file name, not the central topic text shown in the form.
        Assert.Equal({"Finance" & U, "money; q3", "Plans", "Budget" & U & ".mmap"}, {r("MapCategory"), r("MapKeywords"), r("MapSubject"), r("MapTitle")})
        Assert.Equal(&H89, CType(r("MapImage"), Byte())(0))
        Assert.Equal(1, Count("Finance" & U))
        Assert.Equal(all + 1, Count("All Maps"))
        ' The chosen category is also written into the saved map file.
        Assert.Contains("category=""Finance" & U & """", File.ReadAllText(doc.FullName))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AddingTheSameMapAgainUpdatesItsRowAndMovesTheCategoryCount()
        Dim doc = OpenMap("<map><topic text=""Plan""/></map>")
        AddByCommand("Old" & U)
        Dim all = Count("All Maps")
        AddByCommand("New" & U)
        Assert.Equal("New" & U, MapRows(doc).Single()("MapCategory"))
        ' Worked case: re-adding updates the existing row, so Old drops from 1 to 0, New rises
        ' from 0 to 1 and All Maps keeps its earlier count.
        Assert.Equal({0, 1, all}, {Count("Old" & U), Count("New" & U), Count("All Maps")})
    End Sub

    <Fact>
    Public Sub CancellingThePropertiesLeavesMapAndDatabaseAlone()
        Dim doc = OpenMap("<map subject=""S""><topic text=""Plan""/></map>")
        Answer(Of MtFrmMapProperties)(Sub(f)
                                          f.txtSubject.Text = "changed"
                                          f.btnCancel.PerformClick()
                                      End Sub)
        Connect._cMtAddCurrentMapToMapManager = New Command()
        Connect._cMtAddCurrentMapToMapManager.DoClick()
        Assert.Empty(MapRows(doc))
        ' Cancelling discards the subject typed into the form.
        Assert.Equal("S", doc.Properties.Subject)
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, 1)>
    <InlineData(DialogResult.No, 0)>
    Public Sub ReadOnlyMapIsAddedOnlyWithItsCurrentPropertiesAfterAYes(reply As DialogResult, rowsAfter As Integer)
        Dim doc = OpenMap("<map subject=""Fixed""><topic text=""Plan""/></map>")
        ' Read-only map: the subject box is disabled, a "Read-only" message is shown, and
        ' MessageAnswer supplies the reply to it.
        doc.IsReadOnly = True
        MessageAnswer = reply
        Answer(Of MtFrmMapProperties)(Sub(f)
                                          Assert.False(f.txtSubject.Enabled)
                                          f.txtSubject.Text = "changed"
                                          f.btnOK.PerformClick()
                                      End Sub)
        Connect._cMtAddCurrentMapToMapManager = New Command()
        Connect._cMtAddCurrentMapToMapManager.DoClick()
        Assert.Contains("Read-only", Messages.Single())
        Assert.Equal(rowsAfter, MapRows(doc).Length)
        Assert.Equal("Fixed", doc.Properties.Subject)
        ' After Yes the row keeps the map's current subject, not the typed one, and records the
        ' folder with a trailing separator as its location.
        If rowsAfter = 1 Then Assert.Equal({"Fixed", Folder & Path.DirectorySeparatorChar}, {MapRows(doc).Single()("MapSubject"), MapRows(doc).Single()("MapLocation")})
    End Sub

    <Fact>
    Public Sub AutoModeOffersANewMapOnSaveAndStopsWhenToggledOff()
        Connect._cMtAutoToggle = New Command()
        ' Switching automatic mode on means saving a new map raises the properties form, prefilled
        ' with the central topic text.
        Connect._cMtAutoToggle.DoClick()
        Assert.True(Settings.mtMapManagerEnabled)
        Dim doc = Host.Documents.Add()
        doc.CentralTopic.Text = "Trip"
        Answer(Of MtFrmMapProperties)(Sub(f)
                                          Assert.Equal("Trip", f.txtMapTitle.Text)
                                          f.mapPropertiesCbxCategory.Text = "Travel" & U
                                          f.btnOK.PerformClick()
                                      End Sub)
        doc.SaveAs(Path.Combine(Folder, "Trip.mmap"))
        Assert.Equal("Travel" & U, MapRows(doc).Single()("MapCategory"))
        doc.Properties.Keywords = "later"
        doc.Save()
        ' A later save updates the row's keywords without showing the form again.
        Assert.Equal("later", MapRows(doc).Single()("MapKeywords"))
        Connect._cMtAutoToggle.DoClick()
        Dim other = Host.Documents.Add()
        other.SaveAs(Path.Combine(Folder, "Other.mmap"))
        Assert.False(Settings.mtMapManagerEnabled)
        ' After toggling off, saving another map adds no row.
        Assert.Empty(MapRows(other))
        Assert.Empty(Messages)
    End Sub

    <Theory>
    <InlineData(True, 1)>
    <InlineData(False, 0)>
    Public Sub AutoModeAsksBeforeAddingAnOpenedMap(yes As Boolean, rowsAfter As Integer)
        Dim file = WriteFile("Opened.mmap", "<map category=""Docs" & U & """><topic text=""Opened""/></map>")
        Connect._cMtAutoToggle = New Command()
        Connect._cMtAutoToggle.DoClick()
        ' Automatic mode answers an opened map with a confirmation box; Yes adds one row and No
        ' adds none. The mode is switched off again before the check.
        Answer(Of MtFrmConfirmationBox)(Sub(f) CType(If(yes, f.btnYes, f.btnNo), Button).PerformClick())
        Dim doc = Host.Documents.Open(file)
        Connect._cMtAutoToggle.DoClick()
        Assert.Equal(rowsAfter, MapRows(doc).Length)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ManagerListsMapsByCategoryAndFindsOneByKeyword()
        OpenMap("<map><topic text=""One""/></map>", "One.mmap")
        AddByCommand("Work" & U, "alpha" & U)
        OpenMap("<map><topic text=""Two""/></map>", "Two.mmap")
        AddByCommand("Work" & U, "beta" & U)
        Dim m = OpenManager()
        Assert.True(m.Visible)
        Dim tile = Tiles(Of MapCategoryButton)(m).Single(Function(t) t.MapCategoryX = "Work" & U)
        ' Both maps share one category, so its tile shows 2. Clicking the tile's image lists their
        ' document tiles, each with an enabled open button.
        Assert.Equal("2", tile.lblMapCount.Text)
        tile.btnImage.PerformClick()
        Assert.Equal({"One.mmap", "Two.mmap"}, Tiles(Of MapDocumentButton)(m).Select(Function(b) b.MapTitle).OrderBy(Function(s) s))
        Assert.True(Tiles(Of MapDocumentButton)(m).All(Function(b) b.pbOpen.Enabled))
        ' "BETA" still finds the map saved with "beta" keywords, so the keyword search ignores
        ' case.
        m.txtKeywordsData.Text = "BETA" & U
        m.tsBtnKeywordSearch.PerformClick()
        Assert.Equal("Two.mmap", Tiles(Of MapDocumentButton)(m).Single().MapTitle)
        ' Opening the manager again returns the same window rather than a new one.
        Assert.Same(m, OpenManager())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ManagerCreatesAndRenamesACategory()
        Dim m = OpenManager()
        Answer(Of FrmCreateCategory)(Sub(f)
                                         f.txtCategoryName.Text = "Ideas" & U
                                         f.txtCategoryDescription.Text = "loose ends"
                                         f.btnApply.PerformClick()
                                     End Sub)
        ' ToolStripButton1 opens the create-category form answered above, and the new category
        ' shows in the database and the category list.
        m.ToolStripButton1.PerformClick()
        Assert.Equal("loose ends", Rows("SELECT CategoryDescription FROM MapCategories WHERE CategoryName = @p0", "Ideas" & U).Single()(0))
        Assert.Contains("Ideas" & U, m.tsCbxCatgegory.Items.Cast(Of String))
        Answer(Of FrmEditCategoryName)(Sub(f)
                                           f.txtEditCategoryName.Text = "Plans" & U
                                           f.btnApply.PerformClick()
                                       End Sub)
        ' Clicking a category tile's text opens the rename form. The old name then disappears from
        ' the database and the new name gets a row and a tile.
        Tiles(Of MapCategoryButton)(m).Single(Function(t) t.MapCategoryX = "Ideas" & U).btnText.PerformClick()
        Assert.Empty(Rows("SELECT * FROM MapCategories WHERE CategoryName = @p0", "Ideas" & U))
        Assert.Single(Rows("SELECT * FROM MapCategories WHERE CategoryName = @p0", "Plans" & U))
        Assert.Contains(Tiles(Of MapCategoryButton)(m), Function(t) t.MapCategoryX = "Plans" & U)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub CategoryRulesRefuseADuplicateNameAndRenamingACategoryWithMaps()
        OpenMap("<map><topic text=""Kept""/></map>")
        AddByCommand("Full" & U)
        Dim m = OpenManager()
        Dim stayed As DialogResult = DialogResult.OK
        Answer(Of FrmCreateCategory)(Sub(f)
                                         f.txtCategoryName.Text = "Full" & U
                                         ' BeginInvoke defers the clicks until the modal dialog is
                                         ' running, so Apply can be observed while the form stays
                                         ' open and Cancel can then close it.
                                         f.BeginInvoke(Sub()
                                                           f.btnApply.PerformClick()
                                                           stayed = f.DialogResult
                                                           f.btnCancel.PerformClick()
                                                       End Sub)
                                     End Sub)
        m.ToolStripButton1.PerformClick()
        ' A duplicate name leaves DialogResult at None, so the form stays open, and the database's
        ' constraint message is reported.
        Assert.Equal(DialogResult.None, stayed)
        Assert.Contains("constraint", Messages.Single())
        Dim said = ""
        Answer(Of MtFrmMessagebox)(Sub(f)
                                       said = f.lblMessageText.Text
                                       f.btnOK.PerformClick()
                                   End Sub)
        ' Renaming a category that holds a map shows the tracker's message box with "cannot
        ' rename", and the category keeps its one map.
        Tiles(Of MapCategoryButton)(m).Single(Function(t) t.MapCategoryX = "Full" & U).btnText.PerformClick()
        Assert.Contains("cannot rename", said)
        Assert.Equal(1, Count("Full" & U))
    End Sub
End Class
