' Dialog for creating or editing the YouTube video settings that are stored as attributes on the
' selected primary topic of the active map. The constructor loads any existing media-player
' attributes into the controls and sets the captions for edit or create mode. The insert button
' writes the values back, attaches the media-player control strip and closes with OK.
Imports MAPforMindManager.C_MindManagerAttributeOperations
Imports MAPforMindManager.C_markerOperations

Namespace Capabilities.MediaPlayer
Public Class F_MediaPlayerNewTopic
    'init the animator for form
    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Dim oTopic As Mindjet.MindManager.Interop.Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

        ' If the topic already has the media-player namespace, the form is in edit mode; otherwise
        ' it is in create mode.
        If oTopic.HasAttributesNamespace(Connect.uri_MediaPlayer) Then

            txtVideoID.Text = oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeVideoID")
            ' AutoPlay is written with CStr of a Boolean, so it reads back as "True" or "False"
            ' for CBool.
            cbxAutoplay.Checked = CBool(oTopic(Connect.uri_MediaPlayer).GetAttributeValue("AutoPlay"))
            txtUrl.Text = oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicUrl")


            If oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicNotes").Length > 0 Then
                ' A stored "False" means the URL option was chosen, so the URL box is enabled. A
                ' stored "True" clears that option and disables the box.
                If oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicNotes") = False Then
                    rbDisplayUrl.Checked = True
                    txtUrl.Enabled = True
                ElseIf oTopic(Connect.uri_MediaPlayer).GetAttributeValue("YouTubeTopicNotes") = True Then
                    rbDisplayUrl.Checked = False
                    txtUrl.Enabled = False
                End If
            End If

            Label3.Text = "Edit YouTube Video Topic"
            btnInsert.Text = "Update"

        Else
            Label3.Text = "Create YouTube Video Topic"
            btnInsert.Text = "Insert"

        End If

    End Sub



    Private Sub txtVideoID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVideoID.TextChanged
        ' The button is enabled only for IDs longer than five characters. For example, six
        ' characters enable it and five disable it.
        If txtVideoID.TextLength > 5 Then
            btnInsert.Enabled = True
        Else
            btnInsert.Enabled = False
        End If
    End Sub

    Private Sub btnInsert_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click

        ' attach the attributes
        Dim oTopic As Mindjet.MindManager.Interop.Topic = Connect.OMapMm.ActiveDocument.Selection.PrimaryTopic

        oTopic(Connect.uri_MediaPlayer).SetAttributeValue("YouTubeVideoID", txtVideoID.Text)
        oTopic(Connect.uri_MediaPlayer).SetAttributeValue("AutoPlay", CStr(cbxAutoplay.Checked))

        oTopic(Connect.uri_MediaPlayer).SetAttributeValue("YouTubeTopicUrl", txtUrl.Text)

        If rbDisplayNotes.Checked = True Then
            oTopic(Connect.uri_MediaPlayer).SetAttributeValue("YouTubeTopicNotes", "True")
        Else
            oTopic(Connect.uri_MediaPlayer).SetAttributeValue("YouTubeTopicNotes", "False")
        End If

        ' attach the control strip
        If Not oTopic.ContainsControlStripType("cs_MediaPlayer") Then
            oTopic.AddControlStripType("cs_MediaPlayer")
        End If

        ' Setting DialogResult closes the modal form and reports OK to its caller.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub rbDisplayUrl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDisplayUrl.CheckedChanged

        ' The URL box is editable only while the URL display option is selected.
        If rbDisplayUrl.Checked Then
            txtUrl.Enabled = True
        Else
            txtUrl.Enabled = False
        End If

    End Sub

End Class
End Namespace
