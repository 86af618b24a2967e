Partial Public Class F_Splash
    Friend BShowAsAboutDialogue As Boolean = False

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = f_Format(My.Resources.T_SplashCaption, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%")
        Me.lblSplashVersion.Text = f_Format(My.Resources.T_SplashVersion, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%")
        Me.lblSplashCopyright.Text = f_Format(My.Resources.T_SplashCopy, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%")
        Me.grpLicense.Text = f_Format(My.Resources.T_SplashLicense, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%")
        ' The caption is cropped both before and after formatting, so a line break brought in by
        ' formatting is also removed.
        Me.btnEnter.Text = f_CropShortcut(f_Format(f_CropShortcut(My.Resources.T_BtnEnterCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        p_SetToolTip(tipEnter, btnEnter, f_Format(f_CropShortcut(My.Resources.T_BtnEnterTip), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        Me.chkShowSplash.Text = f_Format(f_CropShortcut(My.Resources.T_ChkShowSplashCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%")
        ' The formatted, cropped tab caption goes in as the second f_Format argument, where every
        ' other call passes "%1%".
        p_SetToolTip(tipShowSplash, chkShowSplash, f_Format(My.Resources.T_ChkShowSplashTip, f_Format(f_CropShortcut(My.Resources.T_TabCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"), "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        btnHelp.Text = f_CropShortcut(f_Format(f_CropShortcut(My.Resources.T_BtnHelpCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        p_SetToolTip(tipHelp, btnHelp, f_Format(My.Resources.T_BtnHelpTip, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        btnPurchase.Text = f_CropShortcut(f_Format(f_CropShortcut(My.Resources.T_BtnPurchaseCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        p_SetToolTip(tipPurchase, btnPurchase, f_Format(My.Resources.T_BtnPurchaseTip, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))

        ' In about mode the continue button gets the OK caption and tooltip instead of the
        ' continue ones.
        If BShowAsAboutDialogue Then
            btnContinue.Text = f_CropShortcut(f_Format(f_CropShortcut(My.Resources.T_BtnOKCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
            p_SetToolTip(tipContinue, btnContinue, f_Format(f_CropShortcut(My.Resources.T_BtnOKTip), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        Else
            btnContinue.Text = f_CropShortcut(f_Format(f_CropShortcut(My.Resources.T_BtnContinueCaption), "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
            p_SetToolTip(tipContinue, btnContinue, f_Format(My.Resources.T_BtnContinueTip, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"))
        End If

        ' Set default focus on the continue button
        Me.btnContinue.Select()

        p_Resize()
    End Sub
    Private Sub p_Resize()
        Dim LeftTopRightBottom As Boolean
        ' True when the license is not of the non-expiring status, or always in about mode. The
        ' key box, Enter button and purchase button are shown only in that case.
        LeftTopRightBottom = OOptions.License.LicenseStatus <> ClsLicense.EnumLicenseKeyStatus.LksNonExpiring Or BShowAsAboutDialogue
        Me.lblLicenseStatus.Text = OOptions.License.LicenseStatusAsString
        Me.lblLicenseStatus.BackColor = OOptions.License.LicenseStatusAsColor
        Me.txtLicense.Visible = LeftTopRightBottom
        Me.btnEnter.Visible = LeftTopRightBottom
        If LeftTopRightBottom Then
            Me.txtLicense.Text = OOptions.License.KeyText
            ' This must run after the key text is set: assigning Text raises TextChanged, which
            ' enables Enter. Enter therefore stays disabled until the user edits the key.
            Me.btnEnter.Enabled = False
        End If

        Me.chkShowSplash.Checked = OOptions.ShowSplash
        ' When the splash is forced, the check box only shows the stored setting. p_SaveAndClose
        ' then leaves that setting unchanged.
        Me.chkShowSplash.Enabled = Not OOptions.ForceSplash
        Me.btnPurchase.Visible = LeftTopRightBottom
    End Sub
    Private Sub panelSplash_Click(ByVal sender As Object, ByVal e As EventArgs) Handles panelSplash.Click
        p_Close()
    End Sub
    Private Sub picSplashTitle_Click(ByVal sender As Object, ByVal e As EventArgs)
        p_Close()
    End Sub
    Private Sub lblSplashTitle_Click(ByVal sender As Object, ByVal e As EventArgs)
        p_Close()
    End Sub
    Private Sub lblSplashVersion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSplashVersion.Click
        p_Close()
    End Sub
    Private Sub lblSplashBody_Click(ByVal sender As Object, ByVal e As EventArgs)
        p_Close()
    End Sub
    Private Sub lblSplashCopyright_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSplashCopyright.Click
        p_Close()
    End Sub
    Private Sub p_txtLicense_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLicense.TextChanged
        Me.btnEnter.Enabled = True
    End Sub
    Private Sub btnEnter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEnter.Click
        OOptions.License.KeyText = Me.txtLicense.Text
        ' The version label is formatted again after the key changes. p_Resize then refreshes the
        ' status text, colour and visibility.
        Me.lblSplashVersion.Text = f_Format(My.Resources.T_SplashVersion, "%1%", "%2%", "%3%", "%4%", "%5%", "%6%", "%7%", "%8%", "%9%")
        p_Resize()
    End Sub
    Private Sub p_Purchase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPurchase.Click
        System.Diagnostics.Process.Start("xdg-open", My.Resources.Buy_URL)
        p_SaveAndClose()
    End Sub
    Private Sub frmSplash_KeyDown(ByVal oSender As Object, ByVal oKeyEventArgs As KeyEventArgs) Handles Me.KeyDown
        p_ConsumeF1Key(oKeyEventArgs)
    End Sub
    Private Sub p_ConsumeF1Key(ByRef oKeyEventArgs As KeyEventArgs)
        ' Only a key value of 112 is marked handled and opens help. Other keys pass through
        ' untouched.
        If oKeyEventArgs.KeyValue = 112 Then
            oKeyEventArgs.Handled = True
            p_MyHelp()
        End If
    End Sub
    Private Sub p_Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        p_MyHelp()
        p_SaveAndClose()
    End Sub
    Private Sub p_MyHelp()
        ' The path is built with backslashes and converted to the platform separator. The quotes
        ' keep a path containing spaces as one argument.
        System.Diagnostics.Process.Start("xdg-open", """" & (Connect.str_MapAppPath & "\Resources\MAP for MindManager.mmap").Replace("\", IO.Path.DirectorySeparatorChar) & """")
    End Sub
    Private Sub p_Continue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnContinue.Click
        p_SaveAndClose()
    End Sub
    Private Sub p_SaveAndClose()
        If Not OOptions.ForceSplash Then
            ' The check box state is saved only when the splash is not forced. Closing through the
            ' clickable labels or panel goes to p_Close directly and saves nothing.
            OOptions.ShowSplash = chkShowSplash.Checked
        End If
        p_Close()
    End Sub
    Private Sub p_Close()
        Close()
    End Sub
    ''' <summary>
    ''' Cuts the caption at a line feed and then at "%lf%". For example, "Enter%lf%Apply key"
    ''' becomes "Enter". Nothing is cut when the marker is missing (index -1) or when it is the very
    ''' first character (index 0).
    ''' </summary>
    Friend Function f_CropShortcut(ByVal sCaption As String) As String
        Dim iPosition As Integer
        Dim sMarker As String

        Dim VarPositionMarkers() As String = {vbLf, "%lf%"}
        For Each sMarker In VarPositionMarkers
            iPosition = sCaption.IndexOf(sMarker, StringComparison.Ordinal)
            If iPosition > 0 Then sCaption = sCaption.Substring(0, iPosition)
        Next
        Return sCaption
    End Function
End Class
