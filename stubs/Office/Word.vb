' Stands in for Microsoft.Office.Interop.Word (the Word program): a document held in memory as paragraphs and
' pictures, saved (SaveAs2, or Activate for an unsaved one: SaveFolder\<document name>\) as a folder holding the
' pictures (imageN.<ext>) and document.txt (the text, with a line "[picture imageN.<ext> width height]" in each picture's place).
Imports System.IO
Imports System.Drawing
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    <ComVisible(True), ProgId("Word.Application")>
    Public Class Application
        Public Shared SaveFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME") & "", "Documents")
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents
        Public Sub Activate()
            For Each d In Documents.list.Where(Function(x) x.FullName Is Nothing) : d.SaveAs2(Path.Combine(SaveFolder, d.Name)) : Next
        End Sub
    End Class

    Public Class Documents
        Friend ReadOnly list As New List(Of Document)
        ''' <summary>
        ''' The template only has to exist: none of its content or styles are copied, unlike Word,
        ''' which bases the new document on it.
        ''' </summary>
        Public Function Add(Optional Template As Object = Nothing) As Document
            If Template IsNot Nothing AndAlso Not File.Exists(CStr(Template)) Then Throw New FileNotFoundException(CStr(Template))
            Dim n = 1
            While Directory.Exists(Path.Combine(Application.SaveFolder, "Document" & n)) OrElse list.Any(Function(d) d.Name = "Document" & n)
                n += 1
            End While
            list.Add(New Document With {.Name = "Document" & n})
            Return list.Last
        End Function
    End Class

    Public Class Document
        Friend ReadOnly parts As New List(Of Object) From {""}
        Public Property Name As String
        Public Property FullName As String
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me)
            End Get
        End Property
        Public ReadOnly Property InlineShapes As New InlineShapes(Me)
        Public Sub SaveAs2(FileName As Object)
            FullName = CStr(FileName)
            Directory.CreateDirectory(FullName)
            Dim txt As New System.Text.StringBuilder, n = 0
            For Each p In parts
                If TypeOf p Is String Then
                    txt.Append(p)
                Else
                    Dim s As InlineShape = p
                    n += 1
                    File.WriteAllBytes(Path.Combine(FullName, "image" & n & s.ext), s.data)
                    txt.Append("[picture image" & n & s.ext & " " & s.Width & " " & s.Height & "]" & vbCrLf)
                End If
            Next
            File.WriteAllText(Path.Combine(FullName, "document.txt"), txt.ToString.Replace(vbCr, vbCrLf).Replace(vbCrLf & vbLf, vbCrLf))
        End Sub
    End Class

    Public Class PageSetup
        Public Property PageHeight As Single = 792
    End Class

    ' The whole document's content; text is added at its end.
    Public Class Range
        Private ReadOnly doc As Document
        Friend Sub New(d As Document)
            doc = d
        End Sub
        Public Sub InsertAfter(Text As String)
            If TypeOf doc.parts.Last Is String Then doc.parts(doc.parts.Count - 1) &= Text Else doc.parts.Add(Text)
        End Sub
        Public Sub InsertParagraphAfter()
            InsertAfter(vbCr)
        End Sub
    End Class

    Public Class InlineShapes
        Private ReadOnly doc As Document
        Friend Sub New(d As Document)
            doc = d
        End Sub
        ' The picture's bytes are kept and it goes at the end of the document, in its own paragraph.
        Public Function AddPicture(FileName As String, Optional LinkToFile As Object = False, Optional SaveWithDocument As Object = True, Optional Range As Object = Nothing) As InlineShape
            Dim s As New InlineShape With {.data = File.ReadAllBytes(FileName)}
            Using ms As New MemoryStream(s.data), img = Image.FromStream(ms)
                s.ext = If(img.RawFormat.Equals(Imaging.ImageFormat.Png), ".png", If(img.RawFormat.Equals(Imaging.ImageFormat.Jpeg), ".jpg", ".bmp"))
                s.Width = img.Width * 72.0F / If(img.HorizontalResolution > 0, img.HorizontalResolution, 96)
                s.Height = img.Height * 72.0F / If(img.VerticalResolution > 0, img.VerticalResolution, 96)
            End Using
            doc.parts.Add(s)
            doc.parts.Add("")
            Return s
        End Function
    End Class

    Public Class InlineShape
        Friend data As Byte(), ext As String
        Public Property Width As Single
        Public Property Height As Single
    End Class

End Namespace
