' Lets the user pick one of the selected MindManager topic's custom properties whose name contains
' "(xls)", see the spreadsheet file, worksheet and cell it is linked to, and then either rewrite
' that link and refresh the value from Excel or remove the property. The link details are stored
' as attributes on the topic, under a namespace made from a fixed prefix plus the property's URI,
' and are read back by parsing the topic's XML. Choosing a property loads those attributes into
' the form's fields and controls. The update button copies the edited controls back into the same
' fields, then into the attributes, and then into the property value read from a hidden Excel
' instance. Each Excel instance is quit and its COM objects are released in a Finally block, and a
' flag keeps the combo box handlers quiet while code fills the controls.
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports Mindjet.MindManager.Interop

Namespace Forms
Public Class FrmUpdateExcelProperty
    ''' <summary>
    ''' Slides the form down when it appears and up when it goes away.
    ''' </summary>
    Private _myAnimator As New FormAnimator(Me, _
                                       FormAnimator.AnimationMethod.Slide, _
                                       FormAnimator.AnimationDirection.Down, _
                                       FormAnimator.AnimationDirection.Up, _
                                       250)
    ''' <summary>
    ''' Name and full path of the spreadsheet currently chosen in the form, set by the file combo,
    ''' the browse link or the property selection, and used when updating.
    ''' </summary>
    Dim strExcelFileName As String = ""
    Dim strExcelFilePath As String = ""
    Dim strExcelWorkBookName As String = ""
    Dim strExcelRow As String = ""
    Dim strExcelCol As String = ""
    ''' <summary>
    ''' These fields hold the link details of the selected property, loaded from the topic XML on
    ''' selection and overwritten from the controls just before they are written back.
    ''' </summary>
    Dim excelPropertyName As String = ""
    Dim excelPropertyRange As String = ""
    Dim excelPropertySheet As String = ""
    Dim excelPropertyFile As String = ""
    Dim excelPropertyValue As Double
    Dim excelPropertyType As String
    Dim excelCurrencyType As String
    ''' <summary>
    ''' URI of the selected custom property; it identifies both the CustomProperty and its attribute
    ''' namespace, and an empty value disables the update and remove actions.
    ''' </summary>
    Dim excelPropertyGuid As String = ""
    Dim Regkey As RegistryKey
    ''' <summary>
    ''' Only these characters survive in the row box, so a row is digits only.
    ''' </summary>
    Dim rowCharactersAllowed As String = "1234567890"
    ''' <summary>
    ''' Only upper-case letters survive in the column box; a typed lower-case "b" is stripped, not
    ''' converted.
    ''' </summary>
    Dim colCharactersAllowed As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' While True, the combo box handlers skip their enable/clear logic so that values filled in by
    ''' code are not undone.
    ''' </summary>
    Dim suspendComboBoxEvents As Boolean = False

#Region "Procedures"

    ''' <summary>
    ''' Calls ReleaseComObject repeatedly until the runtime count reaches zero, so Excel can exit
    ''' once every wrapper is gone; non-COM objects leave the count at 0 and end the loop at once.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)

        Try
            ' check to see if there is an outstanding link to the object if
            ' there is release it
            Dim ref_count As Integer = 0

            Do
                If System.Runtime.InteropServices.Marshal.IsComObject(obj) Then ref_count = System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            Loop While (ref_count > 0)

        Catch ex As Exception
            MsgBox("Error releasing object" + ex.ToString())
            obj = Nothing
        Finally
            ' Forces a collection after each release so that leftover runtime wrappers are
            ' finalised promptly.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the property combo with the selected topic's custom properties whose names contain
    ''' "(xls)"; a topic without a custom-property container leaves the combo empty.
    ''' </summary>
    Private Sub PopulateExcelProperties()

        Dim excelCustomProp As CustomProperty

        cboSelectEditProperty.Items.Clear()

        With Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

            If .DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then

                For Each excelCustomProp In .DataContainer.CustomProperties.CustomPropertyCollection

                    If excelCustomProp.CustomPropertyName.Contains("(xls)") Then
                        cboSelectEditProperty.Items.Add(excelCustomProp.CustomPropertyName)

                    End If
                Next

            End If

        End With

    End Sub

    ''' <summary>
    ''' Finds the URI of the property chosen by name, then loads its stored link details from the
    ''' topic XML into the fields and controls.
    ''' </summary>
    Private Sub cboSelectEditProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelectEditProperty.SelectedIndexChanged

        Dim excelCustomProp As CustomProperty
        Dim xmlTopic As Xml.XmlNode

        With Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic
            If .DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                For Each excelCustomProp In .DataContainer.CustomProperties.CustomPropertyCollection
                    ' Names are compared in full and the loop does not stop, so if two properties
                    ' share a name the last one's URI is kept.
                    If excelCustomProp.CustomPropertyName = cboSelectEditProperty.Text Then
                        excelPropertyGuid = excelCustomProp.Uri()
                    End If
                Next
            End If
        End With

        ' fetch the MAP Excel parameters

        Dim xmlDoc = New Xml.XmlDocument()
        xmlDoc.LoadXml(Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Xml)

        ' Only the top-level node whose name contains "ap:Topic" is kept; its children are
        ' searched next.
        For Each element As Xml.XmlNode In xmlDoc.ChildNodes
            If (element.Name.Contains("ap:Topic")) Then

                xmlTopic = element

            End If
        Next

        ' Iterate through topic to read the Custom Property attribute values

        For Each element As Xml.XmlNode In xmlTopic.ChildNodes

            If (element.Name.Contains("cor:Custom")) Then
                Dim anAttribute As Xml.XmlAttribute
                Dim hasAttribute As Boolean = False

                ' An element counts only if its ExcelPropertyGuid attribute equals the URI found
                ' above; other Excel links on the same topic are ignored.
                For Each anAttribute In element.Attributes
                    If anAttribute.Name.Contains("ExcelPropertyGuid") Then
                        If anAttribute.Value = excelPropertyGuid Then
                            hasAttribute = True
                            Exit For
                        End If
                    End If
                Next

                If hasAttribute = True Then
                    For Each anAttribute In element.Attributes
                        If (anAttribute.Name.Contains("ExcelPropertyName")) Then
                            excelPropertyName = anAttribute.Value
                        ElseIf anAttribute.Name.Contains("ExcelPropertyType") Then
                            excelPropertyType = anAttribute.Value
                        ElseIf anAttribute.Name.Contains("ExcelCurrencyType") Then
                            excelCurrencyType = anAttribute.Value
                        ElseIf anAttribute.Name.Contains("ExcelPropertyFile") Then
                            excelPropertyFile = anAttribute.Value
                        ElseIf anAttribute.Name.Contains("ExcelPropertySheet") Then
                            excelPropertySheet = anAttribute.Value
                        ElseIf anAttribute.Name.Contains("ExcelPropertyRange") Then
                            excelPropertyRange = anAttribute.Value
                        End If
                    Next

                    ' Hack to avoid raising every event when populating the cboSpreadsheetWorkbook control
                    ' otherwise a null reference exception.

                    suspendComboBoxEvents = True

                    ' With the flag set, changing the type here does not clear the currency symbol
                    ' that is loaded on the next line.
                    cboPropertyType.Text = excelPropertyType
                    cboPropertyType.Enabled = True

                    cboCurrencySymbol.Text = excelCurrencyType

                    If Not cboCurrencySymbol.Text = "" Then
                        cboCurrencySymbol.Enabled = True
                    Else
                        cboCurrencySymbol.Enabled = False

                    End If

                    ' The workbook list and cell are filled in only when the stored path still
                    ' exists; otherwise the file combo shows a notice and the sheet and cell boxes
                    ' are cleared.
                    If IO.File.Exists(excelPropertyFile) Then

                        cboSpreadsheetFile.Text = IO.Path.GetFileName(excelPropertyFile)
                        cboSpreadsheetWorkbook.Enabled = True

                        PopulateWorkbookList(excelPropertyFile)

                        cboSpreadsheetWorkbook.Text = excelPropertySheet

                        ' The stored range is split into its digits and its other characters; for
                        ' "C7" the row box gets "7" and the column box gets "C".
                        txtRow.Text = getNumeric(excelPropertyRange)
                        txtRow.Enabled = True

                        txtCol.Text = getAlpha(excelPropertyRange)
                        txtCol.Enabled = True

                    Else

                        cboSpreadsheetFile.Text = "Spreadsheet Not Found"
                        cboSpreadsheetWorkbook.Text = ""
                        txtRow.Text = ""
                        txtCol.Text = ""

                    End If

                    ' The stored path is kept even when the file is missing, so an update writes
                    ' the same path back.
                    strExcelFilePath = excelPropertyFile
                    strExcelFileName = IO.Path.GetFileName(strExcelFilePath)

                    suspendComboBoxEvents = False

                End If

            End If

        Next

        If excelPropertyGuid.Length > 0 Then

            btnUpdate.Enabled = True

        Else

            btnUpdate.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Keeps only the characters that IsNumeric accepts, in order; "AB12" gives "12".
    ''' </summary>
    Function getNumeric(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()

        For i As Integer = 0 To value.Length - 1
            If IsNumeric(value(i)) Then
                sb.Append(value(i))
            End If
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' The complement of getNumeric: "AB12" gives "AB", and an empty input gives an empty string.
    ''' </summary>
    Function getAlpha(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()

        For i As Integer = 0 To value.Length - 1
            If Not IsNumeric(value(i)) Then
                sb.Append(value(i))
            End If
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Opens the workbook in a new hidden Excel instance just to list its worksheet names in the
    ''' sheet combo, then closes it and quits Excel.
    ''' </summary>
    Private Sub PopulateWorkbookList(ByRef excelFilePath As String)

        cboSpreadsheetWorkbook.Items.Clear()

        Dim myExcel As New Excel.Application
        Dim myBook As Excel.Workbook = Nothing
        Dim mysheet As Excel.Worksheet = Nothing

        Try
            myBook = myExcel.Workbooks.Open(excelFilePath)
            myExcel.Visible = False

            For Each mysheet In myBook.Worksheets
                cboSpreadsheetWorkbook.Items.Add(mysheet.Name)
            Next
        Finally
            ' The workbook is closed and Excel quit before the COM references are released, so
            ' Excel can exit even if listing the sheets failed.
            If myBook IsNot Nothing Then myBook.Close()
            myExcel.Quit()

            If mysheet IsNot Nothing Then ReleaseObject(mysheet)
            If myBook IsNot Nothing Then ReleaseObject(myBook)
            ReleaseObject(myExcel)
        End Try

        cboSpreadsheetWorkbook.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the cell named by excelPropertyRange on sheet excelPropertySheet of excelPropertyFile
    ''' and stores it as the property's value; it reads the fields, so the caller must set them
    ''' first.
    ''' </summary>
    Private Sub UpdateExcelProperty(ByRef excelProperty As CustomProperty)

        Dim myExcel As New Excel.Application
        Dim myBook As Excel.Workbook = Nothing
        Dim mySheet As Excel.Worksheet = Nothing
        Dim myRange As Excel.Range = Nothing

        Try
            myBook = myExcel.Workbooks.Open(excelPropertyFile)
            ' The worksheet is looked up by its name, the text chosen in the sheet combo.
            mySheet = CType(myBook.Worksheets.Item(excelPropertySheet), Excel.Worksheet)

            myExcel.Visible = False

            myRange = mySheet.Range(excelPropertyRange)

            ' Only these three type names change the format; any other text leaves the property's
            ' format unchanged.
            Select Case excelPropertyType
                Case "Number"
                    excelProperty.CustomPropertyFormat.FormatType() = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                Case "Currency"
                    excelProperty.CustomPropertyFormat.FormatType() = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                    excelProperty.CustomPropertyFormat.CurrencySymbol() = excelCurrencyType
                Case "Percentage"
                    excelProperty.CustomPropertyFormat.FormatType() = MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
            End Select

            ' A non-numeric or empty cell leaves the stored value unchanged and only shows a
            ' message.
            If IsNumeric(myRange.Value) Then
                excelProperty.Value = CDbl(myRange.Value)
            Else
                MsgBox("The cell entered does not contain a numerical value.", vbCritical + vbOKOnly, "MAP Excel Property Error")
            End If
        Finally
            ' References are released from the innermost (range) outwards, and the workbook is
            ' closed before Excel quits.
            If myRange IsNot Nothing Then ReleaseObject(myRange)
            If mySheet IsNot Nothing Then ReleaseObject(mySheet)

            If myBook IsNot Nothing Then myBook.Close()
            myExcel.Quit()

            If myBook IsNot Nothing Then ReleaseObject(myBook)
            ReleaseObject(myExcel)
        End Try

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Loads the known spreadsheet names from the registry file list into the file combo, then the
    ''' Excel-linked properties of the selected topic.
    ''' </summary>
    Public Sub New()

        Dim strProperty As String

        InitializeComponent()

        Dim MachineRegKey As RegistryKey = Registry.CurrentUser
        Dim fileListKey As RegistryKey = MachineRegKey.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)

        ' Only the value names, which are file names, are listed; the paths they hold are read
        ' when a file is chosen.
        For Each strProperty In fileListKey.GetValueNames

            ' Add each cell value from the array listbox

            cboSpreadsheetFile.Items.Add(strProperty)

        Next

        PopulateExcelProperties()

    End Sub


    ''' <summary>
    ''' A sheet must be chosen before the row and column boxes are enabled; clearing the sheet
    ''' disables them again.
    ''' </summary>
    Private Sub cboSpreadsheetWorkbook_TextChanged(sender As Object, e As EventArgs) Handles cboSpreadsheetWorkbook.TextChanged

        If Not suspendComboBoxEvents Then
            If Not cboSpreadsheetWorkbook.Text = "" Then
                txtCol.Enabled = True
                txtRow.Enabled = True
            Else
                txtCol.Enabled = False
                txtRow.Enabled = False
            End If

        End If

        checkGoodToGo()

    End Sub

    ''' <summary>
    ''' Looks up the chosen file name in the registry list to get its path, then loads its
    ''' worksheets, or offers to remove an entry whose file no longer exists.
    ''' </summary>
    Private Sub cboSpreadsheetFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpreadsheetFile.SelectedIndexChanged

        If Not suspendComboBoxEvents Then
            Dim strCBOValue As String = cboSpreadsheetFile.Text
            Dim blnFind As Boolean = False

            Dim MachineRegKey As RegistryKey = Registry.CurrentUser
            Dim fileListKey As RegistryKey = MachineRegKey.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)
            Dim strProperty As String

            For Each strProperty In fileListKey.GetValueNames
                If strProperty = strCBOValue Then
                    blnFind = True
                    ' Each registry value maps a file name to its full path.
                    strExcelFilePath = fileListKey.GetValue(strProperty).ToString()
                    strExcelFileName = strProperty
                    Exit For
                End If
            Next

            If blnFind = True Then
                If IO.File.Exists(strExcelFilePath) Then

                    cboSpreadsheetWorkbook.Items.Clear()
                    PopulateWorkbookList(strExcelFilePath)

                Else
                    Dim varResult As Integer
                    varResult = MsgBox("MAP could not find this entry. Do you wish to remove it from the list?", vbYesNo, "MAP Excel Property Spreadsheet not found!")

                    If varResult = vbYes Then

                        ' After a deletion the combo is rebuilt from the registry, so it matches
                        ' the list that remains.
                        For Each strProperty In fileListKey.GetValueNames
                            If strProperty = strCBOValue Then
                                fileListKey.DeleteValue(strProperty)
                            End If
                        Next

                        cboSpreadsheetFile.Items.Clear()

                        For Each strProperty In fileListKey.GetValueNames
                            cboSpreadsheetFile.Items.Add(strProperty)
                        Next

                    End If
                End If
            End If
        End If

        checkGoodToGo()

    End Sub

    ''' <summary>
    ''' Strips every character that is not a digit and keeps the caret near where the user was
    ''' typing.
    ''' </summary>
    Private Sub txtRow_TextChanged(sender As Object, e As EventArgs) Handles txtRow.TextChanged

        Dim s As String = txtRow.Text
        Dim c As String
        Dim selIndex As Integer
        Dim removedCount As Integer

        selIndex = txtRow.SelectionStart

        For i As Integer = 0 To txtRow.Text.Length - 1
            c = txtRow.Text.Substring(i, 1)
            If Not rowCharactersAllowed.Contains(c) Then
                s = s.Replace(c, String.Empty)
                removedCount += 1
            End If
        Next

        txtRow.Text = s
        ' The caret moves back one place for each character stripped. Typing "x" after "12" gives a
        ' SelectionStart of 3, the text becomes "12" and the caret ends at 2.
        txtRow.Select(selIndex - removedCount, 0)

        checkGoodToGo()

    End Sub

    ''' <summary>
    ''' Works like the row filter but allows only A to Z, so pasting "c3" leaves the box empty.
    ''' </summary>
    Private Sub txtCol_TextChanged(sender As Object, e As EventArgs) Handles txtCol.TextChanged

        Dim s As String = txtCol.Text
        Dim c As String
        Dim selIndex As Integer
        Dim removedCount As Integer

        selIndex = txtCol.SelectionStart

        ' Each position whose character is not allowed counts as one removal, and Replace drops
        ' every occurrence of that character at once.
        For i As Integer = 0 To txtCol.Text.Length - 1
            c = txtCol.Text.Substring(i, 1)
            If Not colCharactersAllowed.Contains(c) Then
                s = s.Replace(c, String.Empty)
                removedCount += 1
            End If
        Next

        txtCol.Text = s
        txtCol.Select(selIndex - removedCount, 0)

        checkGoodToGo()

    End Sub


    ''' <summary>
    ''' Enables the remove button only when the file, sheet, row, column, property and type are all
    ''' filled in; the update button is governed by the selected URI instead.
    ''' </summary>
    Private Sub checkGoodToGo()

        If Not cboSpreadsheetFile.Text = "" And Not cboSpreadsheetWorkbook.Text = "" And Not txtRow.Text = "" And Not txtCol.Text = "" And Not cboSelectEditProperty.Text = "" And Not cboPropertyType.Text = "" Then
            btnRemove.Enabled = True
        Else
            btnRemove.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Enables the type combo once a property name is present.
    ''' </summary>
    Private Sub txtPropertyName_TextChanged(sender As Object, e As EventArgs)

        If cboSelectEditProperty.Text.Length > 0 Then
            cboPropertyType.Enabled = True
        Else
            cboPropertyType.Enabled = False
        End If

        checkGoodToGo()

    End Sub

    ''' <summary>
    ''' Only the Currency type keeps a symbol; picking any other type clears and disables it, unless
    ''' code is filling the controls.
    ''' </summary>
    Private Sub cboPropertyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPropertyType.SelectedIndexChanged

        If Not suspendComboBoxEvents Then
            If cboPropertyType.Text = "Currency" Then

                cboCurrencySymbol.Enabled = True

            Else

                cboCurrencySymbol.Text = ""
                cboCurrencySymbol.Enabled = False

            End If
        End If

        checkGoodToGo()

    End Sub

    ''' <summary>
    ''' Copies the controls into the link fields, renames and reformats the matching property,
    ''' rewrites its six link attributes and refreshes its value from the spreadsheet.
    ''' </summary>
    Private Sub btnUpdate_Clicked(sender As Object, e As EventArgs) Handles btnUpdate.Click

        Dim excelCustProp As CustomProperty

        ' Passes the chosen file name and path to the settings module before any field is changed.
        MMapSettings.CreateExcelPropertyFileListRegistryKeys(strExcelFileName, strExcelFilePath)
        excelPropertyName = cboSelectEditProperty.Text
        ' The range is rebuilt as column then row, so "C" and "7" give "C7".
        excelPropertyRange = txtCol.Text & txtRow.Text
        excelPropertySheet = cboSpreadsheetWorkbook.Text
        excelPropertyFile = strExcelFilePath

        excelCurrencyType = cboCurrencySymbol.Text
        excelPropertyType = cboPropertyType.Text


        With Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

            Dim propertyFound As Boolean = False
            ' The property is matched by URI, not by name, so renaming it here still finds it.
            For Each excelCustProp In .DataContainer.CustomProperties.CustomPropertyCollection
                If excelCustProp.Uri = excelPropertyGuid Then
                    propertyFound = True
                    Exit For
                End If
            Next

            If propertyFound = True Then

                excelCustProp.CustomPropertyName() = excelPropertyName

                Select Case excelPropertyType
                    Case "Number"
                        excelCustProp.CustomPropertyFormat.FormatType() = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                    Case "Currency"
                        excelCustProp.CustomPropertyFormat.FormatType() = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                        excelCustProp.CustomPropertyFormat.CurrencySymbol() = excelCurrencyType
                    Case "Percentage"
                        excelCustProp.CustomPropertyFormat.FormatType() = MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                End Select

            End If

            ' All six attributes go into the namespace tied to this property's URI, so selecting
            ' the property again reads the values back.
            .Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).SetAttributeValue("ExcelPropertyName", excelPropertyName)

            .Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).SetAttributeValue("ExcelPropertyRange", excelPropertyRange)

            .Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).SetAttributeValue("ExcelPropertySheet", excelPropertySheet)

            .Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).SetAttributeValue("ExcelPropertyFile", excelPropertyFile)

            .Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).SetAttributeValue("ExcelPropertyType", excelPropertyType)

            .Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).SetAttributeValue("ExcelCurrencyType", excelCurrencyType)

            ' Update the property

            UpdateExcelProperty(excelCustProp)

        End With

        ' Setting DialogResult closes the form when it was shown with ShowDialog, and the caller
        ' gets OK.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Deletes the selected Excel link from the topic: its attributes, its custom property, and the
    ''' data container and control strip once nothing else needs them.
    ''' </summary>
    Private Sub tnRemove_Clicked(sender As Object, e As EventArgs) Handles btnRemove.Click

        Dim xmlTopic As Xml.XmlNode

        With Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

            If Not excelPropertyGuid.Length = 0 Then

                ' Remove the excel topic

                If .ContainsControlStripType("cs_ExcelTopic") Then

                    ' Remove the excel property 

                    If .DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then

                        ' custom properties exist
                        ' Check the CP list to see if (xls) exists
                        ' There can be many Excel properties using the same CP

                        Dim xlsCPExists As Boolean = False

                        For Each aCustomProperty As CustomProperty In .DataContainer.CustomProperties.CustomPropertyCollection
                            ' Other "(xls)" properties with a different URI still need the control
                            ' strip, so it is removed only when this is the last one.
                            If aCustomProperty.CustomPropertyName().Contains("(xls)") AndAlso aCustomProperty.Uri() <> excelPropertyGuid Then
                                xlsCPExists = True
                                Exit For

                            End If
                        Next

                        If xlsCPExists = False Then
                            ' Remove the MAP Excel control strip added when the CP was added
                            .RemoveControlStripType("cs_ExcelTopic")
                        ElseIf xlsCPExists = True Then
                            ' Don't remove the Control Strip
                            ' Don't remove the CP
                        End If

                        ' Fetch the MAP Excel parameters

                        Dim xmlDoc = New Xml.XmlDocument()
                        xmlDoc.LoadXml(Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Xml)

                        For Each element As Xml.XmlNode In xmlDoc.ChildNodes

                            If (element.Name.Contains("ap:Topic")) Then

                                xmlTopic = element

                            End If

                        Next

                        ' Iterate through topic to read the Custom Property attribute values

                        For Each element As Xml.XmlNode In xmlTopic.ChildNodes
                            Dim anAttribute As Xml.XmlAttribute

                            If (element.Name.Contains("cor:Custom")) Then

                                ' Removal is attempted for each custom element that has an
                                ' ExcelPropertyGuid attribute, but it always acts on the selected
                                ' URI.
                                For Each anAttribute In element.Attributes

                                    If anAttribute.Name.Contains("ExcelPropertyGuid") Then

                                        Dim idX As String = anAttribute.Value

                                        Dim propertyFound As Boolean = False
                                        For Each aCustProp As CustomProperty In Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.CustomProperties.CustomPropertyCollection
                                            If aCustProp.Uri() = excelPropertyGuid Then
                                                propertyFound = True
                                                Exit For
                                            End If
                                        Next

                                        If propertyFound = True Then

                                            ' delete the MAP Excel Property stored as an XML package
                                            Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic.Attributes( _
                                                    "http://www.brimevia.co.uk/MAP/ExcelProperty/" + excelPropertyGuid).DeleteAll()
                                            ' The attributes are deleted before the property
                                            ' itself, and both use the same URI.
                                            .DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(excelPropertyGuid)

                                            ' When the last custom property is gone, the now empty
                                            ' container is removed as well.
                                            If .DataContainer.CustomProperties.CustomPropertyCollection.Count = 0 Then
                                                ' No Custom Properties left
                                                ' Remove data container.

                                                .DataContainer.RemoveDataContainer()
                                            End If

                                        End If

                                    End If
                                Next

                            End If

                        Next

                    Else
                        ' Remove the Control Strip
                        .RemoveControlStripType("cs_ExcelTopic")

                    End If

                End If

            End If


        End With

        ' OK is returned even when no URI was selected and nothing was removed.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Lets the user browse for an .xls or .xlsx file, starting in the Documents folder, and loads
    ''' its worksheets straight away.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked


        Dim dlgOpenExcel As New OpenFileDialog

        dlgOpenExcel.Title = "Select Excel Spreasheet"
        dlgOpenExcel.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        dlgOpenExcel.Filter = "Excel Files (*.xls; *.xlsx)|*.xls; *.xlsx"
        dlgOpenExcel.RestoreDirectory = True

        ' Display the dialog and process result.

        If dlgOpenExcel.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strExcelFilePath = dlgOpenExcel.FileName()
            strExcelFileName = IO.Path.GetFileName(dlgOpenExcel.FileName)
            ' Only the file name is shown in the combo; the full path is kept in strExcelFilePath
            ' for the update.
            cboSpreadsheetFile.Text = strExcelFileName
            PopulateWorkbookList(strExcelFilePath)
            checkGoodToGo()

        Else
            dlgOpenExcel.Dispose()
        End If

    End Sub

#End Region

End Class

End Namespace
