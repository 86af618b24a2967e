Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MtFrmMapProperties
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
        Me.lblMapTitle = New System.Windows.Forms.Label()
        Me.txtMapTitle = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.txtAuthor = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblManager = New System.Windows.Forms.Label()
        Me.txtManager = New System.Windows.Forms.TextBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.mapPropertiesCbxCategory = New System.Windows.Forms.ComboBox()
        Me.lblKeywords = New System.Windows.Forms.Label()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMapTitle
        '
        Me.lblMapTitle.AutoSize = True
        Me.lblMapTitle.ForeColor = System.Drawing.Color.DimGray
        Me.lblMapTitle.Location = New System.Drawing.Point(10, 15)
        Me.lblMapTitle.Name = "lblMapTitle"
        Me.lblMapTitle.Size = New System.Drawing.Size(80, 13)
        Me.lblMapTitle.TabIndex = 0
        Me.lblMapTitle.Text = "Title :"
        '
        'txtMapTitle
        '
        Me.txtMapTitle.ForeColor = System.Drawing.Color.DimGray
        Me.txtMapTitle.Location = New System.Drawing.Point(100, 12)
        Me.txtMapTitle.Name = "txtMapTitle"
        Me.txtMapTitle.ReadOnly = True
        Me.txtMapTitle.Size = New System.Drawing.Size(300, 26)
        Me.txtMapTitle.TabIndex = 1
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.ForeColor = System.Drawing.Color.DimGray
        Me.lblSubject.Location = New System.Drawing.Point(10, 47)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(80, 13)
        Me.lblSubject.TabIndex = 2
        Me.lblSubject.Text = "Subject :"
        '
        'txtSubject
        '
        Me.txtSubject.ForeColor = System.Drawing.Color.DimGray
        Me.txtSubject.Location = New System.Drawing.Point(100, 44)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(300, 26)
        Me.txtSubject.TabIndex = 3
        '
        'lblAuthor
        '
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.ForeColor = System.Drawing.Color.DimGray
        Me.lblAuthor.Location = New System.Drawing.Point(10, 79)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(80, 13)
        Me.lblAuthor.TabIndex = 4
        Me.lblAuthor.Text = "Author :"
        '
        'txtAuthor
        '
        Me.txtAuthor.ForeColor = System.Drawing.Color.DimGray
        Me.txtAuthor.Location = New System.Drawing.Point(100, 76)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(300, 26)
        Me.txtAuthor.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.ForeColor = System.Drawing.Color.DimGray
        Me.lblEmail.Location = New System.Drawing.Point(10, 111)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(80, 13)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "E-mail :"
        '
        'txtEmail
        '
        Me.txtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmail.Location = New System.Drawing.Point(100, 108)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(300, 26)
        Me.txtEmail.TabIndex = 7
        '
        'lblManager
        '
        Me.lblManager.AutoSize = True
        Me.lblManager.ForeColor = System.Drawing.Color.DimGray
        Me.lblManager.Location = New System.Drawing.Point(10, 143)
        Me.lblManager.Name = "lblManager"
        Me.lblManager.Size = New System.Drawing.Size(80, 13)
        Me.lblManager.TabIndex = 8
        Me.lblManager.Text = "Manager :"
        '
        'txtManager
        '
        Me.txtManager.ForeColor = System.Drawing.Color.DimGray
        Me.txtManager.Location = New System.Drawing.Point(100, 140)
        Me.txtManager.Name = "txtManager"
        Me.txtManager.Size = New System.Drawing.Size(300, 26)
        Me.txtManager.TabIndex = 9
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.ForeColor = System.Drawing.Color.DimGray
        Me.lblCompany.Location = New System.Drawing.Point(10, 175)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(80, 13)
        Me.lblCompany.TabIndex = 10
        Me.lblCompany.Text = "Company :"
        '
        'txtCompany
        '
        Me.txtCompany.ForeColor = System.Drawing.Color.DimGray
        Me.txtCompany.Location = New System.Drawing.Point(100, 172)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(300, 26)
        Me.txtCompany.TabIndex = 11
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.ForeColor = System.Drawing.Color.DimGray
        Me.lblCategory.Location = New System.Drawing.Point(10, 207)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(80, 13)
        Me.lblCategory.TabIndex = 12
        Me.lblCategory.Text = "Category :"
        '
        'mapPropertiesCbxCategory
        '
        Me.mapPropertiesCbxCategory.ForeColor = System.Drawing.Color.DimGray
        Me.mapPropertiesCbxCategory.FormattingEnabled = True
        Me.mapPropertiesCbxCategory.Location = New System.Drawing.Point(100, 204)
        Me.mapPropertiesCbxCategory.Name = "mapPropertiesCbxCategory"
        Me.mapPropertiesCbxCategory.Size = New System.Drawing.Size(300, 21)
        Me.mapPropertiesCbxCategory.TabIndex = 13
        '
        'lblKeywords
        '
        Me.lblKeywords.AutoSize = True
        Me.lblKeywords.ForeColor = System.Drawing.Color.DimGray
        Me.lblKeywords.Location = New System.Drawing.Point(10, 239)
        Me.lblKeywords.Name = "lblKeywords"
        Me.lblKeywords.Size = New System.Drawing.Size(80, 13)
        Me.lblKeywords.TabIndex = 14
        Me.lblKeywords.Text = "Keywords :"
        '
        'txtKeywords
        '
        Me.txtKeywords.ForeColor = System.Drawing.Color.DimGray
        Me.txtKeywords.Location = New System.Drawing.Point(100, 236)
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(300, 26)
        Me.txtKeywords.TabIndex = 15
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.ForeColor = System.Drawing.Color.DimGray
        Me.lblComments.Location = New System.Drawing.Point(10, 271)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(80, 13)
        Me.lblComments.TabIndex = 16
        Me.lblComments.Text = "Comments :"
        '
        'txtComments
        '
        Me.txtComments.ForeColor = System.Drawing.Color.DimGray
        Me.txtComments.Location = New System.Drawing.Point(100, 268)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(300, 80)
        Me.txtComments.TabIndex = 17
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.DimGray
        Me.btnCancel.Location = New System.Drawing.Point(246, 358)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 28)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.Color.DimGray
        Me.btnOK.Location = New System.Drawing.Point(326, 358)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 28)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'MtFrmMapProperties
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(412, 398)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblMapTitle)
        Me.Controls.Add(Me.txtMapTitle)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.lblAuthor)
        Me.Controls.Add(Me.txtAuthor)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblManager)
        Me.Controls.Add(Me.txtManager)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.mapPropertiesCbxCategory)
        Me.Controls.Add(Me.lblKeywords)
        Me.Controls.Add(Me.txtKeywords)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.txtComments)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "MtFrmMapProperties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Map Tracker - Map Properties"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMapTitle As System.Windows.Forms.Label
    Friend WithEvents txtMapTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblManager As System.Windows.Forms.Label
    Friend WithEvents txtManager As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents mapPropertiesCbxCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblKeywords As System.Windows.Forms.Label
    Friend WithEvents txtKeywords As System.Windows.Forms.TextBox
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
