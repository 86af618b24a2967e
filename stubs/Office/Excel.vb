' Stands in for Microsoft.Office.Interop.Excel (the Excel program): reads and writes a real .xlsx workbook through ClosedXML.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        ''' <summary>
        ''' Setting this only stores the flag; unlike Excel, no window is shown or hidden.
        ''' </summary>
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks
        Public Sub Quit()
            For Each b In Workbooks.Open_.ToArray : b.Close() : Next
        End Sub
    End Class

    Public Class Workbooks
        Friend Open_ As New List(Of Workbook)
        Public Function Open(Filename As String) As Workbook
            Dim b As New Workbook(Me, New XLWorkbook(Filename))
            Open_.Add(b)
            Return b
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly owner As Workbooks, wb As XLWorkbook
        Public ReadOnly Property Worksheets As Sheets
        Friend Sub New(o As Workbooks, w As XLWorkbook)
            owner = o : wb = w : Worksheets = New Sheets(w)
        End Sub
        Public Sub Save()
            wb.Save()
        End Sub
        Public Sub Close()
            owner.Open_.Remove(Me) : wb.Dispose()
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly wb As XLWorkbook
        Friend Sub New(w As XLWorkbook)
            wb = w
        End Sub
        ' A name (String) or a position counted from 1.
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(wb.Worksheet(CStr(Index)))
                Return New Worksheet(wb.Worksheet(CInt(Index)))
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return wb.Worksheets.Select(Function(w) New Worksheet(w)).ToList.GetEnumerator
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly ws As IXLWorksheet
        Friend Sub New(w As IXLWorksheet)
            ws = w
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return ws.Name
            End Get
        End Property
        Public ReadOnly Property Range(Cell1 As Object) As Range
            Get
                ' Only the first cell of the address is kept, so unlike Excel, where a multi-cell
                ' range reads back as a two-dimensional array and a write fills every cell, Value
                ' here reads and writes that one cell alone.
                Return New Range(ws.Range(CStr(Cell1)).FirstCell)
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly c As IXLCell
        Friend Sub New(cell As IXLCell)
            c = cell
        End Sub
        Public Property Value As Object
            Get
                Dim v = c.Value
                Select Case v.Type
                    Case XLDataType.Blank : Return Nothing
                    Case XLDataType.Number : Return v.GetNumber
                    Case XLDataType.Boolean : Return v.GetBoolean
                    Case XLDataType.DateTime : Return v.GetDateTime
                    Case XLDataType.TimeSpan : Return v.GetTimeSpan
                    Case Else : Return v.ToString
                End Select
            End Get
            Set(value As Object)
                c.Value = XLCellValue.FromObject(value, Nothing)
            End Set
        End Property
        Public ReadOnly Property HasFormula As Boolean
            Get
                Return c.HasFormula
            End Get
        End Property
    End Class

End Namespace
