Imports System.Threading
Imports Microsoft.Office.Interop
Imports Mindjet.MindManager.Interop
Imports System.Windows.Forms
Imports System.IO
Imports System.Text.RegularExpressions
Imports System
Imports MAPforMindManager.Forms
Namespace Capabilities
Module M_MapSnap
    'Constants --------------------------------------------------------------------------------------------------
    '************************************************************************************************************
    Public Const s_MapSnapUri As String = "http://OlympicMapSnap"

    ''' <summary>
    ''' Ends with a backslash so s_MapName can be appended directly to form the per-map folder.
    ''' </summary>
    Public ReadOnly s_MapSnapDefaultDirectory As String = _
        Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\My Maps\Map Snaps\"

    'Variables   ------------------------------------------------------------------------------------------------
    '************************************************************************************************************
    'Stores the value of the UDC local system folder set in options by the user 
    Private s_MapSnapUserDefaultDirectory As String = My.Settings.MS_UserDefaultDirectory
    Private s_MapName As String = String.Empty
    Private s_SnapDirectory As String
    Private s_SnapImageDirectory As String
    Private s_AutoSnapDirectory As String
    Private bool_MapSnapEnabled As Boolean = False
    Private bool_AutoSnapEnabled As Boolean = False
    Private bool_SnapToClipboard As Boolean = False
    Private bool_CreateSnapImage As Boolean = False
    Private i_NumberOfSnapsToKeep As Integer
    Private i_AutoSnapInterval As Integer
    Private bool_IncludeComment As Boolean = False
    Private boolUnlimitedSnaps As Boolean = False
    Private boolReviewCommentsExist As Boolean = False


    'Procedures -------------------------------------------------------------------------------------------------
    '************************************************************************************************************

    Public Sub sub_MapSnap()


        ' An unsaved map has an empty Path. The snap is abandoned even if Save succeeds, so the
        ' user must run the command again.
        If Connect.OMapMm.ActiveDocument.Path.Length < 1 Then
            MsgBox("Map not saved. Please save the map first", MsgBoxStyle.Information, "Map Snap:Map not saved!")
            Try
                Connect.OMapMm.ActiveDocument.Save()
            Catch ex As Exception

            End Try
            Exit Sub
        End If

        'Get Map Name and strip off last 5 characters which are the file extension -".mmap"
        s_MapName = CleanInput(Connect.OMapMm.ActiveDocument.Name)
        ' This assumes the ".mmap" extension. CleanInput keeps dots, so "My Map.mmap"
        ' becomes "MyMap.mmap" and then "MyMap". The cleaned name must have at least 5
        ' characters or Substring throws.
        s_MapName = s_MapName.Substring(0, s_MapName.Length - 5)

        'First check if the map has already been snapped previously i.e. has auto snap info been added as attributes already
        If Connect.OMapMm.ActiveDocument.CentralTopic.ContainsAttributesNamespace(s_MapSnapUri) Then
            sub_CreateMapSnap(Connect.OMapMm.ActiveDocument)
        Else 'MapSnap hasn't been specified for this file yet

            Dim frm_MapSnap As New MAPforMindManager.Forms.FrmMapSNap

            'Position the dialog on the screen in the centre of Mindmanager.
            frm_MapSnap.Location = Connect.NewFormScreenPosition(frm_MapSnap)

            If frm_MapSnap.ShowDialog() = DialogResult.OK Then


                'Get "Snap Map when Map Saved" setting
                bool_MapSnapEnabled = True
                'Get "Automatic Snap" setting
                If frm_MapSnap.cbxSnapInterval.Text = "Off" Then
                    bool_AutoSnapEnabled = False
                    i_AutoSnapInterval = 0
                ElseIf frm_MapSnap.cbxSnapInterval.Text = "5 Minutes" Then
                    bool_AutoSnapEnabled = True
                    i_AutoSnapInterval = 5
                ElseIf frm_MapSnap.cbxSnapInterval.Text = "10 Minutes" Then
                    bool_AutoSnapEnabled = True
                    i_AutoSnapInterval = 10
                ElseIf frm_MapSnap.cbxSnapInterval.Text = "15 Minutes" Then
                    bool_AutoSnapEnabled = True
                    i_AutoSnapInterval = 15
                ElseIf frm_MapSnap.cbxSnapInterval.Text = "30 Minutes" Then
                    bool_AutoSnapEnabled = True
                    i_AutoSnapInterval = 30
                ElseIf frm_MapSnap.cbxSnapInterval.Text = "60 Minutes" Then
                    bool_AutoSnapEnabled = True
                    i_AutoSnapInterval = 60
                End If
                'Get "Snaps to store" value
                i_NumberOfSnapsToKeep = CInt(frm_MapSnap.nudSnapsToStore.Value)
                'Get "Snap to Clipboard" setting
                If frm_MapSnap.cbxSnapToClipboard.CheckState = CheckState.Checked Then
                    bool_SnapToClipboard = True
                ElseIf frm_MapSnap.cbxSnapToClipboard.CheckState = CheckState.Unchecked Then
                    bool_SnapToClipboard = False
                End If
                'Get "Create Snap Image" setting
                If frm_MapSnap.cbxSnapImage.CheckState = CheckState.Checked Then
                    bool_CreateSnapImage = True
                ElseIf frm_MapSnap.cbxSnapImage.CheckState = CheckState.Unchecked Then
                    bool_CreateSnapImage = False
                End If
                'Get "Include Comment in each Map Snap" setting
                If frm_MapSnap.cbxComment.CheckState = CheckState.Checked Then
                    bool_IncludeComment = True
                ElseIf frm_MapSnap.cbxComment.CheckState = CheckState.Unchecked Then
                    bool_IncludeComment = False
                End If
                'Get "Unlimited Map Snaps" setting
                If frm_MapSnap.cbxUnlimited.CheckState = CheckState.Checked Then
                    boolUnlimitedSnaps = True
                ElseIf frm_MapSnap.cbxUnlimited.CheckState = CheckState.Unchecked Then
                    boolUnlimitedSnaps = False
                End If

                frm_MapSnap.Close()
                frm_MapSnap.Dispose()

                ' The attributes must be written first, because sub_CreateMapSnap reads
                ' IncludeComment, CreateSnapImage and SnapToClipboard back from the central topic.
                Try
                    sub_CreateMapSnapAttributes(Connect.OMapMm.ActiveDocument.CentralTopic)
                    sub_CreateMapSnap(Connect.OMapMm.ActiveDocument)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Else

                frm_MapSnap.Close()
                frm_MapSnap.Dispose()
                Exit Sub

            End If 'If frm_MapSnap.ShowDialog = DialogResult.OK Then


        End If 'If Connect.OMapMm.ActiveDocument.CentralTopic.ContainsAttributesNamespace(s_MapSnapUri) Then 


    End Sub


    ''' <summary>
    ''' Ensures the per-map folder exists and optionally adds a review comment. It then saves a copy
    ''' named with the revision and time, and optionally exports a PNG and copies it to the
    ''' clipboard. The folder comes from s_MapName, which sub_MapSnap takes from the active map.
    ''' </summary>
    Public Sub sub_CreateMapSnap(ByRef o_Document As Document)

        If IO.Directory.Exists(s_MapSnapDefaultDirectory & s_MapName) Then
            s_SnapDirectory = s_MapSnapDefaultDirectory & s_MapName
            s_SnapImageDirectory = s_MapSnapDefaultDirectory & s_MapName & "\Auto Snap Images"
            s_AutoSnapDirectory = s_MapSnapDefaultDirectory & s_MapName & "\Auto Snaps"
        Else
            'Directory doesn't exist so create a new directory and subdirectories for the current map snaps
            Directory.CreateDirectory(s_MapSnapDefaultDirectory & s_MapName)
            s_SnapDirectory = s_MapSnapDefaultDirectory & s_MapName
            Directory.CreateDirectory(s_MapSnapDefaultDirectory & s_MapName & "\Auto Snap Images")
            s_SnapImageDirectory = s_MapSnapDefaultDirectory & s_MapName & "\Snap Images"
            Directory.CreateDirectory(s_MapSnapDefaultDirectory & s_MapName & "\Auto Snaps")
            s_AutoSnapDirectory = s_MapSnapDefaultDirectory & s_MapName & "\Auto Snaps"
        End If

        'Review comments are only removed later when map snap itself added them
        boolReviewCommentsExist = True

        'Show comment dalogue and add review comment
        If Connect.OMapMm.ActiveDocument.CentralTopic(s_MapSnapUri).GetAttributeValue("IncludeComment") = "True" Then

            ' Attribute values are text, so this compares with "True" as written by
            ' Boolean.ToString.
            Dim frm_AddComment As New F_MapSnapComments

            'Position the dialog on the screen in the centre of Mindmanager.
            frm_AddComment.Location = Connect.NewFormScreenPosition(frm_AddComment)

            If frm_AddComment.ShowDialog() = DialogResult.OK Then

                Dim str_MapSnapComment As String
                ' Version is the map's revision number; the same number goes into the file names
                ' below.
                str_MapSnapComment = String.Concat("Map Revision: ", Connect.OMapMm.ActiveDocument.Properties.Version.ToString, _
                      vbNewLine, _
                      frm_AddComment.tbComments.Text)
                'Check if the central topic contains existing review comments.
                'If it does then it is necessary to reinstate these once map snap has completed
                'Else all review comments must be removed as they have been added by the map snap function
                If o_Document.CentralTopic.ReviewComments.Count > 0 Then
                    ' Comments existed before, so the new comment stays in the open map as well as
                    ' in the snapshot.
                    boolReviewCommentsExist = True
                    o_Document.CentralTopic.ReviewComments.Add(str_MapSnapComment, Connect.OMapMm.Options.UserName, DateTime.UtcNow)

                Else
                    ' This was the first comment. It is removed after the copy is saved, so it
                    ' survives only in the snapshot.
                    boolReviewCommentsExist = False
                    o_Document.CentralTopic.ReviewComments.Add(str_MapSnapComment, Connect.OMapMm.Options.UserName, DateTime.UtcNow)

                End If

            Else
                frm_AddComment.Close()
                frm_AddComment.Dispose()

            End If

        End If

        'Get the current time and add z to the end so its a valid format for filenaming under Windows
        Dim str_Time As String
        ' T and Z are copied literally, and the time is local, not UTC. The format contains no
        ' colons, which Windows file names disallow.
        str_Time = DateTime.Now.ToString("yyyyMMddTHHmmssZ")

        Dim s_SnapPath As String
        ' For map "MyMap" at revision 7 this gives "MyMap_Rev_7_<time>.mmap" in the map folder.
        ' Two snaps in the same second at the same revision get the same name.
        s_SnapPath = String.Concat(s_SnapDirectory & "\" & _
                    s_MapName & _
                    "_Rev_" & o_Document.Properties.Version.ToString & _
                    "_" & str_Time & _
                   ".mmap")

        Dim s_SnapImagePath As String
        ' The PNG uses the same stem as the map copy, so each image pairs with its snapshot.
        s_SnapImagePath = String.Concat(s_SnapDirectory & "\" & _
                    s_MapName & _
                    "_Rev_" & o_Document.Properties.Version.ToString & _
                    "_" & str_Time & _
                   ".png")

        Try
            'Copy Active Document to the "Map Snap" Folder
            o_Document.SaveAs(s_SnapPath, True)
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & ex.ToString)
        End Try

        'Create image of the Active Document and save to "Map Snap\Snap Image" Folder.
        If Connect.OMapMm.ActiveDocument.CentralTopic(s_MapSnapUri).GetAttributeValue("CreateSnapImage") = "True" Then
            Try
                ' The image is exported at a fixed 1024 x 768.
                o_Document.GraphicExport.ExportSized(s_SnapImagePath, _
                         MmGraphicType.mmGraphicTypePng, _
                         1024, 768, True, False)

                If Connect.OMapMm.ActiveDocument.CentralTopic(s_MapSnapUri).GetAttributeValue("SnapToClipboard") = "True" Then
                    'Copy the image to the clipboard
                    Dim myImage As System.Drawing.Image = System.Drawing.Image.FromFile(s_SnapImagePath.Replace("\", IO.Path.DirectorySeparatorChar))
                    My.Computer.Clipboard.SetImage(myImage)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        'Remove any existing review comments unless they have already been confirmed
        If boolReviewCommentsExist = False Then
            ' This runs after SaveAs, so the comment is already in the saved copy. RemoveAll
            ' clears every comment, which happens only when none existed before this snap.
            If o_Document.CentralTopic.ReviewComments.Count > 0 Then
                o_Document.CentralTopic.ReviewComments.RemoveAll()
            End If
        End If

        ' The sound plays even when saving or exporting failed, because those errors are caught
        ' above.
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)

    End Sub

    ''' <summary>
    ''' Writes all eight settings under s_MapSnapUri from the module fields as text, for example
    ''' "True" or "15". Callers must fill the fields first.
    ''' </summary>
    Public Sub sub_CreateMapSnapAttributes(ByRef o_CentralTopic As Topic)

        Dim o_MapSnapAttributes As CustomAttributes = o_CentralTopic(s_MapSnapUri)

        'All values are stored as the text representation of boolean/integer/string values
        'Once stored a custom attribute value can't be a different value just text
        'Note the text Values need to converted to Boolean/integer/string in Map snap edit routine
        o_MapSnapAttributes.SetAttributeValue("MapSnapEnabled", bool_MapSnapEnabled.ToString)
        o_MapSnapAttributes.SetAttributeValue("AutoSnapEnabled", bool_AutoSnapEnabled.ToString)
        o_MapSnapAttributes.SetAttributeValue("SnapToClipboard", bool_SnapToClipboard.ToString)
        o_MapSnapAttributes.SetAttributeValue("CreateSnapImage", bool_CreateSnapImage.ToString)
        o_MapSnapAttributes.SetAttributeValue("NumberOfSnapsToKeep", i_NumberOfSnapsToKeep.ToString)
        o_MapSnapAttributes.SetAttributeValue("AutoSnapInterval", i_AutoSnapInterval.ToString)
        o_MapSnapAttributes.SetAttributeValue("IncludeComment", bool_IncludeComment.ToString)
        o_MapSnapAttributes.SetAttributeValue("UnlimitedSnaps", boolUnlimitedSnaps.ToString)

    End Sub

    ''' <summary>
    ''' Re-collects settings and overwrites the stored attributes without taking a snapshot. It does
    ''' not set bool_MapSnapEnabled or s_MapName, so those keep this session's last values.
    ''' </summary>
    Public Sub sub_MapSnapEdit()

        Dim frm_MapSnap As New MAPforMindManager.Forms.FrmMapSNap
        'Position the dialog on the screen in the centre of Mindmanager.
        frm_MapSnap.Location = Connect.NewFormScreenPosition(frm_MapSnap)
        ' The same dialog serves first-time setup, so only the button label changes.
        frm_MapSnap.btnSnap.Text = "Edit"

        If frm_MapSnap.ShowDialog() = DialogResult.OK Then

            'Get "Automatic Snap" setting
            If frm_MapSnap.cbxSnapInterval.Text = "Off" Then
                bool_AutoSnapEnabled = False
                i_AutoSnapInterval = 0
            ElseIf frm_MapSnap.cbxSnapInterval.Text = "5 Minutes" Then
                bool_AutoSnapEnabled = True
                i_AutoSnapInterval = 5
            ElseIf frm_MapSnap.cbxSnapInterval.Text = "10 Minutes" Then
                bool_AutoSnapEnabled = True
                i_AutoSnapInterval = 10
            ElseIf frm_MapSnap.cbxSnapInterval.Text = "15 Minutes" Then
                bool_AutoSnapEnabled = True
                i_AutoSnapInterval = 15
            ElseIf frm_MapSnap.cbxSnapInterval.Text = "30 Minutes" Then
                bool_AutoSnapEnabled = True
                i_AutoSnapInterval = 30
            ElseIf frm_MapSnap.cbxSnapInterval.Text = "60 Minutes" Then
                bool_AutoSnapEnabled = True
                i_AutoSnapInterval = 60
            End If
            'Get "Snaps to store" value
            i_NumberOfSnapsToKeep = CInt(frm_MapSnap.nudSnapsToStore.Value)
            'Get "Snap to Clipboard" setting
            If frm_MapSnap.cbxSnapToClipboard.CheckState = CheckState.Checked Then
                bool_SnapToClipboard = True
            ElseIf frm_MapSnap.cbxSnapToClipboard.CheckState = CheckState.Unchecked Then
                bool_SnapToClipboard = False
            End If
            'Get "Create Snap Image" setting
            If frm_MapSnap.cbxSnapImage.CheckState = CheckState.Checked Then
                bool_CreateSnapImage = True
            ElseIf frm_MapSnap.cbxSnapImage.CheckState = CheckState.Unchecked Then
                bool_CreateSnapImage = False
            End If
            'Get "Include Comment in each Map Snap" setting
            If frm_MapSnap.cbxComment.CheckState = CheckState.Checked Then
                bool_IncludeComment = True
            ElseIf frm_MapSnap.cbxComment.CheckState = CheckState.Unchecked Then
                bool_IncludeComment = False
            End If
            'Get "Unlimited Map Snaps" setting
            If frm_MapSnap.cbxUnlimited.CheckState = CheckState.Checked Then
                boolUnlimitedSnaps = True
            ElseIf frm_MapSnap.cbxUnlimited.CheckState = CheckState.Unchecked Then
                boolUnlimitedSnaps = False
            End If

            frm_MapSnap.Close()
            frm_MapSnap.Dispose()

            Try
                sub_CreateMapSnapAttributes(Connect.OMapMm.ActiveDocument.CentralTopic)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else

            frm_MapSnap.Close()
            frm_MapSnap.Dispose()
            Exit Sub


        End If

    End Sub

    ''' <summary>
    ''' Keeps letters, digits, underscore, dot, @ and hyphen and drops everything else. For example,
    ''' "Q3 plan (v2).mmap" becomes "Q3planv2.mmap".
    ''' </summary>
    Public Function CleanInput(ByVal strIn As String) As String

        ' Replace invalid characters with empty strings.
        Try
            Return Regex.Replace(strIn, "[^\w\.@-]", "")
            ' If we timeout when replacing invalid characters, 
            ' we should return Empty.
        Catch e As TimeoutException
            Return String.Empty
        End Try

    End Function

End Module
End Namespace
