Imports Mindjet.MindManager.Interop

''' <summary>
''' Renames, retypes, revalues or deletes one property in the selected topics or across the map,
''' through the fields and UpdateProperties of M_PropertyManager.
''' </summary>
Public Class F_PropertyManager

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' The box starts from the module's boolSelection. If that changes its state,
        ' CheckedChanged fills the list once, and the call below fills it again.
        cbxSelectionOnly.Checked = M_PropertyManager.boolSelection
        Me.PopulateProperties()

    End Sub

    ''' <summary>Lists every property name held by a topic in the map, or in the selection only.</summary>
    Private Sub PopulateProperties()
        ' Each name is listed once, however many topics hold it. Only topics whose container is
        ' the custom-properties type contribute names.
        cbxPropertyList.Items.Clear()
        For Each t As Topic In Me.ScopeTopics()
            If t.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                For Each cp As CustomProperty In t.DataContainer.CustomProperties.CustomPropertyCollection
                    If Not cbxPropertyList.Items.Contains(cp.CustomPropertyName) Then cbxPropertyList.Items.Add(cp.CustomPropertyName)
                Next
            End If
        Next
        ' Setting Sorted after filling the list sorts the items already added.
        cbxPropertyList.Sorted = True
        ' Apply and Delete stay disabled until a listed property is chosen and its details are
        ' loaded.
        btnApply.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' OfType drops selected objects that are not topics. Without the checkbox, every topic in the
    ''' map is returned.
    ''' </summary>
    Private Function ScopeTopics() As ArrayList
        Dim oTopics As New ArrayList
        If cbxSelectionOnly.Checked Then
            For Each t As Topic In Connect.OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                oTopics.Add(t)
            Next
        Else
            For Each t As Topic In Connect.OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics, False)
                oTopics.Add(t)
            Next
        End If
        Return oTopics
    End Function

    ''' <summary>
    ''' Returns the first property whose name matches, or Nothing when the topic has another
    ''' container type or holds no such name.
    ''' </summary>
    Private Shared Function FindProperty(t As Topic, sName As String) As CustomProperty
        If t.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            For Each cp As CustomProperty In t.DataContainer.CustomProperties.CustomPropertyCollection
                If cp.CustomPropertyName = sName Then Return cp
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>Fills the module's topic lists with the topics holding the chosen property.</summary>
    Private Sub FillTopicLists(sName As String)
        ' Both lists are refilled on every call, whatever the checkbox says. Callers then choose
        ' one of them through boolSelection. Every topic added holds sName, so FindProperty on it
        ' cannot return Nothing.
        M_PropertyManager.oAllPropertyTopics.Clear()
        M_PropertyManager.oSelectedTopics.Clear()
        For Each t As Topic In Connect.OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics, False)
            If FindProperty(t, sName) IsNot Nothing Then M_PropertyManager.oAllPropertyTopics.Add(t)
        Next
        For Each t As Topic In Connect.OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If FindProperty(t, sName) IsNot Nothing Then M_PropertyManager.oSelectedTopics.Add(t)
        Next
    End Sub

    Private Sub cbxSelectionOnly_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSelectionOnly.CheckedChanged
        Me.PopulateProperties()
    End Sub

    ''' <summary>Shows the name, type and format of the chosen property as its first topic holds it.</summary>
    Private Sub cbxPropertyList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPropertyList.SelectedIndexChanged
        ' Only the first topic in scope that holds the name supplies the format shown. Other
        ' topics may hold the property with other settings.
        Dim cp As CustomProperty = Nothing
        For Each t As Topic In Me.ScopeTopics()
            cp = FindProperty(t, cbxPropertyList.Text)
            If cp IsNot Nothing Then Exit For
        Next
        If cp Is Nothing Then Return
        txtNewPropertyName.Text = cp.CustomPropertyName
        ' The value box is cleared, so Apply with no typed value leaves every topic's value as it
        ' was.
        txtValue.Text = ""
        cbVisible.Checked = cp.Basic
        With cp.CustomPropertyFormat
            Select Case .FormatType
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal : cbxPropertyType.Text = "Number"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency : cbxPropertyType.Text = "Currency"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage : cbxPropertyType.Text = "Percentage"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger : cbxPropertyType.Text = "Integer"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeMultiLineText : cbxPropertyType.Text = "Multiline Text"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList : cbxPropertyType.Text = "List"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeMaskedField : cbxPropertyType.Text = "Masked Field"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate : cbxPropertyType.Text = "Date"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeTime : cbxPropertyType.Text = "Time"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime : cbxPropertyType.Text = "Date and Time"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeBoolean : cbxPropertyType.Text = "Boolean"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink : cbxPropertyType.Text = "File / Folder"
                Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeColor : cbxPropertyType.Text = "Colour"
                Case Else : cbxPropertyType.Text = "Text"
            End Select
            ' Values are clamped because NumericUpDown.Value throws outside Minimum..Maximum. For
            ' example, 12 decimal places against a Maximum of 10 shows 10.
            nudDecimal.Value = Math.Max(nudDecimal.Minimum, Math.Min(nudDecimal.Maximum, .DecimalPlaces))
            txtCurrencySymbol.Text = .CurrencySymbol
            nudMinInteger.Value = Math.Max(nudMinInteger.Minimum, Math.Min(nudMinInteger.Maximum, .MinimumIntegerLimit))
            nudMaxInteger.Value = Math.Max(nudMaxInteger.Minimum, Math.Min(nudMaxInteger.Maximum, .MaximumIntegerLimit))
            nudTextMax.Value = Math.Max(nudTextMax.Minimum, Math.Min(nudTextMax.Maximum, .MaximumTextLength))
            cbAllowEdit.Checked = .EnableEdit
            cbFileLink.Checked = (.FileCustomPropertyType = MmFileCustomPropertyType.mmFileCustomPropertyTypeFile)
            Dim sOptions As New List(Of String)
            ' List options are read from index 1 up to the count. They are joined one per line,
            ' which is the text btnApply_Click hands back as pValueList.
            For i = 1 To .GetListOptionCount
                sOptions.Add(.GetListOption(i))
            Next
            txtListOptions.Text = String.Join(vbCrLf, sOptions)
            ' The colour button changes only when the stored value is numeric. Otherwise it keeps
            ' the colour from the previous property.
            If .FormatType = MmCustomPropertyFormatType.mmCustomPropertyFormatTypeColor AndAlso IsNumeric(cp.Value) Then
                btnColour.BackColor = M_PropertyManager.Integer2Color(CInt(cp.Value))
            End If
        End With
        btnApply.Enabled = True
        btnDelete.Enabled = True
    End Sub

    Private Sub cbxPropertyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPropertyType.SelectedIndexChanged
        ' Only the options of the chosen type can be changed.
        Dim sType As String = cbxPropertyType.Text
        ' Only the controls that belong to the chosen type are enabled. The value box is disabled
        ' for Colour, because btnColour supplies that value through iRawColor.
        nudDecimal.Enabled = (sType = "Currency" Or sType = "Percentage")
        txtCurrencySymbol.Enabled = (sType = "Currency")
        nudMinInteger.Enabled = (sType = "Integer")
        nudMaxInteger.Enabled = (sType = "Integer")
        nudTextMax.Enabled = (sType = "Text" Or sType = "Multiline Text")
        txtListOptions.Enabled = (sType = "List")
        cbAllowEdit.Enabled = (sType = "List")
        txtMask.Enabled = (sType = "Masked Field")
        txtLiteral.Enabled = (sType = "Masked Field")
        txtValidChars.Enabled = (sType = "Masked Field")
        cbFileLink.Enabled = (sType = "File / Folder")
        btnColour.Enabled = (sType = "Colour")
        txtValue.Enabled = (sType <> "Colour")
    End Sub

    Private Sub btnColour_Click(sender As Object, e As EventArgs) Handles btnColour.Click
        ' The dialog opens on the button's current colour, and Cancel leaves that colour
        ' unchanged.
        Using cd As New ColorDialog With {.Color = btnColour.BackColor}
            If cd.ShowDialog() = DialogResult.OK Then btnColour.BackColor = cd.Color
        End Using
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' The name chosen in the list is read first, because it is the name the topics still
        ' carry. A blank new name falls back to it, which leaves boolNameChanged False.
        pPreviousName = cbxPropertyList.Text
        pName = If(txtNewPropertyName.Text.Trim.Length > 0, txtNewPropertyName.Text.Trim, pPreviousName)
        pType = cbxPropertyType.Text
        pVisible = cbVisible.Checked
        pDecimal = CInt(nudDecimal.Value)
        pCurrencySymbol = txtCurrencySymbol.Text
        pMinInteger = CInt(nudMinInteger.Value)
        pMaxInteger = CInt(nudMaxInteger.Value)
        pTextMax = CInt(nudTextMax.Value)
        pValueList = txtListOptions.Text
        pAllowEdit = cbAllowEdit.Checked
        pMask = txtMask.Text
        pLiteral = txtLiteral.Text
        pValidChars = txtValidChars.Text
        pFileFolder = cbFileLink.Checked
        iRawColor = btnColour.BackColor
        PValue = txtValue.Text
        boolSelection = cbxSelectionOnly.Checked
        ' pSelection and boolSelection both take the checkbox state.
        pSelection = boolSelection
        boolNameChanged = (pName <> pPreviousName)
        ' An empty value keeps each topic's own value.
        boolValueChanged = (PValue.Length > 0)

        ' Topics are looked up under the old name, because no rename has been applied yet.
        FillTopicLists(pPreviousName)
        ' An exception ends the loop, and topics already updated keep their changes.
        Try
            For Each oTopic As Topic In If(boolSelection, oSelectedTopics, oAllPropertyTopics)
                UpdateProperties(oTopic, PValue)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Property Manager Error!")
        End Try
        ' The list is rebuilt, which disables Apply and Delete again. The combo text is then set
        ' to the name the property now has.
        Me.PopulateProperties()
        cbxPropertyList.Text = pName
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sName As String = cbxPropertyList.Text
        ' Any answer other than Yes returns without changing the map.
        If MsgBox("Delete the Property """ & sName & """ from " & If(cbxSelectionOnly.Checked, "the selected Topics?", "every Topic in the Map?"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Property Manager") <> MsgBoxResult.Yes Then Return
        boolSelection = cbxSelectionOnly.Checked
        FillTopicLists(sName)
        For Each oTopic As Topic In If(boolSelection, oSelectedTopics, oAllPropertyTopics)
            ' Each topic in the chosen list holds sName, because FillTopicLists put it there for
            ' that reason. The property is removed by its Uri.
            oTopic.DataContainer.CustomProperties.CustomPropertyCollection.RemoveCustomProperty(FindProperty(oTopic, sName).Uri)
        Next
        Me.PopulateProperties()
    End Sub

    ''' <summary>
    ''' The form is not closed directly. Setting DialogResult ends a modal ShowDialog.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Under ShowDialog this also closes the form.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
