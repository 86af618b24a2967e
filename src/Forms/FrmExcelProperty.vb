' Runs a dialog that links an Excel cell to a MindManager custom property on each selected topic.
' Known spreadsheets come from a current-user registry key whose value names are file names and
' whose value data are paths; a file picker can add another. Choosing a file opens a hidden Excel
' instance to list its worksheets. The column and row boxes are filtered as the user types, and
' checkGoodToGo enables Insert only when every required input is filled. On Insert, the form
' fields are copied from the controls, a GUID-keyed property and its source attributes are written
' per topic, and UpdateExcelProperty may reopen the workbook to read the cell.
Imports Microsoft.Office.Interop
Imports Mindjet.MindManager.Interop
Imports Microsoft.Win32

Namespace Forms
''' <summary>
''' Controls unlock in a chain: the sheet list after a workbook is read, row and column after a
''' sheet is chosen, the type list after a name is typed, and the currency symbol only for the
''' Currency type.
''' </summary>
Public Class FrmExcelProperty

    'Declare animator object
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    'Add declarations for use of the class
    Dim strExcelFileName As String = "" 'The name of the spreadsheet
    ''' <summary>
    ''' Set either from the registry value data for a listed file or from the file picker, and read
    ''' later as the source path for the property.
    ''' </summary>
    Dim strExcelFilePath As String = "" 'The path to the spreadsheet
    Dim strExcelWorkBookName As String = "" 'The name of the workbook within the spreadsheet
    Dim strExcelRow As String = "" 'The row number for the active cell within the workbook
    Dim strExcelCol As String = "" 'The column number (A123 for example) for the active cell within the workbook
    Dim excelPropertyName As String = "" 'Property Name
    Dim excelPropertyRange As String = "" 'Property Range
    Dim excelPropertySheet As String = "" 'Property Sheet
    Dim excelPropertyFile As String = "" 'Property File
    ''' <summary>
    ''' Kept across topics in one Insert, so a topic whose read is skipped or fails keeps the value
    ''' stored for the previous one (0 if none).
    ''' </summary>
    Dim excelPropertyValue As Double 'Property Value
    Dim excelPropertyType As String 'Type of Property (number, currency, percentage)
    Dim excelCurrencyType As String 'Type of switch for Currency Format (mmCustomPropertyFormatTypeCurrency)
    Dim Regkey As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Opened writable in the constructor only to fill the file list; the other handlers open the
    ''' same key again.
    ''' </summary>
    Dim oKeyExcelFileList As RegistryKey
    ''' <summary>
    ''' Characters kept by txtRow_TextChanged; anything else is stripped as it is typed.
    ''' </summary>
    Dim rowCharactersAllowed As String = "1234567890"
    ''' <summary>
    ''' Only uppercase letters are kept, so a typed lowercase "b" is removed rather than converted.
    ''' </summary>
    Dim colCharactersAllowed As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    ''' <summary>
    ''' Releases a COM wrapper until its reference count reaches zero; a non-COM object leaves
    ''' refcount at 0, so the loop runs once and exits. GC.Collect runs even after an error, so
    ''' wrappers held elsewhere are also finalised.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            Dim refcount As Integer = 0
            Do
                If System.Runtime.InteropServices.Marshal.IsComObject(obj) Then refcount = System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            Loop While refcount > 0
        Catch ex As Exception
            MsgBox("Error releasing object" + ex.ToString)
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the names of the workbook's worksheets to cboSpreadsheetWorkbook, so callers clear
    ''' the list first. Excel is always closed, quit and released in Finally, but if opening fails
    ''' the exception propagates and the sheet list stays disabled.
    ''' </summary>
    Private Sub PopulateWorkbookList(ByRef excelFilePath As String)

        'Declare the variables of type workbook and worksheet
        Dim objExcelApp As Excel.Application
        Dim objExcelBook As Excel.Workbook = Nothing
        Dim objExcelSheet As Excel.Worksheet = Nothing

        'Create a new instance of Excel
        objExcelApp = New Excel.Application

        Try
            'Connect to the requested workbook
            objExcelBook = objExcelApp.Workbooks.Open(excelFilePath)

            'Don't show Excel
            objExcelApp.Visible = False

            ' The same loop variable is released in Finally; after the loop it refers to the last
            ' sheet visited.
            For Each objExcelSheet In objExcelBook.Worksheets
                Me.cboSpreadsheetWorkbook.Items.Add(objExcelSheet.Name)
            Next
        Finally
            'Close the spreadsheet without saving changes.
            If objExcelBook IsNot Nothing Then objExcelBook.Close()

            'Quit Excel 
            objExcelApp.Quit()

            'clean up the excel instances
            If objExcelSheet IsNot Nothing Then ReleaseObject(objExcelSheet)
            If objExcelBook IsNot Nothing Then ReleaseObject(objExcelBook)
            ReleaseObject(objExcelApp)
        End Try

        'Enables the combobox Workbook selector
        cboSpreadsheetWorkbook.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the target cell into the given property, using the fields btnInsert_Clicked fills
    ''' beforehand (file, sheet, range, type, currency symbol). It sets the display format, stores a
    ''' numeric value in both excelPropertyValue and the property, and marks the property read-only
    ''' when the cell holds a formula.
    ''' </summary>
    Private Sub UpdateExcelProperty(ByRef excelProperty As CustomProperty)

        'Declare the variables of type workbook and worksheet
        Dim objExcelApp As Excel.Application
        Dim objExcelBook As Excel.Workbook = Nothing
        Dim objExcelSheet As Excel.Worksheet = Nothing
        Dim objExcelRange As Excel.Range = Nothing

        'Create a new instance of Excel
        objExcelApp = New Excel.Application

        Try
            'Connect to the requested workbook
            objExcelBook = objExcelApp.Workbooks.Open(excelPropertyFile)

            'Enable the sheet that we want to use
            objExcelSheet = objExcelBook.Worksheets(excelPropertySheet)

            'Don't show Excel
            objExcelApp.Visible = False

            'Set the properties for the Custom Property
            objExcelRange = objExcelSheet.Range(excelPropertyRange)

            'Check the selected property type and add the correct custom property format type for it
            Select Case excelPropertyType
                ' Only these three type names are matched; any other text leaves the Real format
                ' the property was created with.
                Case "Number"
                    excelProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                Case "Currency"
                    excelProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                    excelProperty.CustomPropertyFormat.CurrencySymbol = excelCurrencyType
                Case "Percentage"
                    excelProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
            End Select

            ' A text cell shows the error and changes neither the property nor excelPropertyValue.
            If IsNumeric(objExcelRange.Value) Then
                excelPropertyValue = CDbl(objExcelRange.Value)
                excelProperty.Value = CDbl(objExcelRange.Value) 'get the current value        
                ' A formula cell is made read-only because its value is recomputed in Excel, so an
                ' edit in the map would not reach the sheet.
                If objExcelRange.HasFormula = True Then
                    excelProperty.ReadOnly = True
                Else
                    excelProperty.ReadOnly = False
                End If
            Else
                MsgBox("The cell entered does not contain a numerical value.", MsgBoxStyle.Critical, "MAP Excel Property Error")
            End If
        Finally
            'Close the spreadsheet
            If objExcelBook IsNot Nothing Then objExcelBook.Close()

            'Quit Excel and release objects
            objExcelApp.Quit()
            If objExcelRange IsNot Nothing Then ReleaseObject(objExcelRange)
            If objExcelSheet IsNot Nothing Then ReleaseObject(objExcelSheet)
            If objExcelBook IsNot Nothing Then ReleaseObject(objExcelBook)
            ReleaseObject(objExcelApp)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the file combo with the registry value names; the paths stay in the value data and are
    ''' looked up on selection.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        'Retrieve key of registry to check excel file list
        Me.oKeyExcelFileList = Registry.CurrentUser.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)

        Dim arrayFileNames() As String = oKeyExcelFileList.GetValueNames

        For Each fileName In arrayFileNames
            cboSpreadsheetFile.Items.Add(fileName)
        Next

    End Sub

    ''' <summary>
    ''' Row and column entry make sense only once a sheet is chosen; checkGoodToGo is rechecked
    ''' because the sheet name is one of its required fields.
    ''' </summary>
    Private Sub cboSpreadsheetWorkbook_TextChanged(sender As Object, e As EventArgs) Handles cboSpreadsheetWorkbook.TextChanged
        If Not cboSpreadsheetWorkbook.Text = "" Then
            txtCol.Enabled = True
            txtRow.Enabled = True
        Else
            txtCol.Enabled = False
            txtRow.Enabled = False
        End If
        checkGoodToGo()
    End Sub

    ''' <summary>
    ''' Finds the selected name among the registry values, takes its stored path, and lists the
    ''' workbook's sheets if the file still exists. A missing file, or a name not present in the
    ''' key, ends in the prompt to delete that value and rebuild the list from the registry.
    ''' </summary>
    Private Sub cboSpreadsheetFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpreadsheetFile.SelectedIndexChanged
        Dim status = True
        Dim selectedFileName = cboSpreadsheetFile.Text
        Dim excelFileValid = False
        Dim fileListKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)
        For Each plan In fileListKey.GetValueNames
            If plan = selectedFileName Then
                Me.strExcelFilePath = fileListKey.GetValue(plan).ToString 'Populate the variable with the associate path to the spreadsheet
                Me.strExcelFileName = plan
                ' Exit For in both branches stops at the first matching name, so excelFileValid
                ' reflects that entry alone.
                If System.IO.File.Exists(strExcelFilePath) Then 'Check that the path exists
                    excelFileValid = True
                    Exit For
                Else
                    excelFileValid = False
                    Exit For
                End If
            End If
        Next
        If excelFileValid Then
            If excelFileValid = status Then
                Me.cboSpreadsheetWorkbook.Items.Clear()
                Me.PopulateWorkbookList(strExcelFilePath)
            End If
        Else
            If MsgBox("MAP could not find this entry. Do you wish to remove it from the list?", MsgBoxStyle.YesNo, "MAP Excel Property Spreadsheet not found!") = MsgBoxResult.Yes Then
                For Each plan In fileListKey.GetValueNames
                    If plan = selectedFileName Then
                        fileListKey.DeleteValue(plan)
                    End If
                Next
                cboSpreadsheetFile.Items.Clear()
                For Each plan In fileListKey.GetValueNames
                    cboSpreadsheetFile.Items.Add(plan)
                Next
            End If
        End If
        checkGoodToGo()
    End Sub

    ''' <summary>
    ''' Removes every character not in rowCharactersAllowed, then restores the caret. For example,
    ''' typing "a" at the end of "12" gives caret 3; the text becomes "12" and the caret is set to 3
    ''' - 1 = 2. Setting Text may raise this handler again, but that pass finds nothing to strip.
    ''' </summary>
    Private Sub txtRow_TextChanged(sender As Object, e As EventArgs) Handles txtRow.TextChanged
        Dim nonNumericText = txtRow.Text
        Dim aCharacter As String
        Dim selStart = txtRow.SelectionStart
        Dim selAdj As Integer

        For i = 0 To txtRow.Text.Length - 1
            aCharacter = txtRow.Text.Substring(i, 1)
            If rowCharactersAllowed.Contains(aCharacter) = False Then
                nonNumericText = nonNumericText.Replace(aCharacter, String.Empty)
                ' This is a flag rather than a count, so the caret moves back one place however
                ' many characters were removed.
                selAdj = 1
            End If
        Next

        txtRow.Text = nonNumericText
        txtRow.Select(selStart - selAdj, 0)
        Me.checkGoodToGo()
    End Sub

    ''' <summary>
    ''' Same filtering as txtRow_TextChanged, using the uppercase letter set, so "b2" becomes "2".
    ''' </summary>
    Private Sub txtCol_TextChanged(sender As Object, e As EventArgs) Handles txtCol.TextChanged
        Dim nonCharacterText = txtCol.Text
        Dim selStart = txtCol.SelectionStart
        Dim aCharacter As String
        Dim selAdj As Integer

        For i = 0 To txtCol.Text.Length - 1
            aCharacter = txtCol.Text.Substring(i, 1)
            If colCharactersAllowed.Contains(aCharacter) = False Then
                nonCharacterText = nonCharacterText.Replace(aCharacter, String.Empty)
                selAdj = 1
            End If
        Next

        txtCol.Text = nonCharacterText
        txtCol.Select(selStart - selAdj, 0)
        Me.checkGoodToGo()
    End Sub

    ''' <summary>
    ''' Insert is enabled only when file, sheet, row, column, property name and type are all
    ''' non-empty; the currency symbol is not required, even for Currency.
    ''' </summary>
    Private Sub checkGoodToGo()
        If Not cboSpreadsheetFile.Text = "" And Not cboSpreadsheetWorkbook.Text = "" And Not txtRow.Text = "" And Not txtCol.Text = "" And Not txtPropertyName.Text = "" And Not cboPropertyType.Text = "" Then
            btnInsert.Enabled = True
        Else
            btnInsert.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The type list stays disabled until a name exists, so clearing the name also blocks choosing
    ''' a type.
    ''' </summary>
    Private Sub txtPropertyName_TextChanged(sender As Object, e As EventArgs) Handles txtPropertyName.TextChanged
        If txtPropertyName.Text.Length > 0 Then
            cboPropertyType.Enabled = True
        Else
            cboPropertyType.Enabled = False
        End If
        checkGoodToGo()
    End Sub

    ''' <summary>
    ''' The symbol list is used only when UpdateExcelProperty takes its Currency branch, so it is
    ''' enabled only for that type.
    ''' </summary>
    Private Sub cboPropertyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPropertyType.SelectedIndexChanged
        If cboPropertyType.Text = "Currency" Then
            cboCurrencySymbol.Enabled = True
        Else
            cboCurrencySymbol.Enabled = False
        End If
        checkGoodToGo()
    End Sub

    ''' <summary>
    ''' Creates one Excel-linked custom property on each selected topic. Topics that already have a
    ''' custom-property container get one unless a name clash is found; topics with no container get
    ''' a new container first; topics with any other container type are only warned about. The
    ''' dialog then returns OK.
    ''' </summary>
    Private Sub btnInsert_Clicked(sender As Object, e As EventArgs) Handles btnInsert.Click

        ' strExcelFilePath is already set here, either by choosing a listed file or by the browse
        ' link.
        MAPforMindManager.MMapSettings.CreateExcelPropertyFileListRegistryKeys(cboSpreadsheetFile.Text, strExcelFilePath)

        'Populate the property variables
        excelPropertyName = txtPropertyName.Text
        ' Column letters come before row digits, so "B" and "12" give the cell reference "B12".
        excelPropertyRange = txtCol.Text & txtRow.Text
        excelPropertySheet = cboSpreadsheetWorkbook.Text
        excelPropertyFile = strExcelFilePath
        excelCurrencyType = cboCurrencySymbol.Text
        excelPropertyType = cboPropertyType.Text

        'Check for a selected Topic or Topics
        Dim sectionID As String
        ' Only topics in the active document's selection are processed, and each one may open
        ' Excel separately through UpdateExcelProperty.
        For Each mmTopic As Mindjet.MindManager.Interop.Topic In MAPforMindManager.Connect.OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If mmTopic.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                Dim existingPropertyID As Boolean = False
                'check if we have a Custom Property data container
                If mmTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    'check if there is an existing property that has the same name as the one we are trying to create
                    For Each existingProperty As CustomProperty In mmTopic.DataContainer.CustomProperties.CustomPropertyCollection
                        ' The test is a substring match, so creating "Cost" is skipped when "Total
                        ' Cost (xls)" already exists. A clash skips the topic with no message.
                        If existingProperty.CustomPropertyName.Contains(excelPropertyName) Then
                            existingPropertyID = True
                        End If
                    Next
                    If Not existingPropertyID Then
                        'No existing property so we are clear to create it               
                        sectionID = "MAPEXCELP:" & System.Guid.NewGuid.ToString
                        Dim excelProperty As Mindjet.MindManager.Interop.CustomProperty = mmTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(sectionID, excelPropertyName & " (xls)", Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyName", excelPropertyName)
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyGuid", sectionID)
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyRange", excelPropertyRange)
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertySheet", excelPropertySheet)
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyFile", excelPropertyFile)
                        ' Written before the cell is read, using the current field value; the read
                        ' below overwrites it when reading is enabled.
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyValue", CStr(excelPropertyValue))
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyType", excelPropertyType)
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelCurrencyType", excelCurrencyType)

                        ' When extended properties are enabled, the cell is not read here, and the
                        ' attribute keeps the value written above.
                        If Not My.Settings.SettExtendedPropertiesEnabled Then
                            UpdateExcelProperty(excelProperty) ' Populate the Excel property value and Read Only status
                            mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyValue", CStr(excelPropertyValue))
                        End If

                        ' The check keeps a topic from getting a second Excel control strip when
                        ' it already has one.
                        If Not mmTopic.ContainsControlStripType("cs_ExcelTopic") Then
                            mmTopic.AddControlStripType("cs_ExcelTopic")
                        End If
                    End If
                ElseIf mmTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    ' A new container cannot hold a clashing name, so this branch creates the
                    ' property without the duplicate check.
                    sectionID = "MAPEXCELP:" & System.Guid.NewGuid.ToString
                    'add a custom property data section as we have a free topic
                    mmTopic.DataContainer.InsertCustomProperties()
                    Dim excelProperty As Mindjet.MindManager.Interop.CustomProperty = mmTopic.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(sectionID, excelPropertyName & " (xls)", Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyName", excelPropertyName)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyGuid", sectionID)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyRange", excelPropertyRange)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertySheet", excelPropertySheet)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyFile", excelPropertyFile)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyValue", CStr(excelPropertyValue))
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyType", excelPropertyType)
                    mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelCurrencyType", excelCurrencyType)

                    If Not My.Settings.SettExtendedPropertiesEnabled Then
                        UpdateExcelProperty(excelProperty) ' Populate the Excel property value and Read Only status
                        mmTopic("http://www.brimevia.co.uk/MAP/ExcelProperty/" & sectionID).SetAttributeValue("ExcelPropertyValue", CStr(excelPropertyValue))
                    End If

                    If Not mmTopic.ContainsControlStripType("cs_ExcelTopic") Then
                        mmTopic.AddControlStripType("cs_ExcelTopic")
                    End If
                Else
                    'We cannot add to a table type container so warn the user
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "MAP Extended Properties Error")
                End If
            End If
        Next
        ' Setting DialogResult on a modal form closes it, even when some topics were skipped.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Browses for an .xls or .xlsx file, starting in the user's Documents folder. A chosen file
    ''' fills the path and name and lists its sheets; the registry entry is only written later by
    ''' Insert. The dialog is disposed whether or not a file is chosen.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Create an OpenFileDialog object
        Dim strOpenFileDialog As OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        strOpenFileDialog.Title = "Select Excel Spreadsheet"
        strOpenFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        strOpenFileDialog.Filter = "Excel Files (*.xls; *.xlsx)|*.xls; *.xlsx"
        strOpenFileDialog.RestoreDirectory = True

        If strOpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' A file was selected

            Me.strExcelFilePath = strOpenFileDialog.FileName 'Populate the variable with the full path to the spreadsheet
            Me.strExcelFileName = System.IO.Path.GetFileName(strOpenFileDialog.FileName)
            ' Only the display text is set, so the path comes from the picker rather than from a
            ' registry lookup.
            Me.cboSpreadsheetFile.Text = strExcelFileName
            Me.cboSpreadsheetWorkbook.Items.Clear()
            PopulateWorkbookList(Me.strExcelFilePath)
            checkGoodToGo()
            strOpenFileDialog.Dispose()

        Else
            strOpenFileDialog.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Clears every field and returns Cancel, so the caller closes the form without adding any
    ''' property.
    ''' </summary>
    Private Sub btnClose_Clicked(sender As Object, e As EventArgs) Handles btnClose.Click
        strExcelFileName = Nothing
        strExcelFilePath = Nothing
        strExcelWorkBookName = Nothing
        strExcelRow = Nothing
        strExcelCol = Nothing
        excelPropertyName = Nothing
        excelPropertyRange = Nothing
        excelPropertySheet = Nothing
        excelPropertyFile = Nothing
        excelPropertyValue = Nothing
        excelPropertyType = Nothing
        excelCurrencyType = Nothing
        Regkey = Nothing
        oKeyExcelFileList = Nothing
        rowCharactersAllowed = Nothing
        colCharactersAllowed = Nothing
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
End Namespace
