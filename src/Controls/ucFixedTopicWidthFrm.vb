' Edits the fixed-topic-width options kept in My.Settings: the constructor copies the saved
' margins, default width, image position and margin-adjust flag into the controls, and the close
' button writes them back and saves. The margin-adjust check box is the exception, since its
' handler stores and saves that flag as soon as it changes and enables or disables the margin
' labels and boxes to match. Both margin boxes follow one rule, enforced on every edit, that their
' text is numeric or empty. Width is shown as text such as "150 Pixels" but stored as a number, so
' the constructor's and close handler's Select Case lists must name the same values.
Imports System.Windows.Forms

Namespace Controls
Public Class UcFixedTopicWidthFrm

    'creates an animator that slides the form open or closed.
    Private _myAnimator As New FormAnimator(Me, _
    FormAnimator.AnimationMethod.Slide, _
    FormAnimator.AnimationDirection.Down, _
    FormAnimator.AnimationDirection.Up, 250)

    ''' <summary>
    ''' Assigning to the controls here can raise their change handlers, so the numeric check and the
    ''' margin-adjust handler may already run during construction.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
        txtFixedTopicWidthBottomMargin.Text = My.Settings.settFixedTopicWidthBottomMargin
        txtFixedTopicWidthTopMargin.Text = My.Settings.settFixedTopicWidthTopMargin

        ' Only the fifteen widths from 50 to 400 in steps of 25 have a matching entry; any other
        ' stored width, such as 160, leaves the combo box text as it was.
        Dim tmpFloat As Single = My.Settings.settFixedTopicWidthDefaultWidth

        Select Case tmpFloat
            Case 50
                cbxFixedTopicWidthDefaultWidth.Text = "50 Pixels"
            Case 75
                cbxFixedTopicWidthDefaultWidth.Text = "75 Pixels"
            Case 100
                cbxFixedTopicWidthDefaultWidth.Text = "100 Pixels"
            Case 125
                cbxFixedTopicWidthDefaultWidth.Text = "125 Pixels"
            Case 150
                cbxFixedTopicWidthDefaultWidth.Text = "150 Pixels"
            Case 175
                cbxFixedTopicWidthDefaultWidth.Text = "175 Pixels"
            Case 200
                cbxFixedTopicWidthDefaultWidth.Text = "200 Pixels"
            Case 225
                cbxFixedTopicWidthDefaultWidth.Text = "225 Pixels"
            Case 250
                cbxFixedTopicWidthDefaultWidth.Text = "250 Pixels"
            Case 275
                cbxFixedTopicWidthDefaultWidth.Text = "275 Pixels"
            Case 300
                cbxFixedTopicWidthDefaultWidth.Text = "300 Pixels"
            Case 325
                cbxFixedTopicWidthDefaultWidth.Text = "325 Pixels"
            Case 350
                cbxFixedTopicWidthDefaultWidth.Text = "350 Pixels"
            Case 375
                cbxFixedTopicWidthDefaultWidth.Text = "375 Pixels"
            Case 400
                cbxFixedTopicWidthDefaultWidth.Text = "400 Pixels"
        End Select

        ' Copied as stored without checking; the close handler is what limits it to the two known
        ' positions.
        cbxFixedTopicWidthImagePosition.Text = My.Settings.settFixedTopicWidthImagePosition

        ' CheckedChanged fires only if this differs from the box's current state, so when it
        ' already matches, the labels and margin boxes keep whatever enabled state they had.
        If My.Settings.settFixedWidthMarginAdjust = True Then
            cbxEnableMarginAdjust.CheckState = CheckState.Checked


        Else
            cbxEnableMarginAdjust.CheckState = CheckState.Unchecked

        End If

    End Sub

    Private Sub txtFixedTopicWidthTopMargin_TextChanged(sender As Object, e As EventArgs) Handles txtFixedTopicWidthTopMargin.TextChanged

        ' Any non-numeric text empties the whole box rather than dropping the last keystroke, so
        ' typing 12a leaves an empty box, not 12.
        If Not IsNumeric(txtFixedTopicWidthTopMargin.Text) Then
            txtFixedTopicWidthTopMargin.Text = ""
        End If

    End Sub

    Private Sub txtFixedTopicWidthBottomMargin_TextChanged(sender As Object, e As EventArgs) Handles txtFixedTopicWidthBottomMargin.TextChanged

        If Not IsNumeric(txtFixedTopicWidthBottomMargin.Text) Then
            txtFixedTopicWidthBottomMargin.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other options, this flag is stored and saved the moment it changes, so it
    ''' persists even if nothing else on the form is touched.
    ''' </summary>
    Private Sub cbxEnableMarginAdjust_CheckedChanged(sender As Object, e As EventArgs) Handles cbxEnableMarginAdjust.CheckedChanged

        If cbxEnableMarginAdjust.CheckState = CheckState.Checked Then
            My.Settings.settFixedWidthMarginAdjust = True

            Label42.Enabled = True
            Label43.Enabled = True
            Label44.Enabled = True
            Label45.Enabled = True

            txtFixedTopicWidthBottomMargin.Enabled = True
            txtFixedTopicWidthTopMargin.Enabled = True

        Else
            My.Settings.settFixedWidthMarginAdjust = False

            Label42.Enabled = False
            Label43.Enabled = False
            Label44.Enabled = False
            Label45.Enabled = False

            txtFixedTopicWidthBottomMargin.Enabled = False
            txtFixedTopicWidthTopMargin.Enabled = False

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Writes the controls back and saves once, then sets DialogResult to Cancel, which closes a
    ''' modally shown form; callers therefore see Cancel even though the values were saved.
    ''' </summary>
    Private Sub btnClose_Clicked(sender As Object, e As EventArgs) Handles btnClose.Click

        Select Case cbxFixedTopicWidthDefaultWidth.Text
            Case "50 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 50
            Case "75 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 75
            Case "100 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 100
            Case "125 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 125
            Case "150 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 150
            Case "175 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 175
            Case "200 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 200
            Case "225 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 225
            Case "250 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 250
            Case "275 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 275
            Case "300 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 300
            Case "325 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 325
            Case "350 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 350
            Case "375 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 375
            Case "400 Pixels"
                My.Settings.settFixedTopicWidthDefaultWidth = 400
            ' Unrecognised text, including an empty combo box, falls back to 150 pixels.
            Case Else
                My.Settings.settFixedTopicWidthDefaultWidth = 150
        End Select

        ' Only the two known positions are kept; anything else is stored as Above Text.
        Select Case cbxFixedTopicWidthImagePosition.Text
            Case "Above Text"
                My.Settings.settFixedTopicWidthImagePosition = "Above Text"
            Case "Below Text"
                My.Settings.settFixedTopicWidthImagePosition = "Below Text"
            Case Else
                My.Settings.settFixedTopicWidthImagePosition = "Above Text"
        End Select

        ' An empty box fails IsNumeric, so the stored margin is left unchanged rather than
        ' overwritten with blank text.
        If IsNumeric(txtFixedTopicWidthBottomMargin.Text) Then
            My.Settings.settFixedTopicWidthBottomMargin = txtFixedTopicWidthBottomMargin.Text
        End If
        If IsNumeric(txtFixedTopicWidthTopMargin.Text) Then
            My.Settings.settFixedTopicWidthTopMargin = txtFixedTopicWidthTopMargin.Text
        End If
        My.Settings.Save()

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub
End Class
End Namespace
