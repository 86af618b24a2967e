Imports ClosedXML.Excel
Imports MAPforMindManager.Capabilities.FilterByProperty
Imports MAPforMindManager.Capabilities.SortByProperty

''' <summary>Topic properties, each run from its command on a map (and workbook) written here.</summary>
Public Class TopicPropertiesTests
    Inherits HostTest

    ''' <summary>
    ''' Namespace prefix for the attributes that bind a custom property to a workbook cell. A bound
    ''' property's attributes live under this prefix followed by the property's Uri, as XAttr writes
    ''' them and the first test reads them back through the topic's indexer.
    ''' </summary>
    Private Const Xns As String = "http://www.brimevia.co.uk/MAP/ExcelProperty/"

    ''' <summary>
    ''' Replaces the selection with the topics named by texts, in the order given, and returns the
    ''' first of them so a test can hold its main topic. At least one text is needed, since texts(0)
    ''' is read.
    ''' </summary>
    Private Function Sel(doc As Document, ParamArray texts As String()) As Topic
        doc.Selection.RemoveAll()
        Array.ForEach(texts, Sub(s) doc.Selection.Add(FindTopic(doc.CentralTopic, s)))
        Return FindTopic(doc.CentralTopic, texts(0))
    End Function

    ''' <summary>
    ''' Returns Nothing both when the topic has no custom-property container and when no property
    ''' has exactly this name, so Assert.Null covers either case. If names repeat, the first match
    ''' wins.
    ''' </summary>
    Private Shared Function Prop(t As Topic, name As String) As CustomProperty
        If t.DataContainer.DataContainerType <> MmDataContainerType.mmDataContainerTypeCustomProperties Then Return Nothing
        Return t.DataContainer.CustomProperties.CustomPropertyCollection.Cast(Of CustomProperty).FirstOrDefault(Function(p) p.CustomPropertyName = name)
    End Function

    ''' <summary>Joins a new stand-in command to the field and clicks it, as the host would.</summary>
    Private Shared Sub Click(field As String)
        Dim c As New Command()
        ' The name is looked up as a shared property of Connect, public or not, so SetValue takes
        ' Nothing as its target. A name that is no such property leaves GetProperty with Nothing,
        ' and the call throws before any click.
        GetType(Connect).GetProperty(field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).SetValue(Nothing, c)
        c.DoClick()
    End Sub

    ''' <summary>
    ''' Throws when the property is absent, because Prop then returns Nothing and its Value is read.
    ''' </summary>
    Private Shared Function V(t As Topic, name As String) As Double
        Return CDbl(Prop(t, name).Value)
    End Function

    ''' <summary>Sets a cell or formula in sheet Costs of the test workbook; with no cell, opens it.</summary>
    Private Function Book(Optional cell As String = Nothing, Optional value As Double = 0, Optional formula As String = Nothing) As XLWorkbook
        Dim f = Path.Combine(Folder, "book.xlsx")
        ' Reopens the existing file so cells written by earlier calls survive. A new workbook has
        ' no sheets, which is why Costs is added only when the count is zero.
        Dim wb = If(File.Exists(f), New XLWorkbook(f), New XLWorkbook())
        If wb.Worksheets.Count = 0 Then wb.Worksheets.Add("Costs")
        ' In read mode the caller owns the returned workbook and must dispose it, as the tests do
        ' with Using.
        If cell Is Nothing Then Return wb
        ' A formula, when given, wins and value is ignored. For example, Book("C1",
        ' formula:="=20+5") stores the formula, not 0.
        If formula Is Nothing Then wb.Worksheet("Costs").Cell(cell).Value = value Else wb.Worksheet("Costs").Cell(cell).FormulaA1 = formula
        ' Write mode saves to book.xlsx and disposes at once, so the command under test reads the
        ' change from disk and no handle stays open.
        wb.SaveAs(f) : wb.Dispose()
        Return Nothing
    End Function

    Private Shared Function XAttr(uri As String, ParamArray nv As String()) As String
        ' Emits one attr element per name/value pair in nv, all under Xns & uri. XAttr("u", "A",
        ' "1", "B", "2") gives two elements, and an odd trailing item is dropped by the integer
        ' division nv.Length \ 2.
        Return String.Concat(Enumerable.Range(0, nv.Length \ 2).Select(Function(i) "<attr ns=""" & Xns & uri & """ name=""" & nv(2 * i) & """ value=""" & nv(2 * i + 1) & """/>"))
    End Function

    <Fact>
    Public Sub ExcelPropertyBindsACellAndMovesValuesBothWaysPerTopicAndPerMap()
        ' B3 is seeded with 42 before the insert, so the first pull must show $42.00.
        Book("B3", 42)
        ' The key is opened writable, so it must already exist, or list is Nothing. It then gains
        ' a value pointing at the test workbook.
        Dim list = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)
        list.SetValue("book.xlsx", Path.Combine(Folder, "book.xlsx"))
        Settings.SettExtendedPropertiesEnabled = False
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""/><topic text=""B""/></topic></map>")
        ' A and B are both selected, so the insert applies to each. a is A, the topic Sel returns.
        Dim a = Sel(doc, "A", "B"), b = FindTopic(doc.CentralTopic, "B")
        ' The handler fills the dialog the command opens as a user would: file, sheet, column B,
        ' row 3, name, Currency with $. It then clicks Insert.
        Answer(Of Forms.FrmExcelProperty)(Sub(d)
            d.cboSpreadsheetFile.SelectedItem = "book.xlsx" : d.cboSpreadsheetWorkbook.SelectedItem = "Costs"
            d.txtCol.Text = "B" : d.txtRow.Text = "3"
            d.txtPropertyName.Text = "Cost" : d.cboPropertyType.SelectedItem = "Currency" : d.cboCurrencySymbol.SelectedItem = "$"
            d.btnInsert.PerformClick()
        End Sub)
        Click("cmd_MapInsertExcelProperty")
        Assert.DoesNotContain("", list.GetValueNames())
        ' The name typed as Cost comes back with the suffix (xls), and Currency with $ displays 42
        ' as $42.00 on both selected topics.
        Dim p = Prop(a, "Cost (xls)")
        Assert.Equal({"$42.00", "$42.00"}, {p.DisplayValue, Prop(b, "Cost (xls)").DisplayValue})
        ' The bound cell is kept as an attribute under Xns plus the property's Uri, next to the
        ' Excel control strip on the topic.
        Assert.Equal("B3", a(Xns & p.Uri).GetAttributeValue("ExcelPropertyRange"))
        Assert.True(a.ContainsControlStripType("cs_ExcelTopic"))
        ' After the sheet changes to 50, the map-wide pull updates both bound topics.
        Book("B3", 50)
        Click("cmd_MapSyncExcelProperties")
        Assert.Equal({50.0, 50.0}, {V(a, "Cost (xls)"), V(b, "Cost (xls)")})
        ' Only A's value changes and only A is selected, so the topic-to-Excel push writes 7 into
        ' B3 from A.
        p.Value = 7.0
        Sel(doc, "A")
        Click("cmd_MapSyncTopicExcel")
        Using wb = Book()
            Assert.Equal(7.0, wb.Worksheet("Costs").Cell("B3").Value.GetNumber)
        End Using
        ' With B3 now 9, the pull for the selection updates only A, and B keeps the 50 it got
        ' earlier.
        Book("B3", 9)
        Click("cmd_MapSyncExcelTopic")
        Assert.Equal({9.0, 50.0}, {V(a, "Cost (xls)"), V(b, "Cost (xls)")})
        doc.Selection.RemoveAll()
        ' With nothing selected, the push command's update state clears the flag it is given.
        Dim enabled = True
        Connect.cmd_MapSyncTopicExcel.DoUpdateState(enabled, False)
        Assert.False(enabled)
        ' The sync progress form, shown on its own, closes with OK.
        Using sync As New Forms.FrmExcelSyncProgress
            Assert.Equal(DialogResult.OK, sync.ShowDialog())
        End Using
        ' With no map open, the two commands that read the selection are disabled.
        doc.Close()
        ' Assigned directly rather than through Click, so the command exists without being run
        ' before its state is checked.
        Connect.cmd_MapExcelProperty = New Command()
        For Each c In {Connect.cmd_MapExcelProperty, Connect.cmd_MapInsertExcelProperty}
            enabled = True
            c.DoUpdateState(enabled, False)
            Assert.False(enabled)
        Next
        ' No message may have been raised during the whole flow.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ExcelSyncLocksFormulaCellsAndMarksMissingWorkbooks()
        ' C1 holds a formula, not a value, so a pull must read its result and the file must keep
        ' the formula.
        Book("C1", formula:="=20+5")
        ' A has two bound properties. u1 points to C1 of the real workbook, and u2 points only to
        ' a file name with .gone appended, which does not exist.
        Dim f = Path.Combine(Folder, "book.xlsx"), doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""u1"" name=""F (xls)"" value=""0""/><prop uri=""u2"" name=""G (xls)"" value=""3""/>" &
            XAttr("u1", "ExcelPropertyFile", f, "ExcelPropertySheet", "Costs", "ExcelPropertyRange", "C1") & XAttr("u2", "ExcelPropertyFile", f & ".gone") &
            "<strip name=""cs_ExcelTopic""/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        ' Pulling into the selected topic reads the formula's result, 20+5 = 25, and marks that
        ' property read-only.
        Click("cmd_MapSyncExcelTopic")
        Assert.Equal(25.0, V(a, "F (xls)"))
        Assert.True(Prop(a, "F (xls)").ReadOnly)
        ' The map-wide sync reports the property whose file is missing by adding a property with "
        ' - Err." after its name.
        Click("cmd_MapSyncMapProperties")
        Assert.NotNull(Prop(a, "G (xls) - Err."))
        ' Reopening the workbook confirms C1 still holds a formula after both syncs.
        Using wb = Book()
            Assert.True(wb.Worksheet("Costs").Cell("C1").HasFormula)
        End Using
    End Sub

    <Fact>
    Public Sub ExtendedPropertyTagIsFilledWhenTheCommandTurnsThemOn()
        ' Extended properties start off and read-only is on, so the later command can be seen
        ' turning them on and locking what it fills.
        Settings.SettExtendedPropertiesEnabled = False : Settings.SettExtendedPropertiesReadOnly = True : Settings.SettAutoRemoveExtendedProperties = False
        ' A has a task with priority 2 and 40 complete and a boundary, and the map carries author,
        ' creator and company fields.
        Dim doc = OpenMap("<map authorName=""Ann"" createdBy=""Cy"" companyName=""Co""><topic text=""C""><topic text=""A""><task priority=""2"" complete=""40""/><boundary shape=""1""/></topic></topic></map>")
        Dim a = Sel(doc, "A")
        ' The boundary joins A in the selection, and the priority command must still report
        ' enabled with this mixed selection.
        doc.Selection.Add(a.Boundary)
        ' Each click adds the property whose tag in parentheses marks the field it mirrors, such
        ' as #TPy for priority.
        Click("cmd_MapTaskPriority")
        Dim enabled As Boolean
        Connect.cmd_MapTaskPriority.DoUpdateState(enabled, False)
        Assert.True(enabled)
        Click("cmd_MapTaskProgress")
        Click("cmd_MapAuthorName") : Click("cmd_MapCreatedBy") : Click("cmd_MapCompanyName") : Click("cmd_MapCreatedTime")
        Assert.Equal("Ann", CStr(Prop(a, "Map Author (#MAN)").Value))
        ' The created-time property holds the document's CreatedTime. The doubled ampersand is
        ' part of the property's name as the code spells it.
        Assert.Equal(doc.Properties.CreatedTime, CDate(Prop(a, "Created date && Time (#MCT)").Value))
        ' Turning extended properties on fills the rest: creator, company, priority 2 and progress
        ' 0.4, which is the 40 complete written as a fraction.
        Click("cmd_MapExtendedProperties")
        Assert.Equal({"Cy", "Co"}, {CStr(Prop(a, "Creator (#MCN)").Value), CStr(Prop(a, "Company (#MCo)").Value)})
        Assert.True(Settings.SettExtendedPropertiesEnabled)
        Assert.Equal({2.0, 0.4}, {V(a, "Priority (#TPy)"), V(a, "Progress (#TPs)")})
        ' Because read-only was set, filled tagged properties are locked.
        Assert.True(Prop(a, "Priority (#TPy)").ReadOnly)
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ExtendedPropertyWithoutAValueIsRemovedOrBlanked(autoRemove As Boolean)
        ' With autoRemove, a tagged property that gets no value is deleted, and A, left with no
        ' properties, has no data container. Otherwise the property stays with a Nothing value.
        Settings.SettAutoRemoveExtendedProperties = autoRemove
        ' A carries a priority tag but has no task, so there is no priority to fill it with.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""u"" name=""P (#TPy)"" value=""3""/></topic></topic></map>")
        m_Main.UpdateExtendedProperties()
        Dim a = FindTopic(doc.CentralTopic, "A")
        If autoRemove Then Assert.Equal(MmDataContainerType.mmDataContainerTypeNone, a.DataContainer.DataContainerType) Else Assert.Null(Prop(a, "P (#TPy)").Value)
    End Sub

    <Fact>
    Public Sub TopicChangeStampIsWrittenOnModifyAndShownByTcd()
        Settings.SettExtendedPropertiesEnabled = True
        Book("B3", 42)
        ' A has a change stamp (#TCD), a user name (#MUN), X (xls) bound to B3, and a stray
        ' attribute set with only a Guid under "gone". B's start date lies after its due date and
        ' it has a days (#DTD) property.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""u"" name=""Changed (#TCD)""/><prop uri=""n"" name=""By (#MUN)""/><prop uri=""x"" name=""X (xls)"" value=""0""/>" &
            XAttr("x", "ExcelPropertyFile", Path.Combine(Folder, "book.xlsx"), "ExcelPropertySheet", "Costs", "ExcelPropertyRange", "B3", "ExcelPropertyGuid", "x") & XAttr("gone", "ExcelPropertyGuid", "gone") &
            "<strip name=""cs_ExcelTopic""/></topic><topic text=""B""><task startDate=""2099-02-01"" dueDate=""2099-01-01""/><prop uri=""d"" name=""Days (#DTD)""/></topic></topic></map>")
        Dim a = FindTopic(doc.CentralTopic, "A")
        ' Subscribes the document-modified handler that writes the change stamp. It is removed
        ' right after the edit below.
        Events.MEventDocumentModifiedAfter.EventInit()
        ' B's start lies after its due date, so the update stops at B; the handler stays on.
        m_Main.UpdateExtendedProperties()
        ' A pull with nothing selected, then a change of the topic: both are stamped.
        doc.Selection.RemoveAll()
        Click("cmd_MapSyncExcelProperties")
        ' The pull drops the attribute namespace that has no property behind it.
        Assert.False(a.HasAttributesNamespace(Xns & "gone"))
        ' The change is stamped and read back in a zone away from UTC, as local time.
        Environment.SetEnvironmentVariable("TZ", "Asia/Tokyo") : TimeZoneInfo.ClearCachedData()
        Try
            ' One second of margin on each side covers the clock's resolution and the time the
            ' edit takes.
            Dim before = Date.Now.AddSeconds(-1)
            a.Text = "A2"
            ' Removing the handler right away keeps the later update from stamping A again.
            Events.MEventDocumentModifiedAfter.EventDeInit()
            Assert.InRange(m_Main.GetNorritroTopicChangeDateAndTime(a), before, Date.Now.AddSeconds(1))
        Finally
            Environment.SetEnvironmentVariable("TZ", Nothing) : TimeZoneInfo.ClearCachedData()
        End Try
        ' Another user views the topic: the name shown is the one stamped on it.
        Dim stampedBy = Host.Options.UserName
        Host.Options.UserName = "Someone Else"
        m_Main.UpdateExtendedProperties()
        ' #TCD shows the stored stamp, and #MUN shows the user who stamped it, not the user now
        ' set.
        Assert.Equal(m_Main.GetNorritroTopicChangeDateAndTime(a), CDate(Prop(a, "Changed (#TCD)").Value))
        Assert.Equal(stampedBy, CStr(Prop(a, "By (#MUN)").Value))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PropertyClipboardCopiesFromOneTopicAndPastesOnTheSelection()
        ' Clears the property clipboard so nothing copied in another test can be pasted.
        Connect.cMapClearProperties_Click()
        ' Values are copied along with the property names.
        Settings.SettCopyPropertyValues = True
        ' A has a currency Cost 5, a bound X (xls), an Owner, and Total and Half as formula
        ' outputs. D has its own Owner, and E has an empty Owner plus conditional rules in its
        ' XML.
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""u"" name=""Cost"" value=""5"" formatType=""mmCustomPropertyFormatTypeCurrency""/>" &
            "<prop uri=""x"" name=""X (xls)"" value=""1""/>" & XAttr("x", "ExcelPropertyGuid", "x", "ExcelPropertyValue", "1") & "<prop uri=""v"" name=""Owner"" value=""Ann""/>" &
            "<prop uri=""t"" name=""Total""/><prop uri=""h"" name=""Half""/><formula text=""Total = [Cost]"" output=""t""/><formula text=""Half = [Cost]/2"" output=""h""/></topic><topic text=""B""/>" &
            "<topic text=""D""><prop uri=""w"" name=""Owner"" value=""Bob""/></topic><topic text=""E""><prop uri=""o"" name=""Owner""/><xml>&lt;ap:ConditionalRules xmlns:ap=""urn:maphost:ap""/&gt;</xml></topic></topic></map>")
        Sel(doc, "A")
        ' With the clipboard empty, the first click copies from A. The second, with B and D
        ' selected, pastes.
        Click("cmd_MapPropertyPainterDefault")
        Dim b = Sel(doc, "B", "D"), d = FindTopic(doc.CentralTopic, "D")
        Click("cmd_MapPropertyPainterDefault")
        ' B gets A's values. D keeps its own Owner, so an existing property is not overwritten,
        ' yet it gains Cost in currency format.
        Assert.Equal({"5", "Ann", "Bob"}, {CStr(Prop(b, "Cost").Value), CStr(Prop(b, "Owner").Value), CStr(Prop(d, "Owner").Value)})
        Assert.Equal(MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency, Prop(d, "Cost").CustomPropertyFormat.FormatType)
        Assert.True(d.ContainsControlStripType("cs_ExcelTopic"))
        ' The default painter flag is down once the paste is done.
        Assert.False(Connect.bool_DefaultPainterLoaded)
        ' Each property arrives once, and a formula's output only with its formula.
        Assert.All({b, d}, Sub(t) Assert.Equal(2, t.Formulas.Count))
        ' Besides X (xls) there are four: Cost, Owner, Total and Half, with D's existing Owner not
        ' duplicated.
        Assert.All({b, d}, Sub(t) Assert.Equal(4, t.DataContainer.CustomProperties.CustomPropertyCollection.Cast(Of CustomProperty).Count(Function(p) p.CustomPropertyName <> "X (xls)")))
        ' Smart Fill: the rules copied from E reach B; a later copy from D, which has none, loads nothing.
        Sel(doc, "E")
        ' Copying conditional formatting from E loads its rules, and the default paste on B then
        ' carries them.
        Click("cmd_CondFormatCopy")
        Sel(doc, "B")
        Click("cmd_MapPropertyPainterDefault")
        Assert.Contains("ConditionalRules", b.Xml)
        Sel(doc, "D")
        Click("cmd_CondFormatCopy")
        ' The conditional flag is down after the copy from D.
        Assert.False(Connect.bool_ConditionalLoaded)
    End Sub

    <Fact>
    Public Sub ClearingTheClipboardLetsTheNextExcelCopyPaste()
        Connect.cMapClearProperties_Click()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""u"" name=""X (xls)"" value=""4""/>" & XAttr("u", "ExcelPropertyRange", "A1", "ExcelPropertyGuid", "u", "ExcelPropertyValue", "4") &
            "</topic><topic text=""B""><prop uri=""o"" name=""Owner""/></topic></topic></map>")
        Sel(doc, "A")
        ' The first Excel copy loads A's bound property. Clearing empties the clipboard, so the
        ' second copy is taken and leaves the Excel painter loaded.
        Click("cmd_MapPropertyPainterExcel")
        Click("cmd_MapClearProperties")
        Click("cmd_MapPropertyPainterExcel")
        Assert.True(Connect.bool_ExcelPainterLoaded)
        Dim b = Sel(doc, "B")
        ' The default paste applies the Excel clipboard too. B gets the binding under the same Uri
        ' u and the Excel control strip.
        Click("cmd_MapPropertyPainterDefault")
        Assert.Equal("A1", b(Xns & "u").GetAttributeValue("ExcelPropertyRange"))
        Assert.True(b.ContainsControlStripType("cs_ExcelTopic"))
    End Sub

    <Fact>
    Public Sub FilterByPropertyHidesTopicsWithoutTheValueAndSelectsTheMatches()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""M""><topic text=""A""><prop uri=""s"" name=""Status"" value=""Open""/></topic>" &
            "<topic text=""B""><prop uri=""s"" name=""Status"" value=""Done""/></topic><topic text=""E""/></topic></topic></map>")
        ' Filtering works from the selected M downwards.
        Sel(doc, "M")
        Answer(Of F_FilterByProperty)(Sub(f)
            ' Case is ignored, so "open" matches Open.
            f.cbxPropertyList.SelectedItem = "Status" : f.txtValue.Text = "open" : f.cbxIgnoreCase.Checked = True
            f.btnFilter.PerformClick()
        End Sub)
        Click("cmd_FilterProperty")
        ' Filtered True means hidden. B (Done) and E (no Status) are hidden, while M and the match
        ' A stay shown.
        Assert.Equal({False, False, True, True}, {"M", "A", "B", "E"}.Select(Function(s) FindTopic(doc.CentralTopic, s).Filtered))
        ' Afterwards only the match is selected.
        Assert.Equal({"A"}, doc.Selection.Cast(Of Topic).Select(Function(t) t.Text))
    End Sub

    <Fact>
    Public Sub SortByPropertyOrdersTheSubTopicsByTheChosenProperty()
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""c"" name=""Cost"" value=""30"" formatType=""mmCustomPropertyFormatTypeCurrency""/></topic>" &
            "<topic text=""B""/><topic text=""D""><prop uri=""c"" name=""Cost"" value=""4"" formatType=""mmCustomPropertyFormatTypeCurrency""/></topic></topic></map>")
        Sel(doc, "C")
        Answer(Of F_SortByProperty)(Sub(f)
            f.cbxPropertyList.SelectedItem = "Cost"
            f.btnSort.PerformClick()
        End Sub)
        Click("cmd_SortProperty")
        ' Ascending by cost puts D (4) before A (30). B, which has no Cost, goes last.
        Assert.Equal({"D", "A", "B"}, doc.CentralTopic.SubTopics.Select(Function(t) t.Text))
    End Sub

    <Theory>
    <InlineData("Text", "pear|Apple|fig", "Apple|fig|pear")>
    <InlineData("Integer", "10|9|-1", "-1|9|10")>
    <InlineData("Real", "1234.5|99.25|100", "99.25|100|1234.5")>
    <InlineData("Date", "2024-03-01|2023-12-31|2024-01-15", "2023-12-31|2024-01-15|2024-03-01")>
    <InlineData("Percentage", "0.5|0.05|1", "0.05|0.5|1")>
    <InlineData("Boolean", "true|false|true", "false|true|true")>
    Public Sub CompareOrdersEachTypeAndPutsTopicsWithoutThePropertyLast(type As String, values As String, expected As String)
        ' Each value becomes both a topic's text and its property P of the given type, so the sort
        ' order can be read from the texts. The last topic has only Q, so it lacks P.
        Dim doc = OpenMap("<map><topic text=""C"">" & String.Concat(values.Split("|"c).Select(Function(s) "<topic text=""" & s & """><prop uri=""p"" name=""P"" value=""" & s & """ formatType=""mmCustomPropertyFormatType" & type & """/></topic>")) &
            "<topic text=""none""><prop uri=""q"" name=""Q"" value=""1""/></topic></topic></map>")
        Sel(doc, "C")
        ' Called directly with the property name, with no dialog.
        M_SortByProperty.SortByPropertyMain("P")
        ' The values compare by type, not as text. Integer gives -1, 9, 10 where text order would
        ' put 10 before 9, Real puts 99.25 before 1234.5, and Boolean puts false first. The topic
        ' without P comes last.
        Assert.Equal(expected.Split("|"c).Concat({"none"}), doc.CentralTopic.SubTopics.Select(Function(t) t.Text))
    End Sub

    <Fact>
    Public Sub PropertyManagerRenamesRetypesAndRevaluesAcrossTheMapThenDeletesInTheSelection()
        ' Starts with the whole-map scope. The dialog's Selection Only box switches it later.
        M_PropertyManager.boolSelection = False
        Dim doc = OpenMap("<map><topic text=""C""><topic text=""A""><prop uri=""c"" name=""Cost"" value=""3""/></topic><topic text=""B""><prop uri=""c"" name=""Cost"" value=""4""/></topic></topic></map>")
        Dim a = Sel(doc, "A"), b = FindTopic(doc.CentralTopic, "B")
        Answer(Of F_PropertyManager)(Sub(f)
            f.cbxPropertyList.SelectedItem = "Cost"
            ' Apply renames Cost to Price on both A and B, though only A is selected, and sets the
            ' type to Number and the value to 9.
            f.txtNewPropertyName.Text = "Price" : f.cbxPropertyType.SelectedItem = "Number" : f.txtValue.Text = "9"
            f.btnApply.PerformClick()
            f.cbxSelectionOnly.Checked = True
            f.cbxPropertyList.SelectedItem = "Price"
            ' BeginInvoke posts Delete and Close to the dialog's message queue, so they run after
            ' this handler returns while the dialog is still open.
            f.BeginInvoke(Sub()
                f.btnDelete.PerformClick()
                f.btnClose.PerformClick()
            End Sub)
        End Sub)
        ' Yes answers the delete confirmation.
        MessageAnswer = DialogResult.Yes
        Click("cmd_PropertyManager")
        ' The delete, limited to the selection, removes Price from A only. B keeps 9, and Number
        ' is stored as the Real format type.
        Assert.Null(Prop(a, "Price"))
        Assert.Equal(9.0, V(b, "Price"))
        Assert.Equal(MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal, Prop(b, "Price").CustomPropertyFormat.FormatType)
        Assert.Equal({"Delete the Property ""Price"" from the selected Topics?"}, Messages)
    End Sub
End Class
