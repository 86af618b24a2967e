''' <summary>
''' Sum of Topics result: Label2 shows the total; RadioButton2 adds it to the map as a floating topic.
''' </summary>
Public Class frmTT

End Class
