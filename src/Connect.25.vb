#Region "Imports"
Imports Microsoft.Office.Core
Imports Extensibility
Imports System.Runtime.InteropServices

Imports Mindjet.MindManager.Interop
Imports System.IO
Imports System.Text.RegularExpressions

Imports System.Net.Mail
#End Region

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

    Public Shared Sub ProcessSubs(ByVal t As Mindjet.MindManager.Interop.Topic)

        ' Always takes item 1 and then deletes it, so the loop walks the children in order and
        ' ends when the branch is empty. The export consumes the map's topics.
        While t.SubTopics(False).Count > 0
            ' ImLevel(int_Level) counts siblings at the current depth, so the first child gets
            ' 1 and the second gets 2.
            ImLevel(int_Level) += 1
            TopicToNotes(t.SubTopics(False)(1))
            t.SubTopics(False)(1).Delete()
        End While
        ' Zeroing this depth's counter makes TopicId stop before it. Example: after children
        ' 2.1 and 2.2 are written, level 2 returns to 0, so the next sibling prints "3" rather
        ' than "3.2".
        ImLevel(int_Level) = 0
        ' The decrement is skipped at level 1, so int_Level never drops below 1 here.
        ' TopicToNotes raises it before each call, which keeps the two in step.
        If int_Level > 1 Then
            int_Level -= 1
        End If
    End Sub

    ''' <summary>
    ''' Appends one line for t to str_Output, then descends into its children. A topic with
    ''' empty text writes nothing, but its children are still processed.
    ''' </summary>
    Public Shared Sub TopicToNotes(ByVal t As Mindjet.MindManager.Interop.Topic)
        If Len(t.Text) > 0 Then
            If My.Settings.SettTopicToNotesNumbering = True Then
                ' Line feeds are flattened so each topic stays on one output line. Because
                ' TopicId already ends in a space, a numbered line reads "1.2  - Text".
                str_Output += TopicId() & " - " & Replace(t.Text, vbLf, " ")
            ElseIf My.Settings.SettTopicToNotesNumbering = False Then
                str_Output += Replace(t.Text, vbLf, " ")
            End If
            ' Notes go on the following lines, and their own line breaks are kept.
            If Len(t.Notes.Text) > 0 Then ' Add notes.text
                str_Output += vbCrLf & t.Notes.Text
            End If
            ' Callouts are appended to the topic's line and deleted from the map as they are
            ' read, always taking item 1. The central topic's callouts are left in place.
            If Not t.IsCentralTopic Then
                While t.CalloutTopics(False).Count > 0
                    str_Output &= " CallOut: "
                    str_Output &= t.CalloutTopics(False)(1).Text
                    t.CalloutTopics(False)(1).Delete()
                End While
            End If
            str_Output &= vbCrLf
        End If
        ' 7 is the deepest level ImLevel and TopicId number. Children below that depth are not
        ' written.
        If t.SubTopics(False).Count > 0 AndAlso int_Level < 7 Then
            int_Level += 1
            ProcessSubs(t)
        End If
    End Sub
    ''' <summary>
    ''' Joins ImLevel(1) with each following level up to the first zero. Example: ImLevel(1..4)
    ''' = 2, 3, 1, 0 gives "2.3.1 ". Level 1 is always included, even when it is 0.
    ''' </summary>
    Public Shared Function TopicId() As String
        Dim str As String = ""
        TopicId = ""

        str = str & ImLevel(1)

        For x = 2 To 7
            If ImLevel(x) = 0 Then
                Exit For
            Else
                str = str & "." & ImLevel(x)
            End If
        Next
        TopicId = str & " "

        Return TopicId

    End Function

    ' Holds the MindManager ".Level" indicator

    ' As we traverse collapsed branches they MM selects the first topic incorrectly, we need to exit if we find the stop icon
    ' This holds the result from the Traverse procedure of the existance of an icon called MAP_LinkToDate

#Region "Application GetWindowRect"
    'http://www.vbforums.com/archive/index.php/t-261115.html
    'Capture Screen Position of Map Tracker so we can work out where to display, depending on the maps location we can work out where to open



    ''' <summary>
    ''' Returns the top-left point for a dialog and also stores it in FormScreenPosition. Smart
    ''' placement wins over centring. When neither setting is on, the form goes in a top corner
    ''' of the MindManager window with a 10-pixel margin.
    ''' </summary>
    Public Shared Function NewFormScreenPosition(t_frmToDisplay As Form) As Drawing.Point
        PtrMindManagerApplication = OMapMm.hWnd()
        ' _rect receives the window's edges in screen coordinates and is shared, so each call
        ' overwrites it.
        Try : GetWindowRect(PtrMindManagerApplication, _rect) : Catch ex As EntryPointNotFoundException : _rect = New RECT With {.Right = Screen.PrimaryScreen.Bounds.Right, .Bottom = Screen.PrimaryScreen.Bounds.Bottom} : End Try
        ' If the SmartForms flag is True we will display based on where the mouse is on the screen.
        ' We need to work out which side of the screen the mouse is on. 
        ' if the mouse is in the bottom right corner we will display to the left and above the mouse position 
        ' depending on the size of the form
        If My.Settings.settUseSmartForms Then
            Dim iMaxRight As Integer = _rect.Right
            Dim iMaxBottom As Integer = _rect.Bottom

            Dim iLeft As Integer
            Dim iTop As Integer

            ' The threshold is 80% of the right-edge coordinate, not of the window width.
            ' Example: Right = 1920 gives 1536, so a cursor at X = 1600 puts the form's right
            ' edge 5 pixels left of the cursor.
            If Windows.Forms.Cursor.Position.X > (iMaxRight / 100) * 80 Then
                iLeft = Windows.Forms.Cursor.Position.X - (t_frmToDisplay.Width + 5)
            Else
                iLeft = Windows.Forms.Cursor.Position.X + 5
            End If

            If Windows.Forms.Cursor.Position.Y > (iMaxBottom / 100) * 80 Then
                iTop = Windows.Forms.Cursor.Position.Y - (t_frmToDisplay.Height + 5)
            Else
                iTop = Windows.Forms.Cursor.Position.Y + 5
            End If

            FormScreenPosition = New Drawing.Point(iLeft, iTop)
            Return FormScreenPosition
        ElseIf My.Settings.settDisplayFormsCenterScreen Then
            ' "/" yields a Double, and assigning it to Integer rounds half to even, so a width
            ' of 401 gives 200. Example: a window from (0, 0) to (1920, 1080) and a 400 by 300
            ' form give (760, 390).
            Dim iMaxRight As Integer = (_rect.Left + _rect.Right) / 2
            Dim iWidth As Integer = t_frmToDisplay.Width / 2
            Dim iMaxBottom As Integer = (_rect.Top + _rect.Bottom) / 2
            Dim iHeight As Integer = t_frmToDisplay.Height / 2
            FormScreenPosition = New Drawing.Point(iMaxRight - iWidth, iMaxBottom - iHeight)
            Return FormScreenPosition
        Else
            If OMapMm.Options.LeftHandedUserInterface = False Then
                'place a small forms to the Top Right corner of the screen
                FormScreenPosition = New Drawing.Point(_rect.Right - (t_frmToDisplay.Width + 10), _rect.Top + 10)
            Else
                'place a small forms to the Top Left corner of the screen
                FormScreenPosition = New Drawing.Point(_rect.Left + 10, _rect.Top + 10)
            End If
            Return FormScreenPosition
        End If
    End Function
#End Region

    ' This is used in several subrutines can now be turned into a global variable
    ' Used in some procedures to determain if we have a link on a linked map.

    ''' <summary>
    ''' Only ever sets bool_Stop to True and never clears it, so the flag must be reset before a
    ''' traversal.
    ''' </summary>
    Public Shared Sub p_Traverse(ByVal mTopic As Mindjet.MindManager.Interop.Topic)
        ' procedure to drill down to a topic linking to a linked map. 

        'http://forums.mindjet.com/mindjet/topicShowMessage.jspa
        'In VBA you can check the objects Icons object for a certain custom icon
        'in turn the Icons object has a handy method where you can retrieve the custom icon string.
        'What you will need to do is first check that the object you want to check has a custom icon (the object's method) 
        'and then pass the custom icon string to the 
        'object.Icons.HasCustomIcon(customiconstring) 
        'function, if it returns true then your object in question does have your custom icon.

        Dim testTask As Mindjet.MindManager.Interop.Topic
        For Each testTask In mTopic.AllSubTopics
            If testTask.Icons.HasCustomIcon(str_LinkedMapIconSignature) Then
                bool_Stop = True
            End If
            p_Traverse(testTask)
        Next
    End Sub

    ''' <summary>
    ''' Strips every character invalid in a file name, for example "a/b:c" becomes "abc". Path
    ''' separators go too, so pass a bare name, not a path. The result can be empty.
    ''' </summary>
    Public Shared Function PrepareFilename(ByVal pFileName As String) As String
        Return Path.GetInvalidFileNameChars().Aggregate(pFileName, Function(current, invalidChar) current.Replace(invalidChar, ""))
    End Function

    ''' <summary>
    ''' CreateDirectory also builds missing parents and does nothing for an existing folder. The
    ''' ElseIf chain handles only the first missing folder in this order, so a second missing
    ''' folder is created on a later call.
    ''' </summary>
    Public Sub CheckRequiredDirectoriesExist()
        Dim diRoot As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\")
        Dim diMap As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\")
        Dim diImageExport As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport")
        Dim diNotesImages As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImages\")
        Dim diNotesImagesLarge As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImagesLarge\")
        Dim diGeneralTemp As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\GeneralTempFolder")
        Dim diQuickPdfTemp As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\QuickPDFTempFolder")
        Dim diMapTracker As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\")
        Dim diMapTrackerDb As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\MMDB\")
        Dim diMapTrackerTemp As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\TEMP\")
        Try
            If Not diRoot.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\GeneralTempFolder\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\QuickPDFTempFolder\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImages\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImagesLarge\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\MMDB\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\TEMP\")
            ElseIf Not diMap.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\GeneralTempFolder\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\QuickPDFTempFolder\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImages\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImagesLarge\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\MMDB\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\TEMP\")
            ElseIf Not diGeneralTemp.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\GeneralTempFolder\")
            ElseIf Not diQuickPdfTemp.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\QuickPDFTempFolder\")
            ElseIf Not diImageExport.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImages\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImagesLarge\")
            ElseIf Not diNotesImages.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImages\")
            ElseIf Not diNotesImagesLarge.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\TempFolderImageExport\NotesImagesLarge\")
            ElseIf Not diMapTracker.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\MMDB\")
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\TEMP\")
            ElseIf Not diMapTrackerDb.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\MMDB\")
            ElseIf Not diMapTrackerTemp.Exists Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Contoso\MAP\Map Tracker\TEMP\")
            End If
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so callers carry on even when a
            ' folder was not created.
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.ToString(), MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class 'Connect
