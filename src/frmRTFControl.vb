''' <summary>
''' Only hosts rtf1; all of its layout comes from the designer file.
''' </summary>
Public Class frmRTFControl

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
