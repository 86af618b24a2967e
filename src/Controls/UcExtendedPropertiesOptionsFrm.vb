' Keeps two saved options for extended properties, read-only mode and automatic removal, in step
' with two check boxes. The constructor loads the saved values into the boxes. Each box's change
' handler writes its value back, saves all settings at once, then calls
' m_Main.UpdateExtendedProperties so the change takes effect at once.
Imports Syncfusion.Windows.Forms

Namespace Controls
Public Class UcExtendedPropertiesOptionsFrm
    Private _myAnimator As FormAnimator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Sub New()
        InitializeComponent()

        ' If a loaded value differs from the box's current state, CheckedChanged fires here, so
        ' the handler below already saves settings and calls m_Main during construction.
        If My.Settings.SettExtendedPropertiesReadOnly Then
            cbxExtendedPropertiesReadOnly.Checked = True
        Else
            cbxExtendedPropertiesReadOnly.Checked = False
        End If

        If My.Settings.SettAutoRemoveExtendedProperties Then
            cbxAutoRemoveExtendedProperties.Checked = True
        Else
            cbxAutoRemoveExtendedProperties.Checked = False
        End If
    End Sub

    Private Sub cbxExtendedPropertiesReadOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxExtendedPropertiesReadOnly.CheckedChanged
        If cbxExtendedPropertiesReadOnly.CheckState = CheckState.Checked Then
            My.Settings.SettExtendedPropertiesReadOnly = True
        Else
            My.Settings.SettExtendedPropertiesReadOnly = False
        End If

        ' Saving on every toggle means no separate apply step is needed.
        My.Settings.Save()

        'Update Extended Properties
        m_Main.UpdateExtendedProperties()
    End Sub

    Private Sub cbxAutoRemoveExtendedProperties_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAutoRemoveExtendedProperties.CheckedChanged
        If cbxAutoRemoveExtendedProperties.CheckState = CheckState.Checked Then
            My.Settings.SettAutoRemoveExtendedProperties = True
        Else
            My.Settings.SettAutoRemoveExtendedProperties = False
        End If

        My.Settings.Save()

        'Update Extended Properties
        m_Main.UpdateExtendedProperties()
    End Sub
End Class
End Namespace
