''' <summary>
''' Vertical Topic Text dialog: ComboBox1 gives the line feeds after each letter (1 to 3) and
''' CheckBox1 adds a boundary.
''' </summary>
Public Class frmVerticalText

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ComboBox1.SelectedIndex = 0
    End Sub

End Class
