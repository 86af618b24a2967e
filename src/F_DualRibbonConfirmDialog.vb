''' <summary>
''' Shows a single- or dual-ribbon choice preset from the saved dual-ribbon setting. Ticking or
''' clearing the startup checkbox stores the show-at-startup setting and saves all settings at once.
''' </summary>
Public Class F_DualRibbonConfirmDialog

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        If My.Settings.settDualRibbonEnabled = True Then
            rbDualRibbon.Checked = True
            rbSingleRibbon.Checked = False
        Else
            rbDualRibbon.Checked = False
            rbSingleRibbon.Checked = True

        End If

    End Sub

    Private Sub cbxShowDualRibbonDIalog_CheckedChanged(sender As Object, e As EventArgs) Handles cbxShowDualRibbonDIalog.CheckedChanged
        My.Settings.settShowDualRibbonDialogAtStartup = cbxShowDualRibbonDIalog.Checked

        My.Settings.Save()
    End Sub

End Class
