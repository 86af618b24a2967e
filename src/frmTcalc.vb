''' <summary>
''' A small calculator dialog that works on the number shown in Label1 and writes every result to
''' Label4 and Label6. Three radio buttons pick the mode, and each shows one of three combo boxes:
''' an arithmetic and function list, an imperial-to-metric list or a metric-to-imperial list.
''' Choosing an entry in the visible combo computes the result at once in that combo's
''' SelectedIndexChanged handler. TextBox1 supplies the second operand and is enabled only in
''' arithmetic mode. The Insert and Close buttons only set DialogResult to OK or Cancel.
''' </summary>
Public Class frmTcalc

    ''' <summary>
    ''' Kept in a field so the animator built for this form lives as long as the form does; nothing
    ''' else in this class reads it.
    ''' </summary>
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    ''' <summary>
    ''' CheckedChanged fires both for the button being unchecked and for the one being checked, so
    ''' the If makes only the newly checked button set the layout. TextBox1 is enabled here because
    ''' arithmetic entries 0 to 4 read it. Switching modes does not recompute anything; the labels
    ''' keep the last result until a combo selection changes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            ComboBox1.Visible = True
            ComboBox3.Visible = False
            ComboBox2.Visible = False
            TextBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Imperial-to-metric mode; TextBox1 is disabled because the conversions read only Label1.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            ComboBox1.Visible = False
            ComboBox3.Visible = False
            ComboBox2.Visible = True
            TextBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Metric-to-imperial mode, laid out the same way as the imperial-to-metric mode but showing
    ''' ComboBox3.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            ComboBox1.Visible = False
            ComboBox3.Visible = True
            ComboBox2.Visible = False
            TextBox1.Enabled = False
        End If
    End Sub



    ''' <summary>
    ''' The handler runs only when the index actually changes, so picking the same entry again after
    ''' editing TextBox1 does not refresh the result. Worked case: Label1 "200", TextBox1 "15",
    ''' index 4 gives (200 / 100) * 15 = 30, shown as "30.00". Number2 stays 0 for indices 5 to 9,
    ''' so TextBox1 is not parsed for them.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim strCombo As String
        Dim Number1 As Double
        Dim Number2 As Double
        Dim Total As Double

        ' The index is compared as text below. A cleared selection gives -1, which becomes "-1"
        ' and lands in Case Else.
        strCombo = CStr(ComboBox1.SelectedIndex)
        Number1 = CDbl(Label1.Text)
        ' Factor is parsed only for the operations that use Number2 (indices 0 to 4). Label1, and
        ' Factor for those operations, must hold text CDbl accepts.
        If ComboBox1.SelectedIndex >= 0 AndAlso ComboBox1.SelectedIndex <= 4 Then
            Number2 = CDbl(TextBox1.Text)
        End If

        Select Case strCombo
            Case Is = "0"
                ' add 
                Total = Number1 + Number2
                ' N2 rounds to two decimals and inserts the current culture's group separators, so
                ' 1234.5 shows as "1,234.50" in an English culture.
                Label4.Text = Total.ToString("N2")
                Label6.Text = Total.ToString("N2")
            Case Is = "1"
                ' subtract
                Total = Number1 - Number2
                Label4.Text = Total.ToString("N2")
                Label6.Text = Total.ToString("N2")
            Case Is = "2"
                ' multiply
                Total = Number1 * Number2
                Label4.Text = Total.ToString("N2")
                Label6.Text = Total.ToString("N2")
            Case Is = "3"
                ' divide
                Total = Number1 / Number2
                Label4.Text = Total.ToString("N2")
                Label6.Text = Total.ToString("N2")
            Case Is = "4"
                ' percentage
                Total = (Number1 / 100) * Number2
                Label4.Text = Total.ToString("N2")
                Label6.Text = Total.ToString("N2")
            ' Entries 5 to 9 ignore TextBox1 and format with N10 (ten decimals), since results
            ' such as roots and sines are rarely round.
            Case Is = "5"
                ' Squared
                Total = Number1 * Number1
                Label4.Text = Total.ToString("N10")
                Label6.Text = Total.ToString("N10")
            Case Is = "6"
                ' Rooot
                Total = Math.Sqrt(Number1)
                Label4.Text = Total.ToString("N10")
                Label6.Text = Total.ToString("N10")
            Case Is = "7"
                ' Sin
                Total = Math.Sin((Number1 * Math.PI) / 180)
                Label4.Text = Total.ToString("N10")
                Label6.Text = Total.ToString("N10")
            Case Is = "8"
                ' Cos
                Total = Math.Cos((Math.PI * Number1) / 180)
                Label4.Text = Total.ToString("N10")
                Label6.Text = Total.ToString("N10")
            Case Is = "9"
                ' Log
                If Number1 > 0 Then
                    Total = Math.Log10(Number1)
                    Label4.Text = Total.ToString("N10")
                    Label6.Text = Total.ToString("N10")
                Else
                    Label4.Text = "ERR"
                End If

            ' Reached for -1 and any index above 9; both labels are left unchanged.
            Case Else
                ' Do nothing
        End Select
    End Sub

    ''' <summary>
    ''' Each imperial-to-metric case writes the full equation to Label4 and only the converted value
    ''' with its unit to Label6. Indices 0, 5, 10 and 16 have no Case and change nothing. Number1 is
    ''' joined with its default ToString, so only the converted value is rounded to N4. Example:
    ''' Label1 "12", index 1 gives 12 / 0.03937 and Label4 reads "12 in = 304.8006 mm".
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim strCombo As String
        Dim Number1 As Double
        Dim Number2 As Double
        Dim Position As Integer
        Position = ComboBox2.SelectedIndex
        strCombo = CStr(Position)
        ' Label1 must hold text CDbl accepts; empty or non-numeric text makes CDbl throw
        ' InvalidCastException before any label is updated.
        Number1 = CDbl(Label1.Text)

        Select Case strCombo
            Case Is = "1"
                ' inch -> mm
                Number2 = Number1 / 0.03937
                Label4.Text = Number1 & " in = " & Number2.ToString("N4") & " mm"
                Label6.Text = Number2.ToString("N4") & " mm"
            Case Is = "2"
                ' inch -> cm
                Number2 = Number1 / 0.3937
                Label4.Text = Number1 & " in = " & Number2.ToString("N4") & " cm"
                Label6.Text = Number2.ToString("N4") & " cm"
            Case Is = "3"
                ' foot -> metre
                Number2 = Number1 * 0.3048
                Label4.Text = Number1 & " ft = " & Number2.ToString("N4") & " m"
                Label6.Text = Number2.ToString("N4") & " m"
            Case Is = "4"
                ' mile -> km
                Number2 = Number1 * 1.6093
                Label4.Text = Number1 & " mile = " & Number2.ToString("N4") & " km"
                Label6.Text = Number2.ToString("N4") & " km"
            Case Is = "6"
                ' in Sq -> Cm sq
                Number2 = Number1 / 0.155
                ' Chr uses the system ANSI code page; in the usual Western code page 178 is the
                ' superscript two and 179 the superscript three used for cubic units below.
                Label4.Text = Number1 & " in" & Chr(178) & " = " & Number2.ToString("N4") & " cm" & Chr(178)
                Label6.Text = Number2.ToString("N4") & " cm" & Chr(178)
            Case Is = "7"
                ' yard Sq -> M Sq
                Number2 = Number1 / 1.196
                Label4.Text = Number1 & " yd" & Chr(178) & " = " & Number2.ToString("N4") & " m" & Chr(178)
                Label6.Text = Number2.ToString("N4") & " m" & Chr(178)
            Case Is = "8"
                ' acre -> hectare
                Number2 = Number1 / 2.4711
                Label4.Text = Number1 & " acres = " & Number2.ToString("N4") & " ha"
                Label6.Text = Number2.ToString("N4") & " ha"
            Case Is = "9"
                ' miles sq. -> km sq.
                Number2 = Number1 / 0.3861
                Label4.Text = Number1 & " mile" & Chr(178) & " = " & Number2.ToString("N4") & " km" & Chr(178)
                Label6.Text = Number2.ToString("N4") & " km" & Chr(178)
            Case Is = "11"
                ' inch cube -> cm cube
                Number2 = Number1 * 16.387
                Label4.Text = Number1 & " in" & Chr(179) & " = " & Number2.ToString("N4") & " cm" & Chr(179)
                Label6.Text = Number2.ToString("N4") & " cm" & Chr(179)
            Case Is = "12"
                ' feet cube -> dm cube
                Number2 = Number1 * 28.31685
                Label4.Text = Number1 & " ft" & Chr(179) & " = " & Number2.ToString("N4") & " dm" & Chr(179)
                Label6.Text = Number2.ToString("N4") & " dm" & Chr(179)
            Case Is = "13"
                ' yard cube -> m cube
                Number2 = Number1 * 0.764554858
                Label4.Text = Number1 & " yd" & Chr(179) & " = " & Number2.ToString("N4") & " m" & Chr(179)
                Label6.Text = Number2.ToString("N4") & " m" & Chr(179)
            Case Is = "14"
                ' pint -> litre
                Number2 = Number1 / 1.76
                Label4.Text = Number1 & " pt = " & Number2.ToString("N4") & " l"
                Label6.Text = Number2.ToString("N4") & " l"
            Case Is = "15"
                ' gallon -> hectolitre
                Number2 = Number1 / 21.997
                Label4.Text = Number1 & " gal = " & Number2.ToString("N4") & " hl"
                Label6.Text = Number2.ToString("N4") & " hl"
            Case Is = "17"
                ' grain -> milligram
                Number2 = Number1 / 0.0154
                Label4.Text = Number1 & " grain = " & Number2.ToString("N4") & " mg"
                Label6.Text = Number2.ToString("N4") & " mg"
            Case Is = "18"
                ' ounce -> gram
                Number2 = Number1 * 28.35
                Label4.Text = Number1 & " oz = " & Number2.ToString("N4") & " g"
                Label6.Text = Number2.ToString("N4") & " g"
            Case Is = "19"
                ' pound -> kilogram
                Number2 = Number1 / 2.2046
                Label4.Text = Number1 & " lb = " & Number2.ToString("N4") & " kg"
                Label6.Text = Number2.ToString("N4") & " kg"
            Case Is = "20"
                ' ton -> tonne
                Number2 = Number1 / 0.9842
                Label4.Text = Number1 & " ton = " & Number2.ToString("N4") & " tonne"
                Label6.Text = Number2.ToString("N4") & " tonne"
            Case Else
                ' default - do nothing
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors ComboBox2's handler in the metric-to-imperial direction, using the same index
    ''' layout: the same gaps fall to Case Else, and the same Label4 and Label6 formats are used,
    ''' with N4 on the converted value only.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim strCombo As String
        Dim Number1 As Double
        Dim Number2 As Double
        Dim Position As Integer
        Position = ComboBox3.SelectedIndex
        strCombo = CStr(Position)
        ' Parsed the same way as in the other handlers, so non-numeric text in Label1 throws here
        ' too.
        Number1 = CDbl(Label1.Text)

        Select Case strCombo
            Case Is = "1"
                ' mm -> inch
                Number2 = Number1 * 0.03937
                Label4.Text = Number1 & " mm = " & Number2.ToString("N4") & " in"
                Label6.Text = Number2.ToString("N4") & " in"
            Case Is = "2"
                ' cm -> inch
                Number2 = Number1 * 0.3937007874
                Label4.Text = Number1 & " cm = " & Number2.ToString("N4") & " in"
                Label6.Text = Number2.ToString("N4") & " in"
            Case Is = "3"
                ' m -> ft
                Number2 = Number1 * 3.280839895
                Label4.Text = Number1 & " m = " & Number2.ToString("N4") & " ft"
                Label6.Text = Number2.ToString("N4") & " ft"
            Case Is = "4"
                ' km -> mile
                Number2 = Number1 * 0.6213711922
                Label4.Text = Number1 & " km = " & Number2.ToString("N4") & " mile"
                Label6.Text = Number2.ToString("N4") & " mile"
            Case Is = "6"
                ' cm sq -> in sq
                Number2 = Number1 * 0.15500031
                Label4.Text = Number1 & " cm" & Chr(178) & " = " & Number2.ToString("N4") & " in" & Chr(178)
                Label6.Text = Number2.ToString("N4") & " in" & Chr(178)
            Case Is = "7"
                ' m Sq -> Yd Sq
                Number2 = Number1 * 1.196
                Label4.Text = Number1 & " m" & Chr(178) & " = " & Number2.ToString("N4") & " yd" & Chr(178)
                Label6.Text = Number2.ToString("N4") & " yd" & Chr(178)
            Case Is = "8"
                ' hectare -> acre
                Number2 = Number1 * 2.4711
                Label4.Text = Number1 & " ha = " & Number2.ToString("N4") & " acres"
                Label6.Text = Number2.ToString("N4") & " acres"
            Case Is = "9"
                ' kms sq. -> miles sq.
                Number2 = Number1 * 0.3861
                Label4.Text = Number1 & " km" & Chr(178) & " = " & Number2.ToString("N4") & " mile" & Chr(178)
                Label6.Text = Number2.ToString("N4") & " mile" & Chr(178)
            Case Is = "11"
                ' cm cube -> inch cube
                Number2 = Number1 * 0.061
                Label4.Text = Number1 & " cm" & Chr(179) & " = " & Number2.ToString("N4") & " in" & Chr(179)
                Label6.Text = Number2.ToString("N4") & " in" & Chr(179)
            Case Is = "12"
                ' dm cube -> ft cube
                Number2 = Number1 * 0.0353
                Label4.Text = Number1 & " dm" & Chr(179) & " = " & Number2.ToString("N4") & " ft" & Chr(179)
                Label6.Text = Number2.ToString("N4") & " ft" & Chr(179)
            Case Is = "13"
                ' m cube -> yd cube
                Number2 = Number1 * 1.308
                Label4.Text = Number1 & " m" & Chr(179) & " = " & Number2.ToString("N4") & " yd" & Chr(179)
                Label6.Text = Number2.ToString("N4") & " yd" & Chr(179)
            Case Is = "14"
                ' litre -> pint
                Number2 = Number1 * 1.76
                Label4.Text = Number1 & " l = " & Number2.ToString("N4") & " pt"
                Label6.Text = Number2.ToString("N4") & " pt"
            Case Is = "15"
                ' hl -> gallon
                Number2 = Number1 * 21.997
                Label4.Text = Number1 & " hl = " & Number2.ToString("N4") & " gal"
                Label6.Text = Number2.ToString("N4") & " gal"
            Case Is = "17"
                ' mg -> grain
                Number2 = Number1 * 0.0154
                Label4.Text = Number1 & " mg = " & Number2.ToString("N4") & " grain"
                Label6.Text = Number2.ToString("N4") & " grain"
            Case Is = "18"
                ' gram -> ounce
                Number2 = Number1 * 0.0353
                Label4.Text = Number1 & " g = " & Number2.ToString("N4") & " oz"
                Label6.Text = Number2.ToString("N4") & " oz"
            Case Is = "19"
                ' kg -> pound
                Number2 = Number1 * 2.2046
                Label4.Text = Number1 & " kg = " & Number2.ToString("N4") & " lb"
                Label6.Text = Number2.ToString("N4") & " lb"
            Case Is = "20"
                ' tonne -> ton
                Number2 = Number1 * 0.9842
                Label4.Text = Number1 & " tonne = " & Number2.ToString("N4") & " ton"
                Label6.Text = Number2.ToString("N4") & " ton"
            Case Else
                ' default - do nothing
        End Select

    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the caller;
    ''' the labels stay readable on the form object afterwards.
    ''' </summary>
    Private Sub btnInsert_Clicked(sender As Object, e As EventArgs) Handles btnInsert.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Closes a modally shown form with Cancel, so the caller can tell it apart from an insert.
    ''' </summary>
    Private Sub btnClose_Clicked(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
