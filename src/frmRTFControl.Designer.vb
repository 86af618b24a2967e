<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTFControl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.rtf1 = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'rtf1
		'
		Me.rtf1.Location = New System.Drawing.Point(20, 20)
		Me.rtf1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.rtf1.Name = "rtf1"
		Me.rtf1.Size = New System.Drawing.Size(559, 362)
		Me.rtf1.TabIndex = 0
		Me.rtf1.Text = ""
		'
		'frmRTFControl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.ClientSize = New System.Drawing.Size(598, 403)
		Me.Controls.Add(Me.rtf1)
		Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Name = "frmRTFControl"
		Me.Text = "frmRTFControl"
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents rtf1 As System.Windows.Forms.RichTextBox
End Class
