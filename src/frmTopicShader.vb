''' <summary>
''' Map Shader dialog: TextBox1 holds the shade percent (empty means 20), RadioButton1 darkens and
''' RadioButton2 lightens the topics below the selection.
''' </summary>
Public Class frmTopicShader

End Class
