''' <summary>
''' Holds shared editing state for one custom property and applies it to a topic. A caller fills the
''' public fields (new and previous name, type, format options, change flags) and then calls
''' UpdateProperties with a topic. That routine finds the property by its previous name, renames it
''' and its formula text, and sets visibility and format. It writes a value only when flagged.
''' Colour values travel as packed ARGB integers through Color2Integer and Integer2Color.
''' </summary>
Module M_PropertyManager

#Region "public variables"

    Public boolSelection As Boolean = True
    Public pSelection As Boolean = True
    Public oAllPropertyTopics As ArrayList = New ArrayList
    Public oSelectedTopics As ArrayList = New ArrayList
    Public iRowIndex As Integer = 0

    Public boolUpdateFormulas As Boolean = False
    Public boolNameChanged As Boolean = False
    ''' <summary>
    ''' When set, this flag lets UpdateProperties write the sent value in every type case except
    ''' Colour, which ignores it.
    ''' </summary>
    Public boolValueChanged As Boolean = False

    ''' <summary>
    ''' pName is the new property name; pPreviousName is the name used to find the existing property
    ''' and formula.
    ''' </summary>
    Public pName As String
    Public pType As String
    Public pVisible As Boolean
    Public pDecimal As Integer
    Public pCurrencySymbol As String
    Public pDefineLimits As Boolean
    Public pMaxInteger As Integer
    Public pMinInteger As Integer
    Public pTextMax As Integer
    Public pList As String
    Public pAllowEdit As Boolean
    Public pMask As String
    Public pLiteral As String
    Public pValidChars As String
    Public pFileFolder As Boolean

    Public pColour() As Byte
    Public aColor As Byte
    Public rColor As Byte
    Public gColor As Byte
    Public bColor As Byte

    ''' <summary>
    ''' Only the Colour case reads this field; its value is written whatever the change flag says.
    ''' </summary>
    Public iRawColor As Color
    Public pBoolean As Boolean
    Public pDate As Date
    Public pTime As Date
    Public pDateAndTime As Date

    Public PValue As String
    Public pValueList As String
    Public pPreviousName As String
#End Region


    ''' <summary>
    ''' Both loops look for pPreviousName, and a match in the data container overrides one found
    ''' among formula outputs. The topic must hold a property with that name; otherwise oProperty is
    ''' still Nothing when Basic is set.
    ''' </summary>
    Sub UpdateProperties(ByRef oTopic As Mindjet.MindManager.Interop.Topic, ByRef pSentValue As String)

        Dim oProperty As Mindjet.MindManager.Interop.CustomProperty = Nothing
        For Each oFormula As Mindjet.MindManager.Interop.Formula In oTopic.Formulas
            If oFormula.OutputProperty.CustomPropertyName = (pPreviousName) Then
                oProperty = oFormula.OutputProperty
                ' Only bracketed references are renamed in the first matching formula: with "Cost"
                ' renamed to "Price", "[Cost]*2" becomes "[Price]*2".
                oFormula.Text = oFormula.Text.Replace("[" & (pPreviousName) & "]", "[" & pName & "]")
                Exit For
            End If
        Next

        For Each oCustomProperty As Mindjet.MindManager.Interop.CustomProperty In oTopic.DataContainer.CustomProperties.CustomPropertyCollection
            If oCustomProperty.CustomPropertyName = (pPreviousName) Then
                oProperty = oCustomProperty
                oProperty.CustomPropertyName = pName
                Exit For
            End If
        Next

        oProperty.Basic = pVisible

        ' A pType that matches no case changes only the name and visibility.
        Select Case pType
            Case "Number"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                ' An empty sent value is skipped, so clearing the field never clears the stored
                ' value. CDbl parses using the current culture.
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = CDbl(pSentValue)
                End If

            Case "Currency"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                oProperty.CustomPropertyFormat.CurrencySymbol = pCurrencySymbol
                oProperty.CustomPropertyFormat.DecimalPlaces = pDecimal
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = CDbl(pSentValue)
                End If

            Case "Percentage"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                oProperty.CustomPropertyFormat.DecimalPlaces = pDecimal
                If (boolValueChanged) And (pSentValue <> "") Then
                    ' The entry is in percent and the stored value is a fraction: "25" is stored
                    ' as 0.25.
                    oProperty.Value = CDbl(pSentValue) / 100
                End If

            Case "Integer"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger
                oProperty.CustomPropertyFormat.MaximumIntegerLimit = pMaxInteger
                oProperty.CustomPropertyFormat.MinimumIntegerLimit = pMinInteger
                If (boolValueChanged) And (pSentValue <> "") Then
                    ' CInt on a string rounds halves to even, so "2.5" is stored as 2 and "3.5" as
                    ' 4.
                    oProperty.Value = CInt(pSentValue)
                End If

            Case "Text"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText
                oProperty.CustomPropertyFormat.MaximumTextLength = pTextMax
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = pSentValue
                End If

            Case "Multiline Text"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeMultiLineText
                oProperty.CustomPropertyFormat.MaximumTextLength = pTextMax
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = pSentValue
                End If

            Case "List"

                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeList
                ' Old options are removed first so that the list matches pValueList exactly after
                ' the loop.
                oProperty.CustomPropertyFormat.RemoveAllListOptions()
                ' Add our edits/removal of list items.
                oProperty.CustomPropertyFormat.EnableEdit = pAllowEdit
                ' Splitting on both CR and LF and dropping empty entries handles CRLF line ends
                ' and blank lines: "A\r\n\r\nB" yields A and B.
                Dim liste() As String = pValueList.Split(New Char() {Chr(10), Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                With oProperty
                    For i = 0 To liste.Count - 1
                        .CustomPropertyFormat.AddListOption(liste(i))
                    Next
                End With
                ' Only the List case traps a failing value assignment and shows the message.
                ' Format and options are already applied by then and stay in place.
                Try
                    If (boolValueChanged) And (pSentValue <> "") Then
                        oProperty.Value = pSentValue
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


            Case "Masked Field"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeMaskedField
                oProperty.CustomPropertyFormat.SetMaskedFieldOptions(pMask, pLiteral, pValidChars)
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = pSentValue
                End If

            Case "Date"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = CDate(pSentValue)
                End If

            Case "Time"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeTime
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = CDate(pSentValue)
                End If

            Case "Date and Time"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime
                If (boolValueChanged) And (pSentValue <> "") Then
                    Dim d As Date = CDate(pSentValue)
                    ' CDate yields an unspecified kind, and the entered time is stored as is, so
                    ' "10:00" is stored as 10:00.
                    oProperty.Value = d
                End If

            Case "Boolean"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeBoolean
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = CBool(pSentValue)
                End If

            Case "File / Folder"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeFileOrFolderLink
                ' True selects a file link and False selects a folder link.
                If pFileFolder = True Then
                    oProperty.CustomPropertyFormat.FileCustomPropertyType = Mindjet.MindManager.Interop.MmFileCustomPropertyType.mmFileCustomPropertyTypeFile
                ElseIf pFileFolder = False Then
                    oProperty.CustomPropertyFormat.FileCustomPropertyType = Mindjet.MindManager.Interop.MmFileCustomPropertyType.mmFileCustomPropertyTypeFolder
                End If
                If (boolValueChanged) And (pSentValue <> "") Then
                    oProperty.Value = pSentValue
                End If

            Case "Colour"
                oProperty.CustomPropertyFormat.FormatType = Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeColor
                ' The colour is written every time this case runs, taken from iRawColor rather
                ' than from pSentValue.
                oProperty.Value = Color2Integer(iRawColor)

        End Select

    End Sub

    ''' <summary>
    ''' ToArgb packs alpha, red, green and blue into one Int32, so opaque colours are negative.
    ''' Opaque red (FF FF 00 00) gives -65536.
    ''' </summary>
    Public Function Color2Integer(ByVal c As Color) As Integer
        Return c.ToArgb()
    End Function

    ''' <summary>
    ''' This reverses Color2Integer: FromArgb(-65536) gives opaque red. The result is not a named
    ''' colour, so comparing it with Color.Red by equality is False.
    ''' </summary>
    Public Function Integer2Color(ByVal colorValue As Integer) As Color
        Return Color.FromArgb(colorValue)
    End Function

End Module
