' Stands in for Microsoft.Office.Interop.PowerPoint (the PowerPoint program): a deck held in memory and saved,
' when the program is brought to the front (Activate), as a folder SaveFolder\<deck name>\ holding each slide's
' pictures (slideN-M.<ext>) and slides.txt (title, then each picture's file, left, top, width, height in points).
Imports System.IO
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Enum PpSlideLayout
        ppLayoutTitleOnly = 11
    End Enum

    <ComVisible(True), ProgId("PowerPoint.Application")>
    Public Class Application
        Public Shared SaveFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME") & "", "Documents")
        Public Property Visible As MsoTriState
        Public ReadOnly Property Presentations As New Presentations
        Public Sub Activate()
            For Each p In Presentations.list : p.SaveToFolder() : Next
        End Sub
    End Class

    Public Class Presentations
        Friend ReadOnly list As New List(Of Presentation)
        Public Function Add(Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Dim n = 1
            While Directory.Exists(Path.Combine(Application.SaveFolder, "Presentation" & n)) OrElse list.Any(Function(p) p.Name = "Presentation" & n)
                n += 1
            End While
            list.Add(New Presentation("Presentation" & n))
            Return list.Last
        End Function
        ''' <summary>
        ''' Only checks that the file exists: nothing is read from it, so the presentation takes the
        ''' file's name but starts with no slides, and ReadOnly, Untitled and WithWindow are
        ''' ignored.
        ''' </summary>
        Public Function Open(FileName As String, Optional [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional Untitled As MsoTriState = MsoTriState.msoFalse, Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            If Not File.Exists(FileName) Then Throw New FileNotFoundException(FileName)
            list.Add(New Presentation(Path.GetFileNameWithoutExtension(FileName)))
            Return list.Last
        End Function
    End Class

    Public Class Presentation
        Public ReadOnly Property Name As String
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Slides As New Slides
        Friend Sub New(n As String)
            Name = n
        End Sub
        Friend Sub SaveToFolder()
            Dim dir = Path.Combine(Application.SaveFolder, Name)
            Directory.CreateDirectory(dir)
            Dim txt As New System.Text.StringBuilder
            For i = 0 To Slides.list.Count - 1
                txt.AppendLine("Slide " & (i + 1) & ": " & Slides.list(i).Shapes(1).TextFrame.TextRange.Text)
                For j = 2 To Slides.list(i).Shapes.list.Count
                    Dim s = Slides.list(i).Shapes(j), f = "slide" & (i + 1) & "-" & j & s.ext
                    File.WriteAllBytes(Path.Combine(dir, f), s.data)
                    txt.AppendLine(String.Join(vbTab, f, s.Left, s.Top, s.Width, s.Height))
                Next
            Next
            File.WriteAllText(Path.Combine(dir, "slides.txt"), txt.ToString)
        End Sub
    End Class

    Public Class PageSetup
        Public Property SlideWidth As Single = 720
        Public Property SlideHeight As Single = 540
    End Class

    Public Class Slides
        Friend ReadOnly list As New List(Of Slide)
        Default Public ReadOnly Property Item(Index As Object) As Slide
            Get
                Return list(CInt(Index) - 1)
            End Get
        End Property
        ''' <summary>
        ''' Layout is ignored: each slide gets only one empty title text shape, which SaveToFolder
        ''' reads as Shapes(1).
        ''' </summary>
        Public Function Add(Index As Integer, Layout As PpSlideLayout) As Slide
            Dim s As New Slide
            s.Shapes.list.Add(New Shape With {.TextFrame = New TextFrame})
            list.Insert(Index - 1, s)
            Return s
        End Function
    End Class

    Public Class Slide
        Public ReadOnly Property Shapes As New Shapes
        ''' <summary>
        ''' An empty body: nothing is selected here.
        ''' </summary>
        Public Sub [Select]()
        End Sub
    End Class

    Public Class Shapes
        Friend ReadOnly list As New List(Of Shape)
        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                Return list(CInt(Index) - 1)
            End Get
        End Property
        ' The picture's bytes are kept (saved with the deck); its size in points comes from the image's pixels and resolution.
        Public Function AddPicture(FileName As String, LinkToFile As MsoTriState, SaveWithDocument As MsoTriState, Left As Single, Top As Single, Optional Width As Single = -1, Optional Height As Single = -1) As Shape
            Dim s As New Shape With {.data = File.ReadAllBytes(FileName), .Left = Left, .Top = Top}
            Using ms As New MemoryStream(s.data), img = Image.FromStream(ms)
                s.ext = If(img.RawFormat.Equals(Imaging.ImageFormat.Png), ".png", If(img.RawFormat.Equals(Imaging.ImageFormat.Jpeg), ".jpg", ".bmp"))
                s.w0 = If(Width < 0, img.Width * 72.0F / If(img.HorizontalResolution > 0, img.HorizontalResolution, 96), Width)
                s.h0 = If(Height < 0, img.Height * 72.0F / If(img.VerticalResolution > 0, img.VerticalResolution, 96), Height)
            End Using
            s.Width = s.w0 : s.Height = s.h0
            list.Add(s)
            Return s
        End Function
    End Class

    Public Class Shape
        Friend data As Byte(), ext As String, w0, h0 As Single
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property TextFrame As TextFrame
        ' Pictures keep their aspect ratio: the width follows the height.
        Public Sub ScaleHeight(Factor As Single, RelativeToOriginalSize As MsoTriState, Optional fScale As MsoScaleFrom = MsoScaleFrom.msoScaleFromMiddle)
            Dim oldW = Width, oldH = Height
            Height = If(RelativeToOriginalSize = MsoTriState.msoTrue, h0, Height) * Factor
            Width = oldW * Height / oldH
            Left += (oldW - Width) / 2 : Top += (oldH - Height) / 2
        End Sub
    End Class

    Public Class TextFrame
        Public ReadOnly Property TextRange As New TextRange
    End Class

    Public Class TextRange
        Public Property Text As String = ""
        Public ReadOnly Property Font As New Font
    End Class

    Public Class Font
        Public Property Name As String
        Public Property Size As Single
    End Class

End Namespace
