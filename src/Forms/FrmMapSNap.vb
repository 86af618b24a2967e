Imports Mindjet.MindManager.Interop
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System
Imports System.Resources 
Imports MAPforMindManager.FunctionsHandler


Namespace Forms
Partial Public Class FrmMapSNap
    ''' <summary>
    ''' Holds the snap count from just before "unlimited" was checked, so unchecking can put it
    ''' back; until then it is 0.
    ''' </summary>
    Private i_TempNumberStore As Decimal = 0.0

    'Declare Property Local Variables
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    ''' <summary>
    ''' Reads every setting from the central topic of whichever document is active when the form is
    ''' built.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        
        ' Add any initialization after the InitializeComponent() call.
        'Check to see if this map has an OlympicMapSnap
        If (Me.fun_IsMapAlreadyMapSnapEnabled(Connect.OMapMm.ActiveDocument.CentralTopic)) = True Then
            ' Only the exact strings "True" and "False" are matched; any other AutoSnapEnabled
            ' value leaves the interval box as the designer set it.
            If (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "True") Then
                ' Only the stored intervals 5, 10, 15, 30 and 60 map to an entry; any other number
                ' leaves the box text unchanged.
                If (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "5") Then
                    Me.cbxSnapInterval.Text = "5 Minutes"
                ElseIf (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "10") Then
                    Me.cbxSnapInterval.Text = "10 Minutes"
                ElseIf (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "15") Then
                    Me.cbxSnapInterval.Text = "15 Minutes"
                ElseIf (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "30") Then
                    Me.cbxSnapInterval.Text = "30 Minutes"
                ElseIf (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapInterval") = "60") Then
                    Me.cbxSnapInterval.Text = "60 Minutes"
                End If
            ElseIf (Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("AutoSnapEnabled") = "False") Then
                Me.cbxSnapInterval.Text = "Off"
            End If

            ' CBool turns the stored string into a Boolean and throws if the string is not a
            ' Boolean or numeric value.
            If (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("SnapToClipboard"))) = True Then
                Me.cbxSnapToClipboard.CheckState = CheckState.Checked
            ElseIf (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("SnapToClipboard"))) = False Then
                Me.cbxSnapToClipboard.CheckState = CheckState.Unchecked
            End If


            If (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("CreateSnapImage"))) = True Then
                Me.cbxSnapImage.CheckState = CheckState.Checked
            ElseIf (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("CreateSnapImage"))) = False Then
                Me.cbxSnapImage.CheckState = CheckState.Unchecked
            End If

            If (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("IncludeComment"))) = True Then
                Me.cbxComment.CheckState = CheckState.Checked
            ElseIf (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("IncludeComment"))) = False Then
                Me.cbxComment.CheckState = CheckState.Unchecked
            End If


            If (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("UnlimitedSnaps"))) = True Then
                ' If this changes the check state, the CheckStateChanged handler runs first and
                ' stores the count box's current value, not the saved count.
                Me.cbxUnlimited.CheckState = CheckState.Checked
                ' The saved count is written after the check state is set, so the disabled box
                ' still shows it. NumericUpDown throws if the number is outside its Minimum and
                ' Maximum.
                Me.nudSnapsToStore.Value = CInt(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("NumberOfSnapsToKeep"))
                Me.nudSnapsToStore.Enabled = False
            ElseIf (CBool(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("UnlimitedSnaps"))) = False Then
                Me.cbxUnlimited.CheckState = CheckState.Unchecked
                Me.nudSnapsToStore.Value = CInt(Connect.OMapMm.ActiveDocument.CentralTopic.Item("http://OlympicMapSnap").GetAttributeValue("NumberOfSnapsToKeep"))
                Me.nudSnapsToStore.Enabled = True
            End If

        ElseIf (Me.fun_IsMapAlreadyMapSnapEnabled(Connect.OMapMm.ActiveDocument.CentralTopic)) = False Then
            ' Maps without snap settings start with the first interval entry and a count of 10.
            Me.cbxSnapInterval.SelectedIndex = 0
            Me.nudSnapsToStore.Value = 10
        End If

    End Sub

    Private Sub btnSnap_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSnap.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns that
        ' value to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnClose_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The constructor calls this to choose between loading stored settings and using defaults.
    ''' </summary>
    Public Function fun_IsMapAlreadyMapSnapEnabled(ByRef o_CentralTopic As Mindjet.MindManager.Interop.Topic) As Boolean

        'Check to see if the map already holds Map Snap settings
        If o_CentralTopic.HasAttributesNamespace("http://OlympicMapSnap") = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Example: with a count of 25, checking stores 25, shows 0 and disables the box. Unchecking
    ''' enables the box and restores 25.
    ''' </summary>
    Private Sub cbxUnlimited_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxUnlimited.CheckStateChanged

        If (Me.cbxUnlimited.CheckState = CheckState.Checked) Then
            Me.i_TempNumberStore = Me.nudSnapsToStore.Value
            ' Showing 0 needs the box's Minimum to be 0 or lower, or the setter throws.
            Me.nudSnapsToStore.Value = 0.0
            Me.nudSnapsToStore.Enabled = False
        ElseIf (Me.cbxUnlimited.CheckState = CheckState.Unchecked) Then
            Me.nudSnapsToStore.Enabled = True
            Me.nudSnapsToStore.Value = Me.i_TempNumberStore
        End If 

    End Sub
End Class
End Namespace
