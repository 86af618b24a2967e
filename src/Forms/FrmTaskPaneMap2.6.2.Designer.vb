Namespace Forms
Partial Class FrmTaskPaneMap2
    Inherits System.Windows.Forms.Form

End Class
End Namespace
