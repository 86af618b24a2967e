' Holds one record of spreadsheet-linked values: file, worksheet, range, a numeric value, type and
' currency, plus uri, name and guid strings. The constructor sets all of them at once, and plain
' get/set properties then read or replace them. The nested ExcelPropertyCollection is a typed list
' built on CollectionBase. Add appends an item, the indexer casts stored items back to
' ExcelProperty, and Remove checks the index before deleting.
Namespace MapClass
    Public Class ExcelProperty
        Private _uri As String
        Private _name As String
        Private _guid As String
        Private _range As String
        Private _worksheet As String
        Private _spreadsheetFile As String
        ''' <summary>
        ''' The only numeric field; every other value is kept as a String with no parsing or
        ''' validation.
        ''' </summary>
        Private _propertyValue As Double
        Private _type As String
        Private _currency As String

        Public Class ExcelPropertyCollection
            Inherits CollectionBase
            Public Sub Add(ByVal item As ExcelProperty)
                Me.List.Add(item)
            End Sub

            Public Sub Remove(ByVal index As Integer)
                ' Valid indexes run from 0 to Count - 1, so on an empty collection every index
                ' throws. For example, with three items both index 3 and index -1 are rejected.
                If index > Count - 1 Or index < 0 Then
                    Throw New ArgumentOutOfRangeException("No item at the specified index!")
                Else
                    Me.List.RemoveAt(index)
                End If
            End Sub

            Default Public Property Item(ByVal index As Integer) As ExcelProperty
                Get
                    ' Reading outside the list's range throws from the underlying CollectionBase
                    ' list rather than from the check used in Remove.
                    Return CType(Me.List.Item(index), ExcelProperty)
                End Get
                Set(ByVal Value As ExcelProperty)
                    Me.List.Item(index) = Value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Stores each argument unchanged, including Nothing for any string, so a caller that needs
        ''' a value present must check it itself.
        ''' </summary>
        Public Sub New(ByVal uri As String, ByVal name As String, ByVal guid As String, ByVal range As String, ByVal worksheet As String, ByVal spreadsheetFile As String, ByVal propertyValue As Double, ByVal type As String, ByVal currency As String)
            Me._uri = uri
            Me._name = name
            Me._guid = guid
            Me._range = range
            Me._worksheet = worksheet
            Me._spreadsheetFile = spreadsheetFile
            Me._propertyValue = propertyValue
            Me._type = type
            Me._currency = currency
        End Sub

        Public Property Uri() As String
            Get
                Return Me._uri
            End Get
            Set(ByVal Value As String)
                Me._uri = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me._name
            End Get
            Set(ByVal Value As String)
                Me._name = Value
            End Set
        End Property

        Public Property Guid() As String
            Get
                Return Me._guid
            End Get
            Set(ByVal Value As String)
                Me._guid = Value
            End Set
        End Property

        Public Property Range() As String
            Get
                Return Me._range
            End Get
            Set(ByVal Value As String)
                Me._range = Value
            End Set
        End Property

        Public Property Worksheet() As String
            Get
                Return Me._worksheet
            End Get
            Set(ByVal Value As String)
                Me._worksheet = Value
            End Set
        End Property

        Public Property SpreadsheetFile() As String
            Get
                Return Me._spreadsheetFile
            End Get
            Set(ByVal Value As String)
                Me._spreadsheetFile = Value
            End Set
        End Property

        Public Property PropertyValue() As Double
            Get
                Return Me._propertyValue
            End Get
            Set(ByVal Value As Double)
                Me._propertyValue = Value
            End Set
        End Property

        Public Property Type() As String
            Get
                Return Me._type
            End Get
            Set(ByVal Value As String)
                Me._type = Value
            End Set
        End Property

        ''' <summary>
        ''' Currency is a free-form String kept apart from PropertyValue; nothing here ties the two
        ''' together or formats the number.
        ''' </summary>
        Public Property Currency() As String
            Get
                Return Me._currency
            End Get
            Set(ByVal Value As String)
                Me._currency = Value
            End Set
        End Property
    End Class
End Namespace
