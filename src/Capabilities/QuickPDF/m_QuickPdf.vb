Option Explicit On
Option Strict On

Imports Mindjet.MindManager.Interop

Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Compression
Imports System.Math
Imports System.Diagnostics
Imports Microsoft.VisualBasic.FileSystem


Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Namespace Capabilities.QuickPDF
Module M_QuickPDF

    Private myImage As System.Drawing.Image
    Private ReadOnly s_ApplicationPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Northwind Software\QuickPDF"
    Private s_PDFSavePath As String = String.Empty
    Public s_FooterText As String = String.Empty
    Private dbl_ScaleFactor As Double = 0
    Private ReadOnly o_FontResolver As New DejaVuFontResolver

    ' Every typeface PDFsharp asks for is served by the Debian font DejaVu Sans (package fonts-dejavu-core).
    Private Class DejaVuFontResolver
        Implements PdfSharp.Fonts.IFontResolver
        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            Return New PdfSharp.Fonts.FontResolverInfo("DejaVuSans")
        End Function
        Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf")
        End Function
    End Class

    Public Sub SaveAsQuickPDF()
        ' sub saves an image of the active document
        '- the document is always saved in landscape format
        '- Grahic is taken of CurrentPage ( so there is freedom to customise the entire document during design i.e to suit landscape page )
        '- If the design page is landscaped the image is drawn to fit page width, all content should be edited accordingly.
        '- If the design page is portrait format the image is drawn to fit page heigh, and will leave space on either side, consider this when designing.

        Dim dlg_SaveFile As New SaveFileDialog
        ' The map's own file name, without extension, is offered as the default PDF name.
        dlg_SaveFile.FileName = IO.Path.GetFileNameWithoutExtension(Connect.OMapMm.ActiveDocument.FullName)
        dlg_SaveFile.Filter = "PDF Files | *.pdf"
        dlg_SaveFile.DefaultExt = "pdf"
        Dim dlg_Result As DialogResult = dlg_SaveFile.ShowDialog
        ' Cancelling leaves before any temporary image or PDF is written.
        If dlg_Result <> DialogResult.OK Then Exit Sub
        s_PDFSavePath = dlg_SaveFile.FileName
        Dim b_LandScape As Boolean = False ' by default we don't need landscape, but this sub does.

        ' Stamped to the second, so two exports within the same second share one temp image name.
        Dim str_Date As String = Date.Now.ToString("yyyyMMddTHHmmssZ") ' I do this to make the image file unique


        '' Next we have to make a copy/ export of the active MindJet map as a Bmp
        '' It is then saved to the Temp folder
        ''-----------------------------------------------------------------------------------------

        Dim str_CopyMmOriginal As String = Connect.str_QuickPDFTempFolder & "\QuickPDFTempImage - " & str_Date & "- .png" '(temp image)

        Try ' Export image of active document to a specific destination
            ' An export error is shown and the export is abandoned.
            Connect.OMapMm.ActiveDocument.GraphicExport.ExportSized(str_CopyMmOriginal, MmGraphicType.mmGraphicTypeBmp, 2000, 1500, True, True)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try


        '' Next we have to establish if the Map is a landscaped document
        '' and apply an orientation for the pdf created. Then sync image to landscape orientation of page
        ''---------------------------------------------------------------------------------------------------

        myImage = System.Drawing.Image.FromFile(str_CopyMmOriginal.Replace("\", IO.Path.DirectorySeparatorChar)) 'load the image in memory as an object

        ' determine the orientation of the Mindmap

        If myImage.Width > myImage.Height Then b_LandScape = True 'If the document is a landscape format then declare landscape orientation is True

        PdfSharp.Fonts.GlobalFontSettings.FontResolver = o_FontResolver
        Dim doc As New PdfDocument()
        doc.Info.Title = "Created with PDFsharp"

        ' Create an empty page
        Dim page As PdfPage = doc.AddPage()

        ' Set page orientation to landscape A4 ( makes it the same as mindjet map)
        page.Size = PageSize.A4
        ' A square image (width equal to height) takes the portrait branch.
        If b_LandScape = True Then
            page.Orientation = PageOrientation.Landscape
            ' calculate a scale factor for stretching to width, limited so the height still fits above the footer
            ' if there is a border on the mindmap then reduce by precentage the A4 size (842) eg: - (%=10 of A4 size 80)

            dbl_ScaleFactor = Min((842 - 20) / myImage.Width, (595 - 40) / myImage.Height)
        Else
            page.Orientation = PageOrientation.Portrait
            ' calculate a scale factor for fitting to the page depth
            ' if there is a border on the mindmap then reduce by precentage the A4 size (595) eg - (%=10 of A4 size 55)

            dbl_ScaleFactor = ((595 - 20) / myImage.Height)
        End If
        myImage.Dispose()

        Using xImage As XImage = XImage.FromFile(str_CopyMmOriginal)
            Dim dblXPlacement As Double
            Dim dblYPlacement As Double
            If b_LandScape = True Then
                ' Centres the scaled image. When the 822 point width applies, (842 - 822) / 2 = 10
                ' points on each side.
                dblXPlacement = (842 - (xImage.PixelWidth * dbl_ScaleFactor)) / 2
                dblYPlacement = (595 - (xImage.PixelHeight * dbl_ScaleFactor)) / 2
            Else
                dblXPlacement = (595 - (xImage.PixelWidth * dbl_ScaleFactor)) / 2
                dblYPlacement = (842 - (xImage.PixelHeight * dbl_ScaleFactor)) / 2
            End If

            ' Get an XGraphics object for drawing
            Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
            ' Draw the image 
            If b_LandScape = True Then
                gfx.DrawImage(xImage, dblXPlacement, dblYPlacement, (xImage.PixelWidth * dbl_ScaleFactor), (xImage.PixelHeight * dbl_ScaleFactor))
            Else 'draw in portrait orientation
                gfx.DrawImage(xImage, dblXPlacement, dblYPlacement, (xImage.PixelWidth * dbl_ScaleFactor), (xImage.PixelHeight * dbl_ScaleFactor))
            End If
            ' Disposed before the footer asks for a second XGraphics on the same page, which
            ' PDFsharp refuses while one is still open.
            gfx.Dispose()
        End Using

        ' Draw footer on the bottom of the page
        '------------------------------------------------------------------------------
        Dim font As XFont = New XFont("Verdana", 10)
        Dim brush As XBrush = XBrushes.Gray
        ' A full-width band starting 20 points above the bottom edge, one font-height tall, with
        ' the text centred in it.
        Dim rect As New XRect(0, CInt(page.Height) - 20, page.Width, font.Height)
        ' The date is formatted by the current culture, unlike the fixed stamp in the temp file
        ' name.
        XGraphics.FromPdfPage(page).DrawString(Connect.OMapMm.ActiveDocument.Name & " - " & Date.Now, font, brush, rect, XStringFormats.Center)

        ' Save the document...
        '---------------------
        doc.Save(s_PDFSavePath)

        ' ...and start a viewer.
        System.Diagnostics.Process.Start("xdg-open", """" & s_PDFSavePath & """")

    End Sub

End Module
End Namespace
