' Orders MindManager topics by the value of one custom property, whose name is read from
' M_SortByProperty.s_Property at every comparison, so that name must be set before a sort starts
' and must not change during it. A TopicPropertyComparer is built with one
' TopicPropertyCompareType, and its Compare method is handed to an IComparer-based sort. Compare
' casts both arguments to Topic, pulls the property from each, and compares the two values as
' text, whole numbers, reals or dates, as the type dictates. Topics that lack the property, or
' whose data container holds no custom properties, get a large placeholder value so they land
' after real values in an ascending sort.
Imports System.Collections
Imports Microsoft.Office.Interop

Namespace Capabilities.SortByProperty
Module M_CompareProperties
    ''' <summary>
    ''' Picks how the property's value is read and compared; DateType, DateTimeType and TimeType all
    ''' share the same Date comparison, and BooleanType is compared as text.
    ''' </summary>
    Public Enum TopicPropertyCompareType
        TextType
        IntegerType
        RealType
        DateType
        PercentageType
        CurrencyType
        BooleanType
        DateTimeType
        TimeType
    End Enum
    ''' <summary>
    ''' Holds a compare type fixed at construction, so one instance sorts by one type only; sorting
    ''' by another type needs a new comparer.
    ''' </summary>
    Public Class TopicPropertyComparer
        Implements IComparer

        ''' <summary>
        ''' Set only in the constructor and exposed read-only through CompareType.
        ''' </summary>
        Private _CompareType As TopicPropertyCompareType

        Public ReadOnly Property CompareType() As TopicPropertyCompareType
            Get
                Return _CompareType
            End Get
        End Property

        Public Sub New(ByVal compareType As TopicPropertyCompareType)
            _CompareType = compareType
        End Sub

        ''' <summary>
        ''' Returns a negative number when x sorts first, zero when the two are equal and a positive
        ''' number when y sorts first, as IComparer requires. Each case fills a pair of values with
        ''' identical lookup code, first for x and then for y, and then hands them to the built-in
        ''' comparison of that value type.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements IComparer.Compare
            Dim retVal As Integer

            Dim tpx As Mindjet.MindManager.Interop.Topic
            Dim tpy As Mindjet.MindManager.Interop.Topic
            ' Both arguments must be Topic objects; CType throws InvalidCastException for anything
            ' else, which aborts the whole sort.
            tpx = CType(x, Mindjet.MindManager.Interop.Topic)
            tpy = CType(y, Mindjet.MindManager.Interop.Topic)

            ' Every TopicPropertyCompareType member has a case here, so retVal is assigned for any
            ' defined enum value.
            Select Case Me.CompareType
                Case TopicPropertyCompareType.TextType
                    ' "zzz" stands in for a missing text value; String.Compare is culture-aware,
                    ' so such topics land after most ordinary words, though any text that orders
                    ' after "zzz" still sorts later.
                    Dim tX As String = "zzz"
                    ' Only a topic whose data container is of the custom-properties kind is
                    ' searched; a topic with any other kind keeps the placeholder.
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        ' Scans the property collection in order and stops at the first property
                        ' whose name equals the shared sort name, so if two properties share that
                        ' name the first one wins.
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                ' The displayed text is compared as a string, so numbers shown as
                                ' text order character by character, e.g. "10" sorts before "9".
                                tX = c.DisplayValue
                                ' Leaving the loop at the first match matters; without the jump,
                                ' later non-matching properties would reach the Else branch and
                                ' overwrite the found value with the placeholder.
                                GoTo Finshed_TextX
                            Else
                                ' Only reached before a match, so a topic with no matching
                                ' property ends the loop still holding the placeholder.
                                tX = "zzz"
                            End If
                        Next
Finshed_TextX:
                    Else
                        tX = "zzz"
                    End If
                    Dim tY As String = "zzz"
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                tY = c.DisplayValue
                                GoTo Finshed_TextY
                            Else
                                tY = "zzz"
                            End If
                        Next
Finshed_TextY:
                    Else
                        tY = "zzz"
                    End If
                    ' Two placeholders compare as zero, so topics that both lack the property
                    ' count as equal and their relative order is left to the sort.
                    retVal = String.Compare(tX, tY)

                Case TopicPropertyCompareType.IntegerType
                    ' 99999999 puts topics without the property after any smaller whole number; a
                    ' real value above it still sorts later.
                    Dim nX As Integer = 99999999
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                ' The display value is converted to Integer on assignment, so it
                                ' must hold something convertible to a whole number; a value that
                                ' cannot convert raises an exception out of Compare.
                                nX = c.DisplayValue
                                GoTo Finshed_IntegerX
                            Else
                                nX = 99999999
                            End If
                        Next
Finshed_IntegerX:
                    Else
                        nX = 99999999
                    End If
                    Dim nY As Integer = 99999999
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                nY = c.DisplayValue
                                GoTo Finshed_IntegerY
                            Else
                                nY = 99999999
                            End If
                        Next
Finshed_IntegerY:
                    Else
                        nY = 99999999
                    End If
                    ' For example, 3 against the placeholder 99999999 returns a negative number,
                    ' so the topic holding 3 sorts first.
                    retVal = nX.CompareTo(nY)

                Case TopicPropertyCompareType.RealType
                    ' Uses the same placeholder as the integer case, now as a Double; the display
                    ' value is converted to Double on assignment, so fractional values keep their
                    ' fraction.
                    Dim rX As Double = 99999999
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                rX = c.DisplayValue
                                GoTo Finshed_RealX
                            Else
                                rX = 99999999
                            End If
                        Next
Finshed_RealX:
                    Else
                        rX = 99999999
                    End If
                    Dim rY As Double = 99999999
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                rY = c.DisplayValue
                                GoTo Finshed_RealY
                            Else
                                rY = 99999999
                            End If
                        Next
Finshed_RealY:
                    Else
                        rY = 99999999
                    End If
                    retVal = rX.CompareTo(rY)

                Case TopicPropertyCompareType.DateType
                    ' The display value is converted to Date on assignment, so the shown text must
                    ' be convertible to a date or Compare raises an exception.
                    Dim dtX As Date = New Date(2200, 1, 1)
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                dtX = c.DisplayValue
                                GoTo Finshed_DateX
                            Else
                                ' The far-future date sorts missing values after any earlier date.
                                dtX = New Date(2200, 1, 1)
                            End If
                        Next
Finshed_DateX:
                    Else
                        dtX = New Date(2200, 1, 1)
                    End If
                    Dim dtY As Date = New Date(2200, 1, 1)
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                dtY = c.DisplayValue
                                GoTo Finshed_DateY
                            Else
                                dtY = New Date(2200, 1, 1)
                            End If
                        Next
Finshed_DateY:
                    Else
                        dtY = New Date(2200, 1, 1)
                    End If
                    ' Date.CompareTo orders by the full value, so both the day and the time of day
                    ' take part; two values on the same day are ordered by their times.
                    retVal = dtX.CompareTo(dtY)

                Case TopicPropertyCompareType.DateTimeType
                    ' Works like the DateType case; the time portion of the converted value also
                    ' counts.
                    Dim dtX As Date = New Date(2200, 1, 1)
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                dtX = c.DisplayValue
                                GoTo Finshed_DateTimeX
                            Else
                                dtX = New Date(2200, 1, 1)
                            End If
                        Next
Finshed_DateTimeX:
                    Else
                        dtX = New Date(2200, 1, 1)
                    End If
                    Dim dtY As Date = New Date(2200, 1, 1)
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                dtY = c.DisplayValue
                                GoTo Finshed_DateTimeY
                            Else
                                dtY = New Date(2200, 1, 1)
                            End If
                        Next
Finshed_DateTimeY:
                    Else
                        dtY = New Date(2200, 1, 1)
                    End If
                    retVal = dtX.CompareTo(dtY)

                Case TopicPropertyCompareType.TimeType
                    ' TimeType also converts to a full Date, so if the value carries a date part,
                    ' that part decides the order before the time does.
                    Dim dtX As Date = New Date(2200, 1, 1)
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                dtX = c.DisplayValue
                                GoTo Finshed_TimeX
                            Else
                                dtX = New Date(2200, 1, 1)
                            End If
                        Next
Finshed_TimeX:
                    Else
                        dtX = New Date(2200, 1, 1)
                    End If
                    Dim dtY As Date = New Date(2200, 1, 1)
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                dtY = c.DisplayValue
                                GoTo Finshed_TimeY
                            Else
                                dtY = New Date(2200, 1, 1)
                            End If
                        Next
Finshed_TimeY:
                    Else
                        dtY = New Date(2200, 1, 1)
                    End If
                    retVal = dtX.CompareTo(dtY)

                Case TopicPropertyCompareType.PercentageType
                    ' 101 sits just above 100, so topics without the property sort after any
                    ' percentage up to 100; a stored value above 101 still sorts after them.
                    Dim percX As Double = 101
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                ' Reads Value rather than DisplayValue, so the stored number is
                                ' compared instead of its formatted text.
                                percX = c.Value
                                GoTo Finshed_PercentageX
                            Else
                                percX = 101
                            End If
                        Next
Finshed_PercentageX:
                    Else
                        percX = 101
                    End If

                    Dim percY As Double = 101
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                percY = c.Value
                                GoTo Finshed_PercentageY
                            Else
                                percY = 101
                            End If
                        Next
Finshed_PercentageY:
                    Else
                        percY = 101
                    End If

                    retVal = percX.CompareTo(percY)

                Case TopicPropertyCompareType.CurrencyType
                    ' 9999999999 exceeds the Integer range but fits in a Double; missing amounts
                    ' land after any smaller currency value, and the stored Value is read, as with
                    ' percentages.
                    Dim currencyX As Double = 9999999999
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                currencyX = c.Value
                                GoTo Finshed_CurrencyX
                            Else
                                currencyX = 9999999999
                            End If
                        Next
Finshed_CurrencyX:
                    Else
                        currencyX = 9999999999
                    End If

                    Dim currencyY As Double = 9999999999
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                currencyY = c.Value
                                GoTo Finshed_CurrencyY
                            Else
                                currencyY = 9999999999
                            End If
                        Next
Finshed_CurrencyY:
                    Else
                        currencyY = 9999999999
                    End If

                    retVal = currencyX.CompareTo(currencyY)

                Case TopicPropertyCompareType.BooleanType
                    ' Boolean values are compared as their display text, with "zzzzz" as the
                    ' missing-value placeholder, so the order between the two states follows the
                    ' text shown.
                    Dim bX As String = "zzzzz"
                    If tpx.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpx.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                ' CStr makes the display value a String explicitly before the text
                                ' comparison.
                                bX = CStr(c.DisplayValue)
                                GoTo Finished_BooleanX
                            Else
                                bX = "zzzzz"
                            End If
                        Next
Finished_BooleanX:
                    Else
                        bX = "zzzzz"
                    End If
                    Dim bY As String = "zzzzz"
                    If tpy.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                        For Each c As Mindjet.MindManager.Interop.CustomProperty In tpy.DataContainer.CustomProperties.CustomPropertyCollection
                            If c.CustomPropertyName = M_SortByProperty.s_Property Then
                                bY = CStr(c.DisplayValue)
                                GoTo Finshed_BooleanY
                            Else
                                bY = "zzzzz"
                            End If
                        Next
Finshed_BooleanY:
                    Else
                        bY = "zzzzz"
                    End If

                    retVal = String.Compare(bX, bY)
            End Select


            Return retVal
        End Function
    End Class
End Module
End Namespace
