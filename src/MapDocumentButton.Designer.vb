<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapDocumentButton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MapDocumentButton))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbAvailability = New System.Windows.Forms.PictureBox()
        Me.pbDelete = New System.Windows.Forms.PictureBox()
        Me.pbConnect = New System.Windows.Forms.PictureBox()
        Me.pbOpen = New System.Windows.Forms.PictureBox()
        Me.pbPreview = New System.Windows.Forms.PictureBox()
        Me.btnMain = New System.Windows.Forms.Button()
        CType(Me.pbAvailability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbAvailability
        '
        Me.pbAvailability.BackColor = System.Drawing.Color.Transparent
        Me.pbAvailability.Image = Global.MAPforMindManager.My.Resources.Resources.Locked
        Me.pbAvailability.Location = New System.Drawing.Point(16, 237)
        Me.pbAvailability.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbAvailability.Name = "pbAvailability"
        Me.pbAvailability.Size = New System.Drawing.Size(24, 24)
        Me.pbAvailability.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbAvailability.TabIndex = 8
        Me.pbAvailability.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbAvailability, "Green: Map is online (reachable)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Amber: Map is online but may already be open or is" & _
        " locked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Red: Map is offline (unreachable)")
        '
        'pbDelete
        '
        Me.pbDelete.BackColor = System.Drawing.Color.Transparent
        Me.pbDelete.Image = Global.MAPforMindManager.My.Resources.Resources.Delete
        Me.pbDelete.Location = New System.Drawing.Point(176, 237)
        Me.pbDelete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbDelete.Name = "pbDelete"
        Me.pbDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbDelete.TabIndex = 7
        Me.pbDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDelete, "Delete this map from Map Tracker")
        '
        'pbConnect
        '
        Me.pbConnect.BackColor = System.Drawing.Color.Transparent
        Me.pbConnect.Image = Global.MAPforMindManager.My.Resources.Resources.Mindjet_Connect
        Me.pbConnect.Location = New System.Drawing.Point(16, 237)
        Me.pbConnect.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbConnect.Name = "pbConnect"
        Me.pbConnect.Size = New System.Drawing.Size(24, 24)
        Me.pbConnect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbConnect.TabIndex = 4
        Me.pbConnect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbConnect, "Mindjet Connect Map")
        Me.pbConnect.Visible = False
        '
        'pbOpen
        '
        Me.pbOpen.BackColor = System.Drawing.Color.Transparent
        Me.pbOpen.Image = CType(resources.GetObject("pbOpen.Image"), System.Drawing.Image)
        Me.pbOpen.Location = New System.Drawing.Point(208, 237)
        Me.pbOpen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbOpen.Name = "pbOpen"
        Me.pbOpen.Size = New System.Drawing.Size(24, 24)
        Me.pbOpen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbOpen.TabIndex = 3
        Me.pbOpen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbOpen, "Open Map")
        '
        'pbPreview
        '
        Me.pbPreview.BackColor = System.Drawing.Color.Transparent
        Me.pbPreview.Image = CType(resources.GetObject("pbPreview.Image"), System.Drawing.Image)
        Me.pbPreview.Location = New System.Drawing.Point(240, 237)
        Me.pbPreview.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Size = New System.Drawing.Size(24, 24)
        Me.pbPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbPreview.TabIndex = 2
        Me.pbPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbPreview, "Preview Map")
        '
        'btnMain
        '
        Me.btnMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnMain.FlatAppearance.BorderSize = 0
        Me.btnMain.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMain.Location = New System.Drawing.Point(12, 41)
        Me.btnMain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMain.Name = "btnMain"
        Me.btnMain.Size = New System.Drawing.Size(260, 180)
        Me.btnMain.TabIndex = 6
        Me.btnMain.UseVisualStyleBackColor = False
        '
        'MapDocumentButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.pbAvailability)
        Me.Controls.Add(Me.pbDelete)
        Me.Controls.Add(Me.pbConnect)
        Me.Controls.Add(Me.pbOpen)
        Me.Controls.Add(Me.pbPreview)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnMain)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "MapDocumentButton"
        Me.Size = New System.Drawing.Size(285, 285)
        CType(Me.pbAvailability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents pbOpen As System.Windows.Forms.PictureBox
    Friend WithEvents pbConnect As System.Windows.Forms.PictureBox
    Friend WithEvents btnMain As System.Windows.Forms.Button
    Friend WithEvents pbDelete As System.Windows.Forms.PictureBox
    Friend WithEvents pbAvailability As System.Windows.Forms.PictureBox

End Class
