' Lets the user edit the defaults for quick tasks, all kept in My.Settings. The Load handler
' copies each setting into its control and picks combo items by matching stored unit text against
' English, French and German spellings. The Close button writes every control back and sets the
' dialog result. The ribbon checkbox works differently: each change immediately updates
' QuickTaskHomeEnabled and the ribbon visibility of two commands on Connect, while settQtMenu
' itself is saved only on Close.
Namespace Controls

Public Class UcQuickTaskFrm
    '-----------------------------------------------------------------------
    ' Private variable to hold the form animator
    ' reference.
    '-----------------------------------------------------------------------
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, _
                                            FormAnimator.AnimationDirection.Down, _
                                            FormAnimator.AnimationDirection.Up, _
                                            250)

    Private Sub frmOptionsGeneral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Stored priority and progress are used directly as item indexes, so a value outside the
        ' list raises an exception from Items.
        ComboBox1.SelectedItem = ComboBox1.Items(My.Settings.settQtPriority)
        ComboBox3.SelectedItem = ComboBox3.Items(My.Settings.settQtProgress)

        ' Units are stored as display text, so the match covers each language's spelling. An empty
        ' setting picks the first item (day), and unknown text leaves the combo's current
        ' selection untouched.
        Select Case My.Settings.settQtStartDateDuration 'language dependant...
            Case "", "Day", "Jour", "Tag"
                ComboBox4.SelectedItem = ComboBox4.Items(0)

            Case "Week", "Semaine", "Woche"
                ComboBox4.SelectedItem = ComboBox4.Items(1)

            Case "Month", "Mois", "Monat"
                ComboBox4.SelectedItem = ComboBox4.Items(2)

        End Select

        Select Case My.Settings.settQtDurrationUnit 'language dependant...
            ' An empty duration unit defaults to index 2, the workday item, the same as for effort
            ' below.
            Case ""
                ComboBox2.SelectedItem = ComboBox2.Items(2)

            ' "Minute(s)" covers both the English and the French item.
            Case "Minute(s)", "Minute (n)"
                ComboBox2.SelectedItem = ComboBox2.Items(0)

            Case "Hour(s)", "Heure(s)", "Stunde (n)"
                ComboBox2.SelectedItem = ComboBox2.Items(1)

            Case "Workday(s)", "Journée(s)", "Arbeitstag (s)"
                ComboBox2.SelectedItem = ComboBox2.Items(2)

            Case "Week(s)", "Semaine(s)", "Woche (n)"
                ComboBox2.SelectedItem = ComboBox2.Items(3)

            Case "Month(s)", "Mois(s)", "Monat (e)"
                ComboBox2.SelectedItem = ComboBox2.Items(4)

        End Select

        Select Case My.Settings.settQtEffortDurrationUnit 'language dependant...
            Case ""
                ComboBox5.SelectedItem = ComboBox5.Items(2)

            Case "Minute(s)", "Minute (n)"
                ComboBox5.SelectedItem = ComboBox5.Items(0)

            Case "Hour(s)", "Heure(s)", "Stunde (n)"
                ComboBox5.SelectedItem = ComboBox5.Items(1)

            Case "Workday(s)", "Journée(s)", "Arbeitstag (s)"
                ComboBox5.SelectedItem = ComboBox5.Items(2)

            Case "Week(s)", "Semaine(s)", "Woche (n)"
                ComboBox5.SelectedItem = ComboBox5.Items(3)

            Case "Month(s)", "Mois(s)", "Monat (e)"
                ComboBox5.SelectedItem = ComboBox5.Items(4)

        End Select
        ' NumericUpDown throws if a stored value lies outside its Minimum to Maximum range.
        NumericUpDown3.Value = My.Settings.settQtEffortDuration
        NumericUpDown2.Value = My.Settings.settQtStartDateInteger
        NumericUpDown1.Value = My.Settings.settQtDuration
        TextBox1.Text = My.Settings.settQtResources
        If My.Settings.settQtMilestone = True Then
            chkbxMilestone.CheckState = CheckState.Checked
        Else
            chkbxMilestone.CheckState = CheckState.Unchecked
        End If
        ' When this assignment changes the state it raises CheckedChanged, so ribbon visibility
        ' and QuickTaskHomeEnabled are brought in line with settQtMenu while loading.
        If My.Settings.settQtMenu = True Then
            chkbxRibbon.CheckState = CheckState.Checked
        Else
            chkbxRibbon.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' This runs on every toggle, not only on Close, so the ribbon changes even if the form is
    ''' later dismissed without saving. The two commands are always shown or hidden together.
    ''' </summary>
    Private Sub chkbxRibbon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxRibbon.CheckedChanged
        If chkbxRibbon.CheckState = CheckState.Checked Then
            My.Settings.QuickTaskHomeEnabled = True
            Connect.cmd_MapQuickTaskHome.VisibleInRibbon = True
            Connect.cmd_MapQuickTaskSubTopicHome.VisibleInRibbon = True
        Else
            My.Settings.QuickTaskHomeEnabled = False
            Connect.cmd_MapQuickTaskHome.VisibleInRibbon = False
            Connect.cmd_MapQuickTaskSubTopicHome.VisibleInRibbon = False
        End If
    End Sub

    Private Sub btnCloseClicked(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' Stores the selected index as the priority, so the fourth item gives 3. With no selection
        ' (-1) or an index above 9, the old setting is kept.
        Select Case ComboBox1.SelectedIndex
            Case 0 : My.Settings.settQtPriority = 0
            Case 1 : My.Settings.settQtPriority = 1
            Case 2 : My.Settings.settQtPriority = 2
            Case 3 : My.Settings.settQtPriority = 3
            Case 4 : My.Settings.settQtPriority = 4
            Case 5 : My.Settings.settQtPriority = 5
            Case 6 : My.Settings.settQtPriority = 6
            Case 7 : My.Settings.settQtPriority = 7
            Case 8 : My.Settings.settQtPriority = 8
            Case 9 : My.Settings.settQtPriority = 9
        End Select

        Select Case ComboBox3.SelectedIndex
            Case 0 : My.Settings.settQtProgress = 0
            Case 1 : My.Settings.settQtProgress = 1
            Case 2 : My.Settings.settQtProgress = 2
            Case 3 : My.Settings.settQtProgress = 3
            Case 4 : My.Settings.settQtProgress = 4
            Case 5 : My.Settings.settQtProgress = 5
            Case 6 : My.Settings.settQtProgress = 6
            Case 7 : My.Settings.settQtProgress = 7
            Case 8 : My.Settings.settQtProgress = 8
            Case 9 : My.Settings.settQtProgress = 9
        End Select

        ' CInt rounds the Decimal value to the nearest integer, with halves going to the even
        ' number, so 2.5 becomes 2.
        My.Settings.settQtStartDateInteger = CInt(NumericUpDown2.Value)
        ' Saving Text rather than SelectedIndex keeps the value in whatever language the items
        ' were shown in, which is why Load checks all three spellings.
        My.Settings.settQtStartDateDuration = ComboBox4.Text

        My.Settings.settQtDuration = CInt(NumericUpDown1.Value)
        My.Settings.settQtDurrationUnit = ComboBox2.Text

        My.Settings.settQtEffortDuration = CInt(NumericUpDown3.Value)
        My.Settings.settQtEffortDurrationUnit = ComboBox5.Text

        My.Settings.settQtResources = TextBox1.Text
        If chkbxMilestone.CheckState = CheckState.Checked Then
            My.Settings.settQtMilestone = True
        Else
            My.Settings.settQtMilestone = False
        End If
        If chkbxRibbon.CheckState = CheckState.Checked Then
            My.Settings.settQtMenu = True
        Else
            My.Settings.settQtMenu = False
        End If
        ' When the form is shown with ShowDialog, this closes it and reports OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
