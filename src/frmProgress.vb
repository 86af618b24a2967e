''' <summary>
''' Non-modal progress window: the caller sets Label1 and ProgressBar1 and refreshes it.
''' </summary>
Public Class frmProgress

End Class
