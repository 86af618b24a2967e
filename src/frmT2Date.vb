''' <summary>
''' Topic(s) to Date dialog: DateTimePicker1 is the date, CheckBox2 turns on the range ending at
''' DateTimePicker2, CheckBox1 adds the day name.
''' </summary>
Public Class frmT2Date

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        DateTimePicker2.Enabled = CheckBox2.Checked
    End Sub

End Class
