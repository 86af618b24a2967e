' Stands in for the host API's topic data (Mindjet.MindManager.Interop): data container, custom properties with
' their formats, table, custom attributes by namespace, and formulas.
Namespace Mindjet.MindManager.Interop
    Public Class DataContainer
        Private ReadOnly T As Topic
        Friend Sub New(o As Topic)
            T = o
            CustomProperties = New CustomProperties With {.CustomPropertyCollection = New CustomPropertyCollection With {.Owner = Me, .T = o}}
        End Sub
        Public Property DataContainerType As MmDataContainerType
        Public Property Visible As Boolean = True
        Public ReadOnly Property CustomProperties As CustomProperties
        Public ReadOnly Property Table As New TopicTable
        Public Function InsertCustomProperties() As CustomProperties
            If DataContainerType <> MmDataContainerType.mmDataContainerTypeCustomProperties Then
                RemoveDataContainer()
                DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties
            End If
            Return CustomProperties
        End Function
        Public Function InsertTable() As TopicTable
            RemoveDataContainer()
            DataContainerType = MmDataContainerType.mmDataContainerTypeTable
            Table.Xml = "<table/>"
            Return Table
        End Function
        Public Sub RemoveDataContainer()
            CustomProperties.CustomPropertyCollection.L.Clear()
            T.Formulas.L.Clear()
            Table.Xml = ""
            DataContainerType = MmDataContainerType.mmDataContainerTypeNone
            T.Changed()
        End Sub
    End Class

    Public Class TopicTable
        Public Property Xml As String = ""
    End Class

    Public Class CustomProperties
        Public Property CustomPropertyCollection As CustomPropertyCollection
    End Class

    Public Class CustomPropertyCollection
        Inherits Coll(Of CustomProperty)
        Friend Owner As DataContainer, T As Topic
        Public Function AddCustomProperty(uri As String, name As String, formatType As MmCustomPropertyFormatType) As CustomProperty
            Owner.InsertCustomProperties()
            Dim p = L.FirstOrDefault(Function(x) x.Uri = uri)
            If p Is Nothing Then
                p = New CustomProperty With {.T = T, .Uri = uri}
                L.Add(p)
            End If
            p.CustomPropertyName = name
            p.CustomPropertyFormat.FormatType = formatType
            T.Changed()
            Return p
        End Function
        ' By uri, or by name as some callers pass.
        Public Sub RemoveCustomProperty(uriOrName As String)
            If L.RemoveAll(Function(x) x.Uri = uriOrName) = 0 Then L.RemoveAll(Function(x) x.CustomPropertyName = uriOrName)
            T.Changed()
        End Sub
    End Class

    Public Class CustomProperty
        Friend T As Topic
        Private V As Object
        Public Property Uri As String
        Public Property CustomPropertyName As String = ""
        Public Property [ReadOnly] As Boolean
        Public Property Basic As Boolean
        Public ReadOnly Property CustomPropertyFormat As New CustomPropertyFormat
        Public Property Value As Object
            Get
                Return V
            End Get
            Set(value As Object)
                V = value
                T?.Changed()
            End Set
        End Property
        ' The value as the host shows it, after the property's format.
        Public ReadOnly Property DisplayValue As String
            Get
                If V Is Nothing Then Return ""
                Dim f = CustomPropertyFormat, d As Double
                Dim num = Double.TryParse(CStr(V), d)
                Select Case f.FormatType
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal
                        If num Then Return d.ToString("N" & f.DecimalPlaces)
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency
                        If num Then Return f.CurrencySymbol & d.ToString("N" & f.DecimalPlaces)
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage
                        If num Then Return (d * 100).ToString("N" & f.DecimalPlaces) & "%"
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDate
                        If IsDate(V) Then Return CDate(V).ToShortDateString()
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeTime
                        If IsDate(V) Then Return CDate(V).ToShortTimeString()
                    Case MmCustomPropertyFormatType.mmCustomPropertyFormatTypeBoolean
                        Return If(CBool(V), "Yes", "No")
                End Select
                Return CStr(V)
            End Get
        End Property
    End Class

    Public Class CustomPropertyFormat
        Friend Options As New List(Of String)
        Public Property FormatType As MmCustomPropertyFormatType
        Public Property DecimalPlaces As Integer = 2
        Public Property CurrencySymbol As String = "$"
        Public Property PositiveCurrencyRepresentation As Integer
        Public Property NegativeCurrencyRepresentation As Integer
        Public Property MinimumIntegerLimit As Integer = Integer.MinValue
        Public Property MaximumIntegerLimit As Integer = Integer.MaxValue
        Public Property MaximumTextLength As Integer = 255
        Public Property FileCustomPropertyType As MmFileCustomPropertyType
        Public Property EnableEdit As Boolean = True
        Friend Mask As String = ""
        Public Sub AddListOption(value As String)
            Options.Add(value)
        End Sub
        Public ReadOnly Property GetListOptionCount As Integer
            Get
                Return Options.Count
            End Get
        End Property
        Public Function GetListOption(index As Integer) As String
            Return Options(index - 1)
        End Function
        Public Sub RemoveAllListOptions()
            Options.Clear()
        End Sub
        Public Sub SetMaskedFieldOptions(pMask As String, pLiteral As String, pValidChars As String)
            Mask = pMask & vbTab & pLiteral & vbTab & pValidChars
        End Sub
    End Class

    Public Class CustomAttributes
        Private ReadOnly D As Dictionary(Of String, Dictionary(Of String, String)), Ns As String, T As Topic
        Friend Sub New(all As Dictionary(Of String, Dictionary(Of String, String)), uri As String, o As Topic)
            D = all : Ns = uri : T = o
        End Sub
        Public Function GetAttributeValue(name As String) As String
            Dim v As String = Nothing
            If D.ContainsKey(Ns) AndAlso D(Ns).TryGetValue(name, v) Then Return v
            Return ""
        End Function
        Public Sub SetAttributeValue(name As String, value As Object)
            If Not D.ContainsKey(Ns) Then D(Ns) = New Dictionary(Of String, String)
            D(Ns)(name) = If(value Is Nothing, "", CStr(value))
            T?.Changed()
        End Sub
        Public Sub DeleteAll()
            D.Remove(Ns)
            T?.Changed()
        End Sub
    End Class

    ' A formula "Name = expression"; its result goes into an output property of that name on the topic.
    Public Class Formulas
        Inherits Coll(Of Formula)
        Private ReadOnly T As Topic
        Friend Sub New(o As Topic)
            T = o
        End Sub
        ''' <summary>
        ''' Only the output property is created here, named from the text before the first "=" or
        ''' "Formula" when there is none. The expression is never evaluated, so that property's
        ''' Value stays Nothing, whereas the real host computes the formula and shows the result
        ''' there.
        ''' </summary>
        Public Function AddFormula(text As String) As Formula
            Dim n = If(text.Contains("="), text.Split("="c)(0).Trim(), "Formula")
            Dim f As New Formula With {.Text = text, .OutputProperty = T.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(System.Guid.NewGuid().ToString(), n, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal)}
            L.Add(f)
            Return f
        End Function
        Public Sub RemoveAll()
            For Each f In L
                T.DataContainer.CustomProperties.CustomPropertyCollection.L.Remove(f.OutputProperty)
            Next
            L.Clear()
        End Sub
    End Class
    Public Class Formula
        Public Property Text As String
        Public Property OutputProperty As CustomProperty
    End Class
End Namespace
