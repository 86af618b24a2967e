Option Explicit On
Imports Mindjet.MindManager.Interop

Namespace Capabilities.PdfLinkToPage
''' <summary>
''' Asks the user for a PDF location and page in a dialog, then turns them into a link and adds it
''' to the primary selected topic of the active map.
''' </summary>
Module m_PdfLinkToPage

    Public Sub sub_LinkToPdfPage()

        Dim form1 As New F_PdfLinkToPage
        form1.Location = Connect.NewFormScreenPosition(form1)

        If form1.ShowDialog() = DialogResult.OK Then
            Dim pdfFilePath As String = form1.txtPdfPath.Text.Trim
            ' The Decimal from 0 to 9999 is turned into text implicitly, so 3 becomes "3".
            Dim pageNumber As String = form1.NumericUpDown1.Value
            Dim objT As Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

            If pdfFilePath.Contains("\") Then
                pdfFilePath = pdfFilePath.Replace("\", "/")
                ' Page 0 leaves out the fragment, linking to the file itself.
                If pageNumber = "0" Then
                    pdfFilePath = "file:///" & pdfFilePath
                Else
                    pdfFilePath = "file:///" & pdfFilePath & "#page=" & pageNumber
                End If
            Else
                ' Web addresses always get the page fragment, even "#page=0".
                pdfFilePath = pdfFilePath.ToString & "#page=" & pageNumber
            End If

            objT.Hyperlinks.AddHyperlink(pdfFilePath.ToString)
        End If
    End Sub

End Module
End Namespace
