' Ribbon command handlers for the host mind-mapping application. The commands export slides as
' images to a folder, a Word document or a PowerPoint presentation, make the central topic's
' subtopics grow to the left, lock topic titles to the user who locked them, and open fixed web
' pages or user-configured links. Most commands pair an UpdateState handler, which sets ribbon
' visibility from My.Settings and enablement from the open documents, with a Click handler. The
' three image exports share state held on the class. The click handler sizes ArrSlideExport,
' resets int_FileCount to 100 and sets str_ImageExportPath; SlidesToImage then fills the array
' with each slide's title and image path, and the Word or PowerPoint step reads the array and
' deletes the files afterwards. That order is required, because SlidesToImage reads the path and
' writes into an array it does not size itself.
Imports System.IO
Imports System.Xml
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region "Macro - Images Export - Folder"

    ''' <summary>
    ''' Visibility follows SettImageExportEnabled, and enablement needs an open document whose
    ''' active map has at least one slide. When the setting is off, only visibility is set, so
    ''' pEnabled keeps whatever value the host passed in.
    ''' </summary>
    Public Shared Sub cMapImageExport_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapImageExport.UpdateState

        If My.Settings.SettImageExportEnabled = True Then
            cmd_MapImageExport.VisibleInRibbon = True
            If OMapMm.Documents(False).Count > 0 Then
                If OMapMm.ActiveDocument.Slides.Count > 0 Then
                    pEnabled = True
                Else
                    pEnabled = False
                End If
            Else
                pEnabled = False
            End If
        Else
            cmd_MapImageExport.VisibleInRibbon = False
        End If
    End Sub

    Public Shared Sub cMapImageExport_Click() Handles cmd_MapImageExport.Click

        Try

            ' This checks AllDocuments rather than Documents(False), which is what the matching
            ' UpdateState handler uses.
            If OMapMm.AllDocuments.Count > 0 Then
                If OMapMm.ActiveDocument.Slides.Count <= 0 Then
                    MsgBox("No Slides to Export!" + vbNewLine + vbNewLine + "You must have at least one Map Topic tagged as a Slide for the export to work.", MsgBoxStyle.Information, "Image Export - No Topics Marked")
                    Exit Sub
                End If

                Dim strImageFolder As FolderBrowserDialog = New FolderBrowserDialog
                strImageFolder.Description = "Select/create a folder to store the images." + vbNewLine + vbNewLine + "Any existing images with the same name will be replaced."

                If strImageFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    str_ImageExportPath = strImageFolder.SelectedPath
                Else
                    ' Cancelling the folder dialog leaves str_ImageExportPath unchanged and
                    ' exports nothing.
                    Exit Sub
                End If

                ' Sizing must come before SlidesToImage, which writes one row per slide without
                ' resizing the array. Column 0 holds the slide's full root topic text and column 1
                ' holds the image path; for example, 4 slides give rows 0 to 3.
                ReDim ArrSlideExport(OMapMm.ActiveDocument.Slides.Count - 1, 1)
                ' SlidesToImage increments the counter before naming each file, so the first file
                ' is prefixed 101, then 102, and so on. Prefixes stay three digits, and so sort in
                ' slide order, for up to 899 slides.
                int_FileCount = 100
                SlidesToImage()

                If MsgBox("Images created!" & vbNewLine & vbNewLine & "Do you want to view the image folder contents now?", MsgBoxStyle.YesNo, "Image Export to (Folder) Complete") = MsgBoxResult.Yes Then
                    ' The folder path is wrapped in double quotes so that a path with spaces
                    ' reaches xdg-open as a single argument.
                    Process.Start("xdg-open", """" & str_ImageExportPath.ToString() & """")
                Else
                    Exit Sub
                End If
            Else
                MsgBox("There is no Map open!", MsgBoxStyle.Information, "Image Export - No Map Open")
            End If
        Catch ex As Exception
            ' Any failure from the dialog or the export ends the command with only the exception's
            ' message shown.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Macro - Image Export - MS Word"

    ''' <summary>
    ''' This command is always enabled whatever is open; the Click handler does the checks and
    ''' reports a missing map or missing slides itself.
    ''' </summary>
    Shared Sub cMapImageExportWord_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapImageExportWord.UpdateState
        pEnabled = True
    End Sub

    Public Shared Sub cMapImageExportWord_Click() Handles cmd_MapImageExportWord.Click

        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Slides.Count <= 0 Then
                MsgBox("No Slides to Export!" + vbNewLine + vbNewLine + "You must have at least one Map Topic tagged as a Slide for the export to work.", MsgBoxStyle.Information, "Image Export - No Slides Found")
                Exit Sub
            End If

            ReDim ArrSlideExport(OMapMm.ActiveDocument.Slides.Count - 1, 1)
            int_FileCount = 100
            ' The Word and PowerPoint exports write to a fixed working folder under the user's
            ' Documents folder instead of asking for one. The insertion step deletes every file in
            ' that folder when it finishes.
            str_ImageExportPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Contoso\MAP\TempFolderImageExport"
            SlidesToImage()
            ImageExportIntoWord()
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Image Export - No Map Open")
        End If
    End Sub

#End Region

#Region "Macro - Image Export - MS PowerPoint"

    ''' <summary>
    ''' Like the Word command, this command is always enabled and leaves all checks to its Click
    ''' handler.
    ''' </summary>
    Shared Sub cmapImageExportPowerPoint_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapImageExportPowerPoint.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>
    ''' This follows the same sequence as the Word export, but ends in ImageExportIntoPowerPoint and
    ''' reuses the same working folder.
    ''' </summary>
    Public Shared Sub cmapImageExportPowerPoint_Click() Handles cmd_MapImageExportPowerPoint.Click

        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Slides.Count <= 0 Then
                MsgBox("No Slides to Export!" + vbNewLine + vbNewLine + "You must have at least one Map Topic tagged as a Slide for the export to work.", MsgBoxStyle.Information, "Image Export - No Slides Found")
                Exit Sub
            End If

            ReDim ArrSlideExport(OMapMm.ActiveDocument.Slides.Count - 1, 1)
            int_FileCount = 100
            str_ImageExportPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Contoso\MAP\TempFolderImageExport"
            SlidesToImage()
            ImageExportIntoPowerPoint()
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Image Export - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' For each slide in the active map, this copies the slide's root topic and takes the clipboard
    ''' picture, saves it under str_ImageExportPath, and records the title and path in
    ''' ArrSlideExport. The caller must first size ArrSlideExport to the slide count and set
    ''' int_FileCount and str_ImageExportPath.
    ''' </summary>
    Public Shared Sub SlidesToImage()

        Dim strExportBG As Color

        ' The map background colour is read once, before the loop, and later made transparent in
        ' every slide image. strExportBG is only read when this same setting is on.
        If My.Settings.SettUseTransparentBackground = True Then
            Dim alpha1 As Byte
            Dim red1 As Byte
            Dim green1 As Byte
            Dim blue1 As Byte
            OMapMm.ActiveDocument.Background.Color.GetARGB(alpha1, red1, green1, blue1)
            strExportBG = Color.FromArgb(alpha1, red1, green1, blue1)
        End If

        ' ary_Index advances once per slide, in step with the For Each, so row i of ArrSlideExport
        ' always matches the i-th slide.
        ary_Index = 0
        Dim slide As Mindjet.MindManager.Interop.Slide

        Try
            For Each slide In OMapMm.ActiveDocument.Slides
                int_FileCount = int_FileCount + 1
                ' Selecting only the slide's root topic makes the following Copy act on that topic
                ' alone, rather than on any earlier selection.
                slide.RootTopic.SelectOnly()
                OMapMm.ActiveDocument.Selection.Copy()

                ' The clipboard is read straight after the copy. In the fallback below,
                ' ReadAllBytes closes the temporary bitmap before it is decoded from memory, so
                ' the next slide's export can overwrite the same temporary file name.
                Dim image As System.Drawing.Image = System.Windows.Forms.Clipboard.GetImage()
                ' Mono's clipboard carries no pictures: the host's export of the map gives the picture instead.
                If image Is Nothing AndAlso OMapMm.ActiveDocument.GraphicExport.ExportSized(IO.Path.GetTempPath & "SlideExport.bmp", Mindjet.MindManager.Interop.MmGraphicType.mmGraphicTypeBmp, 1024, 768, True, False) Then image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(IO.Path.GetTempPath & "SlideExport.bmp")))

                Dim strTopicText As String = slide.RootTopic.Text

                ' Titles are cut to their first 28 characters before PrepareFilename; for example,
                ' a 41-character title keeps characters 0 to 27. Column 0 of the array still
                ' receives the full title.
                If Len(strTopicText) > 28 Then
                    strTopicText = strTopicText.Substring(0, 28)
                End If

                Dim strImagePrepared As String = PrepareFilename(strTopicText)

                ' The path is built with backslashes and then converted to the platform separator.
                ' For example, count 101 and prepared name Intro give folder/101-Intro.bmp on
                ' Linux.
                Dim strImagePath As String = (str_ImageExportPath & "\" + int_FileCount.ToString + "-" + strImagePrepared + ".bmp").Replace("\", IO.Path.DirectorySeparatorChar)

                Try
                    ' A failed save is reported and the loop goes on, and the array row below is
                    ' still filled with this path.
                    image.Save(strImagePath, System.Drawing.Imaging.ImageFormat.Bmp)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                ' This overwrites the file just saved, at the same path, with a PNG whose
                ' background-coloured pixels are transparent; the file keeps its .bmp name. A
                ' failure in this block reaches the outer Catch, which ends the loop for the
                ' remaining slides.
                If My.Settings.SettUseTransparentBackground = True Then
                    Dim bitmap1 As Bitmap

                    bitmap1 = New Bitmap(image)
                    bitmap1.MakeTransparent(strExportBG)
                    bitmap1.Save(strImagePath, System.Drawing.Imaging.ImageFormat.Png)
                    bitmap1.Dispose()
                End If

                ArrSlideExport(ary_Index, 0) = slide.RootTopic.Text
                ArrSlideExport(ary_Index, 1) = strImagePath

                ary_Index = ary_Index + 1
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' This opens PowerPoint, optionally from a chosen template, and adds one title-only slide per
    ''' ArrSlideExport row with the title text and the centred image. It then deletes every file in
    ''' str_ImageExportPath and shows the first slide.
    ''' </summary>
    Public Shared Sub ImageExportIntoPowerPoint()

        Dim PpDirectory As New System.IO.DirectoryInfo(str_ImageExportPath)

        Dim ppSlideHeight As Single = 0
        Dim ppSlideWidth As Single = 0
        Dim ppImageWidth As Single = 0
        Dim ppImageHeight As Single = 0

        If MsgBox("Do you wish to export to an existing PowerPoint template?" & vbNewLine & vbNewLine & "Click Yes to select a template or No to export to the default template.", MsgBoxStyle.YesNo, "Image Export to Template") = MsgBoxResult.Yes Then
            Dim OFD As OpenFileDialog = New OpenFileDialog
            OFD.Title = "Select PowerPoint Template"
            OFD.Filter = "PowerPoint Presentations|*.pot;*.potx"
            If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                str_MsPowerPointTemplate = OFD.FileName
            Else
                str_MsPowerPointTemplate = ""
                ' Cancelling the template dialog ends the export before PowerPoint starts, and the
                ' exported images are left in the folder.
                Exit Sub
            End If
        Else
            str_MsPowerPointTemplate = ""
        End If

        Dim officeAppPowerPoint As Microsoft.Office.Interop.PowerPoint.Application = _
        New Microsoft.Office.Interop.PowerPoint.Application()
        ' PowerPoint is made visible before the presentation is built.
        officeAppPowerPoint.Visible = Microsoft.Office.Core.MsoTriState.msoTrue

        Dim PowerPointPresentation As Microsoft.Office.Interop.PowerPoint.Presentation

        If str_MsPowerPointTemplate.Length > 0 Then
            If File.Exists(str_MsPowerPointTemplate) Then
                ' The template is opened read-write, not as an untitled copy, and with a window. A
                ' missing file falls back, after a warning, to a new blank presentation.
                PowerPointPresentation = officeAppPowerPoint.Presentations.Open(str_MsPowerPointTemplate, _
                    Microsoft.Office.Core.MsoTriState.msoFalse, _
                    Microsoft.Office.Core.MsoTriState.msoFalse, _
                    Microsoft.Office.Core.MsoTriState.msoTrue)
            Else
                MsgBox("Image Export could not find the specified template!" & vbNewLine & vbNewLine & "The default template will be used.", MsgBoxStyle.Critical, "Image Export - Template Not Found")
                PowerPointPresentation = officeAppPowerPoint.Presentations.Add(Microsoft.Office.Core.MsoTriState.msoTrue)
            End If
        Else
            PowerPointPresentation = officeAppPowerPoint.Presentations.Add(Microsoft.Office.Core.MsoTriState.msoTrue)
        End If

        ' The slide size is read once from the chosen presentation, so scaling and centring follow
        ' that presentation's page setup.
        ppSlideHeight = PowerPointPresentation.PageSetup.SlideHeight
        ppSlideWidth = PowerPointPresentation.PageSetup.SlideWidth

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim int_IndexPp As Integer

            For int_IndexPp = 0 To ArrSlideExport.GetUpperBound(0) Step 1
                Dim PowerPointSlide As Microsoft.Office.Interop.PowerPoint.Slide
                ' Slides are inserted at positions 1, 2, 3 and onward, so with a template that
                ' already has slides, the exported slides come before them. Shape 1 of the
                ' title-only layout is used as the title placeholder.
                PowerPointSlide = PowerPointPresentation.Slides.Add(int_IndexPp + 1, Microsoft.Office.Interop.PowerPoint.PpSlideLayout.ppLayoutTitleOnly)
                Dim PowerPointSlideText As Microsoft.Office.Interop.PowerPoint.TextRange
                PowerPointSlideText = PowerPointSlide.Shapes(1).TextFrame.TextRange
                PowerPointSlideText.Text = ArrSlideExport(int_IndexPp, 0)
                PowerPointSlideText.Font.Name = "Arial"
                PowerPointSlideText.Font.Size = 24

                Dim PowerPointSlideImage As Microsoft.Office.Interop.PowerPoint.Shape = PowerPointSlide.Shapes.AddPicture _
                (ArrSlideExport(int_IndexPp, 1), Microsoft.Office.Core.MsoTriState.msoFalse, _
                 Microsoft.Office.Core.MsoTriState.msoTrue, 0, 0, -1, -1)

                ' Images taller than 70% of the slide are halved once. For example, a 540-point
                ' slide gives a 378-point limit, so a 500-point image becomes 250 points. An image
                ' above 140% of the slide height still exceeds the limit after halving.
                If PowerPointSlideImage.Height > (((ppSlideHeight / 100) * 70)) Then
                    PowerPointSlideImage.ScaleHeight(0.5, Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoScaleFrom.msoScaleFromMiddle)
                End If

                ' The image is centred by taking half the free space on each axis. For example,
                ' slide width 720 and image width 400 give Left = 360 - 200 = 160.
                ppImageWidth = ppSlideWidth / 2 - PowerPointSlideImage.Width / 2
                ppImageHeight = ppSlideHeight / 2 - PowerPointSlideImage.Height / 2

                PowerPointSlideImage.Left = ppImageWidth
                PowerPointSlideImage.Top = ppImageHeight
            Next

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Dim PpFile As FileInfo
        ' This runs after the loop even if the loop failed, and it removes every file in the
        ' export folder, not only this run's images.
        For Each PpFile In PpDirectory.GetFiles
            PpFile.Delete()
        Next

        ' This selects slide 1 and brings PowerPoint to the front; when slides were added, slide 1
        ' is the first exported slide.
        PowerPointPresentation.Slides(1).Select()
        officeAppPowerPoint.Activate()

    End Sub

    ''' <summary>
    ''' This follows the same flow as the PowerPoint export: an optional template, one caption and
    ''' picture per array row, then deletion of every file in the export folder and activation of
    ''' Word.
    ''' </summary>
    Public Shared Sub ImageExportIntoWord()

        Dim WdDirectory As New System.IO.DirectoryInfo(str_ImageExportPath)

        If MsgBox("Do you wish to export to an existing Word template?" & vbNewLine & vbNewLine & "Click Yes to select a template or No to export to the default template.", MsgBoxStyle.YesNo, "Image Export to Template") = MsgBoxResult.Yes Then
            Dim OFD As OpenFileDialog = New OpenFileDialog
            OFD.Title = "Select Word Template"
            OFD.Filter = "Word Templates|*.dot;*.dotx"
            If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                str_MsWordTemplate = OFD.FileName
            Else
                str_MsWordTemplate = ""
                ' Cancelling the template dialog exits before Word starts, and the exported images
                ' stay in place.
                Exit Sub
            End If
        Else
            str_MsWordTemplate = ""
        End If

        Dim officeAppWord As Microsoft.Office.Interop.Word.Application = New Microsoft.Office.Interop.Word.Application()
        officeAppWord.Visible = True

        Dim WordDocument As Microsoft.Office.Interop.Word.Document
        If str_MsWordTemplate.Length > 0 Then
            If File.Exists(str_MsWordTemplate) Then
                ' Documents.Add with a path creates a new document based on that template, so the
                ' template file itself is not edited.
                WordDocument = officeAppWord.Documents.Add(str_MsWordTemplate)
            Else
                MsgBox("Image Export could not find the specified template!" & vbNewLine & vbNewLine & "The default template will be used.", MsgBoxStyle.Critical, "Image Export - Template Not Found")
                WordDocument = officeAppWord.Documents.Add()
            End If
        Else
            WordDocument = officeAppWord.Documents.Add()
        End If

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            For int_IndexWd As Integer = 0 To ArrSlideExport.GetUpperBound(0) Step 1
                ' Each slide is its caption paragraph followed by its picture, at the end of the document.
                WordDocument.Content.InsertAfter(ArrSlideExport(int_IndexWd, 0))
                WordDocument.Content.InsertParagraphAfter()

                Dim WordImage As Microsoft.Office.Interop.Word.InlineShape = WordDocument.InlineShapes.AddPicture(ArrSlideExport(int_IndexWd, 1), False, True)
                ' As in the PowerPoint export, pictures taller than 70% of the page are halved once.
                If WordImage.Height > ((WordDocument.PageSetup.PageHeight / 100) * 70) Then
                    ' Height and width are both halved, so the aspect ratio is kept. For example,
                    ' a 792-point page gives a 554.4-point limit.
                    WordImage.Height = WordImage.Height / 2
                    WordImage.Width = WordImage.Width / 2
                End If
            Next
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' An error stops any further slides from being added, but the file deletion below
            ' still runs.
            MsgBox(ex.ToString)
        End Try

        ' The pictures are embedded (SaveWithDocument), so the exported images can go.
        For Each WdFile As FileInfo In WdDirectory.GetFiles
            WdFile.Delete()
        Next

        officeAppWord.Activate()

    End Sub

#End Region

#Region "Macro - Left Map"

    ''' <summary>
    ''' This makes the central topic's subtopics grow to the left by editing its XML. It loads
    ''' CentralTopic.Xml, finds the ap:Topic element and its ap:SubTopicsShape child, changes the
    ''' SubTopicsGrowthDirection attribute, and writes the whole XML back to the topic.
    ''' </summary>
    Public Shared Sub cMapLeftMap_Click() Handles cmd_MapLeftMap.Click

        Dim blnNoMap As Boolean = True

        Dim objTopic As Mindjet.MindManager.Interop.Topic
        Dim docXmlDocument As XmlDocument
        Dim nodeList As XmlNodeList ' System.Xml.XmlNodeList
        Dim nodeTopic As XmlNode ' System.Xml.XmlNode
        Dim nodeSST As XmlNode ' System.Xml.XmlNode
        Dim nodeChildNode As XmlNode ' System.Xml.XmlNode
        Dim boolSubtopicsGrowthDirectionFound As Boolean
        Dim nodeCurrentNode As XmlNode ' System.Xml.XmlNode

        If OMapMm.AllDocuments.Count > 0 Then
            docXmlDocument = New XmlDocument
            nodeTopic = Nothing
            nodeSST = Nothing
            boolSubtopicsGrowthDirectionFound = False

            ' Unless the map already grows as a right map or a tree, its growth direction is first
            ' set to the Map direction, before the XML is read.
            If Not (OMapMm.ActiveDocument.CentralTopic.SubTopicsLayout.CentralTopicGrowthDirection = Mindjet.MindManager.Interop.MmCentralTopicGrowthDirection.mmCentralTopicGrowthDirectionRightMap Or _
               OMapMm.ActiveDocument.CentralTopic.SubTopicsLayout.CentralTopicGrowthDirection = Mindjet.MindManager.Interop.MmCentralTopicGrowthDirection.mmCentralTopicGrowthDirectionTree) Then
                OMapMm.ActiveDocument.CentralTopic.SubTopicsLayout.CentralTopicGrowthDirection = Mindjet.MindManager.Interop.MmCentralTopicGrowthDirection.mmCentralTopicGrowthDirectionMap
            End If

            Try

                If OMapMm.Documents(False).Count > 0 Then
                    ' Start with the central topic
                    objTopic = OMapMm.ActiveDocument.CentralTopic
                    objTopic.SelectOnly()

                    ' Load its XML into an XmlDocument
                    docXmlDocument.LoadXml(objTopic.Xml)

                    ' Get all the children of the document node
                    nodeList = docXmlDocument.ChildNodes

                    ' Iterate through the child nodes.
                    ' You just need the topic node, so when
                    ' find it, save it and jump out of the loop.

                    For Each nodeCurrentNode In nodeList

                        ' Only the first ap:Topic among the document's top-level nodes is used. If
                        ' there is none, nodeTopic stays Nothing, reading its ChildNodes throws,
                        ' and the Catch reports the error.
                        Select Case nodeCurrentNode.Name
                            Case "ap:Topic"
                                nodeTopic = nodeCurrentNode
                                Exit For
                        End Select

                    Next

                    ' Now find the ap:SubTopicsShape node, save it and
                    ' set its SubTopicsGrowthDirection attribute to "urn:mindjet:Left"

                    ' Start listing the children of the topic node
                    nodeList = nodeTopic.ChildNodes

                    ' The Case Else resets the flag for each child that doesn't match, but the
                    ' loop exits on the first match. So the flag ends True exactly when an
                    ' ap:SubTopicsShape child exists.
                    For Each nodeChildNode In nodeList

                        Select Case nodeChildNode.Name

                            Case "ap:SubTopicsShape"
                                ' Save a reference to this node
                                nodeSST = nodeChildNode
                                boolSubtopicsGrowthDirectionFound = True
                                Exit For

                            Case Else
                                boolSubtopicsGrowthDirectionFound = False

                        End Select

                    Next


                    ' If you get this far, you can reconstitute the
                    ' XmlDocument directly to the active Topic
                    If boolSubtopicsGrowthDirectionFound = True AndAlso boolSubtopicsGrowthDirectionFound = blnNoMap Then

                        ' blnNoMap is always True here, so the guard reduces to the found flag.
                        ' Only an existing SubTopicsGrowthDirection attribute is changed; if the
                        ' shape node lacks one, none is added and the XML is written back
                        ' unchanged.
                        For Each attributeNode As XmlAttribute In nodeSST.Attributes

                            If attributeNode.Name = "SubTopicsGrowthDirection" Then
                                attributeNode.Value = "urn:mindjet:Left"
                                Exit For
                            End If

                        Next

                    End If

                    ' Set the topic's XML
                    objTopic.Xml = docXmlDocument.OuterXml

                End If

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Left Map - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' The command is visible when LeftAlignedMapEnabled is set, enabled whenever any document is
    ''' open, and never shown as checked.
    ''' </summary>
    Public Shared Sub cMapLeftMap_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapLeftMap.UpdateState

        If My.Settings.LeftAlignedMapEnabled = True Then
            cmd_MapLeftMap.VisibleInRibbon = True
            If OMapMm.AllDocuments.Count > 0 Then
                pChecked = False
                pEnabled = True
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_MapLeftMap.VisibleInRibbon = False
        End If
    End Sub

#End Region

#Region "Macro - Topic Text Lock"

    ''' <summary>
    ''' This toggles a lock on each selected topic's title. Locking records the current user name in
    ''' a custom attribute on the topic, and only a user whose Options.UserName equals that stored
    ''' name can unlock it.
    ''' </summary>
    Public Shared Sub cMapTopicLock_Click() Handles cmd_MapTopicLock.Click

        If OMapMm.AllDocuments.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                ' Only the primary selected object's type is checked. The loop below acts on the
                ' selected topics and skips any other selected objects through OfType.
                If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Dim ODoc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                    Dim OTopic As Mindjet.MindManager.Interop.Topic

                    Try

                        For Each OTopic In ODoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            ' Locking sets the title read-only, stores the user name and adds the
                            ' padlock icon. For example, if user A locks a topic, user B clicking
                            ' gets the protected message, while A clicking clears read-only and
                            ' removes the icon. Unlocking leaves the stored name in place, and the
                            ' next lock overwrites it.
                            If OTopic.Title.ReadOnly = False Then
                                OTopic.Title.ReadOnly = True
                                OTopic("http://www.zenlezo.uk/MAP/Username").SetAttributeValue("MAPUserName", OMapMm.Options.UserName)
                                OTopic.Icons.AddStockIcon(Mindjet.MindManager.Interop.MmStockIcon.mmStockIconPadlockLocked, True)
                            ElseIf OMapMm.Options.UserName = OTopic("http://www.zenlezo.uk/MAP/Username").GetAttributeValue("MAPUserName") Then
                                OTopic.Title.ReadOnly = False
                                If OTopic.Icons.HasStockIcon(Mindjet.MindManager.Interop.MmStockIcon.mmStockIconPadlockLocked) Then
                                    OTopic.Icons.RemoveStockIcon(Mindjet.MindManager.Interop.MmStockIcon.mmStockIconPadlockLocked)
                                End If
                            Else
                                ' This message appears once for each protected topic in the
                                ' selection.
                                MsgBox("The text of this Topic is protected and may only be changed by the Map owner!", MsgBoxStyle.Information, "Lock Topic Text - Topic Protected")
                            End If
                        Next

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                Else
                    MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Lock Topic Text - No Topic Selected")
                    Exit Sub
                End If
            Else
                MsgBox("There is no Topic selected!", MsgBoxStyle.Information, "Lock Topic Text - No Topic Selected")
                Exit Sub
            End If
        Else
            MsgBox("There is no Map open!", MsgBoxStyle.Information, "Lock Topic Text - No Map Open")
        End If
    End Sub

    ''' <summary>
    ''' The command is enabled only when the primary selected object is a topic. With no document
    ''' open or an empty selection, pEnabled is left as it was passed in.
    ''' </summary>
    Public Shared Sub cMapTopicLock_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopicLock.UpdateState

        Try
            If My.Settings.TopicLockEnabled = True Then
                cmd_MapTopicLock.VisibleInRibbon = True
                pChecked = False
                If OMapMm.Documents(False).Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then
                    Dim ODoc As Mindjet.MindManager.Interop.Document = OMapMm.ActiveDocument
                    If ODoc.Selection.IsEmpty = False Then
                        If ODoc.Selection.PrimaryObject.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            pEnabled = False
                        Else
                            pEnabled = True
                        End If
                    End If
                End If
            Else
                cmd_MapTopicLock.VisibleInRibbon = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Macro - Biggerplate"

    ''' <summary>
    ''' Each of the five link commands in this region passes one fixed address to OpenBpLink.
    ''' </summary>
    Public Shared Sub _cmdBiggerplateWeb_Click() Handles cmd_BiggerplateWeb.Click
        OpenBpLink("http://www.biggerplate.com")
    End Sub

    Public Shared Sub _cmdBiggerplateBusMaps_Click() Handles cmd_BiggerplateBusMaps.Click
        OpenBpLink("http://www.biggerplate.com/business-mindmaps")
    End Sub

    Public Shared Sub _cmdBiggerplateEduMaps_Click() Handles cmd_BiggerplateEduMaps.Click
        OpenBpLink("http://www.biggerplate.com/education-mindmaps")
    End Sub

    Public Shared Sub _cmdBiggerplateTwitter_Click() Handles cmd_BiggerplateTwitter.Click
        OpenBpLink("https://twitter.com/Biggerplate")
    End Sub

    Public Shared Sub _cmdBiggerplateFacebook_Click() Handles cmd_BiggerplateFacebook.Click
        OpenBpLink("http://facebook.com/biggerplate")
    End Sub

    ''' <summary>
    ''' This refuses to run while the favourites window is the active window. Otherwise it makes
    ''' sure the map has been saved, copies the map's full path to the clipboard, and opens the
    ''' upload page only if the upload form returns OK.
    ''' </summary>
    Public Shared Sub _cmdBiggerplateUpload_Click() Handles cmd_BiggerplateUpload.Click

        Try

            If OMapMm.CustomMdiWindows.Count > 0 Then
                Dim OFavWindow As Mindjet.MindManager.Interop.CustomMdiWindow
                For Each OFavWindow In OMapMm.CustomMdiWindows
                    If OFavWindow.Title.ToString() = "MAP Favourites" Then
                        If OFavWindow.IsActive = True Then
                            MsgBox("Make sure you have a Map Window active before using this command.", MsgBoxStyle.Information, "MAP Favorite - Active Map Warning")
                            Exit Sub
                        End If
                    End If
                Next
            End If

            If OMapMm.Documents(False).Count > 0 Then
                ' A full name shorter than 10 characters triggers Save before the path is read, so
                ' the clipboard receives the name as it stands after saving.
                If OMapMm.ActiveDocument.FullName.Length() < 10 Then
                    OMapMm.ActiveDocument.Save()
                End If

                Dim URL As String = OMapMm.ActiveDocument.FullName
                My.Computer.Clipboard.SetText(URL)

                ' The form is disposed in both branches before any page is opened.
                Dim BiggerplateUploadForm As New frmMftUpload
                If BiggerplateUploadForm.ShowDialog() = DialogResult.OK Then
                    BiggerplateUploadForm.Dispose()
                    OpenBpLink("http://www.biggerplate.com/members/upload.aspx")
                Else
                    BiggerplateUploadForm.Dispose()
                End If
            Else
                MsgBox("Make sure you have a Map Window active before using this command.", MsgBoxStyle.Information, "MAP Favorite - Active Map Warning")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Macro - Maps For That"

    ''' <summary>
    ''' As in the region above, each of these five link commands passes one fixed address to
    ''' OpenBpLink.
    ''' </summary>
    Public Shared Sub _cmdMapsForThatWeb_Click() Handles cmd_MapsForThatWeb.Click
        OpenBpLink("https://www.mapsforthat.com/")
    End Sub

    Public Shared Sub _cmdMapsForThatBusMaps_Click() Handles cmd_MapsForThatBusMaps.Click
        OpenBpLink("https://www.mapsforthat.com/maps.php?s=logo&catID=1")
    End Sub

    Public Shared Sub _cmdMapsForThatEduMaps_Click() Handles cmd_MapsForThatEduMaps.Click
        OpenBpLink("https://www.mapsforthat.com/maps.php?s=logo&catID=22")
    End Sub

    Public Shared Sub _cmdMapsForThatTwitter_Click() Handles cmd_MapsForThatTwitter.Click
        OpenBpLink("https://twitter.com/Mindjet")
    End Sub

    Public Shared Sub _cmdMapsForThatFacebook_Click() Handles cmd_MapsForThatFacebook.Click
        OpenBpLink("http://www.facebook.com/mindjet/")
    End Sub

    ''' <summary>
    ''' This follows the same flow as the other upload command and uses the same frmMftUpload form;
    ''' only the page opened on OK differs.
    ''' </summary>
    Public Shared Sub _cmdMapsForThatUpload_Click() Handles cmd_MapsForThatUpload.Click

        Try

            If OMapMm.CustomMdiWindows.Count > 0 Then
                Dim OFavWindow As Mindjet.MindManager.Interop.CustomMdiWindow
                For Each OFavWindow In OMapMm.CustomMdiWindows
                    If OFavWindow.Title.ToString() = "MAP Favourites" Then
                        If OFavWindow.IsActive = True Then
                            MsgBox("Make sure you have a Map Window active before using this command.", MsgBoxStyle.Information, "MAP Favorite - Active Map Warning")
                            Exit Sub
                        End If
                    End If
                Next
            End If

            If OMapMm.Documents(False).Count > 0 Then
                If OMapMm.ActiveDocument.FullName.Length() < 10 Then
                    OMapMm.ActiveDocument.Save()
                End If

                Dim URL As String = OMapMm.ActiveDocument.FullName
                My.Computer.Clipboard.SetText(URL)

                Dim MapsForThatForm As New frmMftUpload
                If MapsForThatForm.ShowDialog() = DialogResult.OK Then
                    MapsForThatForm.Dispose()
                    OpenBpLink("https://www.mapsforthat.com/uploadMap.php")
                Else
                    MapsForThatForm.Dispose()
                End If
            Else
                MsgBox("Make sure you have a Map Window active before using this command.", MsgBoxStyle.Information, "MAP Favorite - Active Map Warning")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Macro - My Links"

    ''' <summary>
    ''' This shows the favourites configuration dialog at the position NewFormScreenPosition
    ''' computes. Both dialog results lead to the same Close and Dispose, so the result has no
    ''' effect here.
    ''' </summary>
    Public Shared Sub _cmdMyLinksConfig_Click() Handles cmd_MyLinksConfig.Click

        Try

            Dim DebtTrackerForm As New Controls.UcMapFavouritesFrm
            DebtTrackerForm.Location = NewFormScreenPosition(DebtTrackerForm)

            If DebtTrackerForm.ShowDialog() = DialogResult.Cancel Then
                DebtTrackerForm.Close()
                DebtTrackerForm.Dispose()

            Else
                DebtTrackerForm.Close()
                DebtTrackerForm.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Shared Sub _cmdMyLink1_Click() Handles cmd_MyLink1.Click

        Try
            ' For url, MyLink1External decides between the default handler and OpenBpLink. File
            ' targets go to the desktop opener, maps open in the host, and macro runs inside the
            ' application. Any other type does nothing.
            Select Case My.Settings.MyLink1Type
                Case "url"
                    If My.Settings.MyLink1External = True Then
                        ' Quoting the target keeps a path or address with spaces together as one
                        ' argument for xdg-open.
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.MyLink1Target & """")
                    Else
                        OpenBpLink(My.Settings.MyLink1Target)
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.MyLink1Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.MyLink1Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.MyLink1Target)
            End Select

        Catch ex As Exception
            ' Errors from any of the link types are shown as a message instead of escaping the
            ' click handler.
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region


End Class
