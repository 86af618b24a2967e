Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMapManager
    Inherits System.Windows.Forms.Form

    'Form replaces Dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMapManager))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.panelMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMainViewData = New System.Windows.Forms.Label()
        Me.btnHome = New System.Windows.Forms.Button()
        Me.lblMainView = New System.Windows.Forms.Label()
        Me.llEmailData = New System.Windows.Forms.LinkLabel()
        Me.llLocationData = New System.Windows.Forms.LinkLabel()
        Me.lblPropertyDescriptionOf = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblPropertyView = New System.Windows.Forms.Label()
        Me.btnClearFilter = New System.Windows.Forms.Button()
        Me.lblVersionData = New System.Windows.Forms.Label()
        Me.lblPrintedData = New System.Windows.Forms.Label()
        Me.lblModifiedData = New System.Windows.Forms.Label()
        Me.lblAccessedData = New System.Windows.Forms.Label()
        Me.lblCreatedData = New System.Windows.Forms.Label()
        Me.lblCreatedByData = New System.Windows.Forms.Label()
        Me.llLocation = New System.Windows.Forms.LinkLabel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblPrintedTime = New System.Windows.Forms.Label()
        Me.lblModifiedTime = New System.Windows.Forms.Label()
        Me.llCreatedBy = New System.Windows.Forms.LinkLabel()
        Me.lblCreatedTime = New System.Windows.Forms.Label()
        Me.lblAccessedTime = New System.Windows.Forms.Label()
        Me.lblSeperator = New System.Windows.Forms.Label()
        Me.llCategory = New System.Windows.Forms.LinkLabel()
        Me.llCompany = New System.Windows.Forms.LinkLabel()
        Me.llManager = New System.Windows.Forms.LinkLabel()
        Me.llEmail = New System.Windows.Forms.LinkLabel()
        Me.llSubject = New System.Windows.Forms.LinkLabel()
        Me.llAuthor = New System.Windows.Forms.LinkLabel()
        Me.lblCommentsData = New System.Windows.Forms.Label()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.lblKeywordsData = New System.Windows.Forms.Label()
        Me.lblKeywords = New System.Windows.Forms.Label()
        Me.lblCategoryData = New System.Windows.Forms.Label()
        Me.lblCompanyData = New System.Windows.Forms.Label()
        Me.lblManagerData = New System.Windows.Forms.Label()
        Me.lblAuthorData = New System.Windows.Forms.Label()
        Me.lblSubjectData = New System.Windows.Forms.Label()
        Me.lblMpaTitleData = New System.Windows.Forms.Label()
        Me.lblMapTitle = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.UserGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VacuumDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslCategory = New System.Windows.Forms.ToolStripLabel()
        Me.tsCbxCatgegory = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslSortBy = New System.Windows.Forms.ToolStripLabel()
        Me.tsCbxSortBy = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslKeywords = New System.Windows.Forms.ToolStripLabel()
        Me.txtKeywordsData = New System.Windows.Forms.ToolStripTextBox()
        Me.tsBtnKeywordSearch = New System.Windows.Forms.ToolStripButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTipHover = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1390, 780)
        Me.Panel1.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.ForeColor = System.Drawing.Color.DimGray
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 61)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer1.Panel1.Controls.Add(Me.panelMain)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel1MinSize = 720
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer1.Panel2.Controls.Add(Me.llEmailData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llLocationData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblPropertyDescriptionOf)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnClearFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblVersionData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblPrintedData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblModifiedData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblAccessedData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCreatedData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCreatedByData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llLocation)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblVersion)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblPrintedTime)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblModifiedTime)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llCreatedBy)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCreatedTime)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblAccessedTime)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSeperator)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llCategory)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llCompany)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llManager)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llEmail)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llSubject)
        Me.SplitContainer1.Panel2.Controls.Add(Me.llAuthor)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCommentsData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblComments)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblKeywordsData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblKeywords)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCategoryData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCompanyData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblManagerData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblAuthorData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSubjectData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblMpaTitleData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblMapTitle)
        Me.SplitContainer1.Panel2.Enabled = False
        Me.SplitContainer1.Panel2MinSize = 320
        Me.SplitContainer1.Size = New System.Drawing.Size(1388, 717)
        Me.SplitContainer1.SplitterDistance = 956
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'panelMain
        '
        Me.panelMain.AutoScroll = True
        Me.panelMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.panelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelMain.Location = New System.Drawing.Point(0, 33)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(956, 684)
        Me.panelMain.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.MT_Menu_Back
        Me.Panel2.Controls.Add(Me.lblMainViewData)
        Me.Panel2.Controls.Add(Me.btnHome)
        Me.Panel2.Controls.Add(Me.lblMainView)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(956, 33)
        Me.Panel2.TabIndex = 1
        '
        'lblMainViewData
        '
        Me.lblMainViewData.AutoSize = True
        Me.lblMainViewData.BackColor = System.Drawing.Color.Transparent
        Me.lblMainViewData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainViewData.Location = New System.Drawing.Point(195, 11)
        Me.lblMainViewData.Name = "lblMainViewData"
        Me.lblMainViewData.Size = New System.Drawing.Size(59, 20)
        Me.lblMainViewData.TabIndex = 1
        Me.lblMainViewData.Text = "Label1"
        '
        'btnHome
        '
        Me.btnHome.BackColor = System.Drawing.Color.Transparent
        Me.btnHome.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.Home
        Me.btnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHome.FlatAppearance.BorderSize = 0
        Me.btnHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHome.Location = New System.Drawing.Point(3, 1)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(30, 30)
        Me.btnHome.TabIndex = 2
        Me.ToolTipHover.SetToolTip(Me.btnHome, "Home - All Categories")
        Me.btnHome.UseVisualStyleBackColor = False
        '
        'lblMainView
        '
        Me.lblMainView.AutoSize = True
        Me.lblMainView.BackColor = System.Drawing.Color.Transparent
        Me.lblMainView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainView.Location = New System.Drawing.Point(39, 11)
        Me.lblMainView.Name = "lblMainView"
        Me.lblMainView.Size = New System.Drawing.Size(150, 20)
        Me.lblMainView.TabIndex = 0
        Me.lblMainView.Text = "Currently Viewing :"
        '
        'llEmailData
        '
        Me.llEmailData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llEmailData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.llEmailData.Location = New System.Drawing.Point(105, 147)
        Me.llEmailData.Name = "llEmailData"
        Me.llEmailData.Size = New System.Drawing.Size(304, 18)
        Me.llEmailData.TabIndex = 53
        '
        'llLocationData
        '
        Me.llLocationData.AutoSize = True
        Me.llLocationData.Location = New System.Drawing.Point(111, 608)
        Me.llLocationData.Name = "llLocationData"
        Me.llLocationData.Size = New System.Drawing.Size(0, 20)
        Me.llLocationData.TabIndex = 52
        Me.ToolTipHover.SetToolTip(Me.llLocationData, "Click to open this location in Windows Explorer")
        '
        'lblPropertyDescriptionOf
        '
        Me.lblPropertyDescriptionOf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPropertyDescriptionOf.AutoEllipsis = True
        Me.lblPropertyDescriptionOf.ForeColor = System.Drawing.Color.Blue
        Me.lblPropertyDescriptionOf.Location = New System.Drawing.Point(15, 36)
        Me.lblPropertyDescriptionOf.Name = "lblPropertyDescriptionOf"
        Me.lblPropertyDescriptionOf.Size = New System.Drawing.Size(395, 34)
        Me.lblPropertyDescriptionOf.TabIndex = 51
        Me.lblPropertyDescriptionOf.Text = "Click active links to show maps with related properties"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.MT_Menu_Back
        Me.Panel4.Controls.Add(Me.lblPropertyView)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(427, 33)
        Me.Panel4.TabIndex = 50
        '
        'lblPropertyView
        '
        Me.lblPropertyView.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPropertyView.AutoSize = True
        Me.lblPropertyView.BackColor = System.Drawing.Color.Transparent
        Me.lblPropertyView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropertyView.Location = New System.Drawing.Point(152, 10)
        Me.lblPropertyView.Name = "lblPropertyView"
        Me.lblPropertyView.Size = New System.Drawing.Size(193, 20)
        Me.lblPropertyView.TabIndex = 1
        Me.lblPropertyView.Text = "Selected Map Properties"
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Enabled = False
        Me.btnClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFilter.Location = New System.Drawing.Point(16, 652)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(93, 29)
        Me.btnClearFilter.TabIndex = 49
        Me.btnClearFilter.Text = "Clear Filter"
        Me.btnClearFilter.UseVisualStyleBackColor = True
        '
        'lblVersionData
        '
        Me.lblVersionData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersionData.AutoEllipsis = True
        Me.lblVersionData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblVersionData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVersionData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionData.Location = New System.Drawing.Point(112, 581)
        Me.lblVersionData.Name = "lblVersionData"
        Me.lblVersionData.Size = New System.Drawing.Size(297, 20)
        Me.lblVersionData.TabIndex = 47
        '
        'lblPrintedData
        '
        Me.lblPrintedData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintedData.AutoEllipsis = True
        Me.lblPrintedData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblPrintedData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintedData.Location = New System.Drawing.Point(112, 554)
        Me.lblPrintedData.Name = "lblPrintedData"
        Me.lblPrintedData.Size = New System.Drawing.Size(297, 20)
        Me.lblPrintedData.TabIndex = 46
        '
        'lblModifiedData
        '
        Me.lblModifiedData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblModifiedData.AutoEllipsis = True
        Me.lblModifiedData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblModifiedData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblModifiedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifiedData.Location = New System.Drawing.Point(112, 524)
        Me.lblModifiedData.Name = "lblModifiedData"
        Me.lblModifiedData.Size = New System.Drawing.Size(297, 20)
        Me.lblModifiedData.TabIndex = 45
        '
        'lblAccessedData
        '
        Me.lblAccessedData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessedData.AutoEllipsis = True
        Me.lblAccessedData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblAccessedData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccessedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccessedData.Location = New System.Drawing.Point(113, 493)
        Me.lblAccessedData.Name = "lblAccessedData"
        Me.lblAccessedData.Size = New System.Drawing.Size(296, 20)
        Me.lblAccessedData.TabIndex = 44
        '
        'lblCreatedData
        '
        Me.lblCreatedData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreatedData.AutoEllipsis = True
        Me.lblCreatedData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCreatedData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreatedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedData.Location = New System.Drawing.Point(113, 464)
        Me.lblCreatedData.Name = "lblCreatedData"
        Me.lblCreatedData.Size = New System.Drawing.Size(296, 20)
        Me.lblCreatedData.TabIndex = 43
        '
        'lblCreatedByData
        '
        Me.lblCreatedByData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreatedByData.AutoEllipsis = True
        Me.lblCreatedByData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCreatedByData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreatedByData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedByData.Location = New System.Drawing.Point(113, 434)
        Me.lblCreatedByData.Name = "lblCreatedByData"
        Me.lblCreatedByData.Size = New System.Drawing.Size(296, 20)
        Me.lblCreatedByData.TabIndex = 42
        '
        'llLocation
        '
        Me.llLocation.AutoSize = True
        Me.llLocation.Enabled = False
        Me.llLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llLocation.Location = New System.Drawing.Point(12, 604)
        Me.llLocation.Name = "llLocation"
        Me.llLocation.Size = New System.Drawing.Size(78, 20)
        Me.llLocation.TabIndex = 41
        Me.llLocation.TabStop = True
        Me.llLocation.Text = "Location:"
        Me.ToolTipHover.SetToolTip(Me.llLocation, "Filter View by Location")
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(12, 581)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(71, 20)
        Me.lblVersion.TabIndex = 40
        Me.lblVersion.Text = "Version:"
        '
        'lblPrintedTime
        '
        Me.lblPrintedTime.AutoSize = True
        Me.lblPrintedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintedTime.Location = New System.Drawing.Point(12, 554)
        Me.lblPrintedTime.Name = "lblPrintedTime"
        Me.lblPrintedTime.Size = New System.Drawing.Size(67, 20)
        Me.lblPrintedTime.TabIndex = 39
        Me.lblPrintedTime.Text = "Printed:"
        '
        'lblModifiedTime
        '
        Me.lblModifiedTime.AutoSize = True
        Me.lblModifiedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifiedTime.Location = New System.Drawing.Point(12, 524)
        Me.lblModifiedTime.Name = "lblModifiedTime"
        Me.lblModifiedTime.Size = New System.Drawing.Size(77, 20)
        Me.lblModifiedTime.TabIndex = 38
        Me.lblModifiedTime.Text = "Modified:"
        '
        'llCreatedBy
        '
        Me.llCreatedBy.AutoSize = True
        Me.llCreatedBy.Enabled = False
        Me.llCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llCreatedBy.Location = New System.Drawing.Point(12, 434)
        Me.llCreatedBy.Name = "llCreatedBy"
        Me.llCreatedBy.Size = New System.Drawing.Size(95, 20)
        Me.llCreatedBy.TabIndex = 37
        Me.llCreatedBy.TabStop = True
        Me.llCreatedBy.Text = "Created by:"
        Me.ToolTipHover.SetToolTip(Me.llCreatedBy, "Filter View by Created By")
        '
        'lblCreatedTime
        '
        Me.lblCreatedTime.AutoSize = True
        Me.lblCreatedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedTime.Location = New System.Drawing.Point(12, 464)
        Me.lblCreatedTime.Name = "lblCreatedTime"
        Me.lblCreatedTime.Size = New System.Drawing.Size(73, 20)
        Me.lblCreatedTime.TabIndex = 36
        Me.lblCreatedTime.Text = "Created:"
        '
        'lblAccessedTime
        '
        Me.lblAccessedTime.AutoSize = True
        Me.lblAccessedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccessedTime.Location = New System.Drawing.Point(12, 493)
        Me.lblAccessedTime.Name = "lblAccessedTime"
        Me.lblAccessedTime.Size = New System.Drawing.Size(88, 20)
        Me.lblAccessedTime.TabIndex = 35
        Me.lblAccessedTime.Text = "Accessed:"
        '
        'lblSeperator
        '
        Me.lblSeperator.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSeperator.AutoSize = True
        Me.lblSeperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeperator.Location = New System.Drawing.Point(40, 395)
        Me.lblSeperator.Name = "lblSeperator"
        Me.lblSeperator.Size = New System.Drawing.Size(351, 20)
        Me.lblSeperator.TabIndex = 34
        Me.lblSeperator.Text = "______________________________________"
        '
        'llCategory
        '
        Me.llCategory.AutoSize = True
        Me.llCategory.Enabled = False
        Me.llCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llCategory.Location = New System.Drawing.Point(16, 231)
        Me.llCategory.Name = "llCategory"
        Me.llCategory.Size = New System.Drawing.Size(81, 20)
        Me.llCategory.TabIndex = 33
        Me.llCategory.TabStop = True
        Me.llCategory.Text = "Category:"
        Me.ToolTipHover.SetToolTip(Me.llCategory, "Filter View by Category")
        '
        'llCompany
        '
        Me.llCompany.AutoSize = True
        Me.llCompany.Enabled = False
        Me.llCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llCompany.Location = New System.Drawing.Point(16, 203)
        Me.llCompany.Name = "llCompany"
        Me.llCompany.Size = New System.Drawing.Size(84, 20)
        Me.llCompany.TabIndex = 32
        Me.llCompany.TabStop = True
        Me.llCompany.Text = "Company:"
        Me.ToolTipHover.SetToolTip(Me.llCompany, "Filter View by Company")
        '
        'llManager
        '
        Me.llManager.AutoSize = True
        Me.llManager.Enabled = False
        Me.llManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llManager.Location = New System.Drawing.Point(16, 172)
        Me.llManager.Name = "llManager"
        Me.llManager.Size = New System.Drawing.Size(79, 20)
        Me.llManager.TabIndex = 31
        Me.llManager.TabStop = True
        Me.llManager.Text = "Manager:"
        Me.ToolTipHover.SetToolTip(Me.llManager, "Filter View by Manager")
        '
        'llEmail
        '
        Me.llEmail.AutoSize = True
        Me.llEmail.Enabled = False
        Me.llEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llEmail.Location = New System.Drawing.Point(16, 145)
        Me.llEmail.Name = "llEmail"
        Me.llEmail.Size = New System.Drawing.Size(56, 20)
        Me.llEmail.TabIndex = 30
        Me.llEmail.TabStop = True
        Me.llEmail.Text = "Email:"
        Me.ToolTipHover.SetToolTip(Me.llEmail, "Filter View by Email")
        '
        'llSubject
        '
        Me.llSubject.AutoSize = True
        Me.llSubject.Enabled = False
        Me.llSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llSubject.Location = New System.Drawing.Point(16, 94)
        Me.llSubject.Name = "llSubject"
        Me.llSubject.Size = New System.Drawing.Size(70, 20)
        Me.llSubject.TabIndex = 29
        Me.llSubject.TabStop = True
        Me.llSubject.Text = "Subject:"
        Me.ToolTipHover.SetToolTip(Me.llSubject, "Filter view by Subject")
        '
        'llAuthor
        '
        Me.llAuthor.AutoSize = True
        Me.llAuthor.Enabled = False
        Me.llAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llAuthor.Location = New System.Drawing.Point(16, 120)
        Me.llAuthor.Name = "llAuthor"
        Me.llAuthor.Size = New System.Drawing.Size(63, 20)
        Me.llAuthor.TabIndex = 28
        Me.llAuthor.TabStop = True
        Me.llAuthor.Text = "Author:"
        Me.ToolTipHover.SetToolTip(Me.llAuthor, "Filter View by Author")
        '
        'lblCommentsData
        '
        Me.lblCommentsData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCommentsData.AutoEllipsis = True
        Me.lblCommentsData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCommentsData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCommentsData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentsData.Location = New System.Drawing.Point(16, 312)
        Me.lblCommentsData.Name = "lblCommentsData"
        Me.lblCommentsData.Size = New System.Drawing.Size(393, 83)
        Me.lblCommentsData.TabIndex = 27
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.Location = New System.Drawing.Point(16, 290)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(95, 20)
        Me.lblComments.TabIndex = 25
        Me.lblComments.Text = "Comments:"
        '
        'lblKeywordsData
        '
        Me.lblKeywordsData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKeywordsData.AutoEllipsis = True
        Me.lblKeywordsData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblKeywordsData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKeywordsData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeywordsData.Location = New System.Drawing.Point(105, 262)
        Me.lblKeywordsData.Name = "lblKeywordsData"
        Me.lblKeywordsData.Size = New System.Drawing.Size(304, 18)
        Me.lblKeywordsData.TabIndex = 24
        '
        'lblKeywords
        '
        Me.lblKeywords.AutoSize = True
        Me.lblKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeywords.Location = New System.Drawing.Point(16, 261)
        Me.lblKeywords.Name = "lblKeywords"
        Me.lblKeywords.Size = New System.Drawing.Size(87, 20)
        Me.lblKeywords.TabIndex = 22
        Me.lblKeywords.Text = "Keywords:"
        '
        'lblCategoryData
        '
        Me.lblCategoryData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCategoryData.AutoEllipsis = True
        Me.lblCategoryData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCategoryData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCategoryData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategoryData.Location = New System.Drawing.Point(105, 233)
        Me.lblCategoryData.Name = "lblCategoryData"
        Me.lblCategoryData.Size = New System.Drawing.Size(304, 20)
        Me.lblCategoryData.TabIndex = 21
        '
        'lblCompanyData
        '
        Me.lblCompanyData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyData.AutoEllipsis = True
        Me.lblCompanyData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCompanyData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompanyData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyData.Location = New System.Drawing.Point(105, 204)
        Me.lblCompanyData.Name = "lblCompanyData"
        Me.lblCompanyData.Size = New System.Drawing.Size(304, 20)
        Me.lblCompanyData.TabIndex = 18
        '
        'lblManagerData
        '
        Me.lblManagerData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblManagerData.AutoEllipsis = True
        Me.lblManagerData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblManagerData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblManagerData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManagerData.Location = New System.Drawing.Point(105, 174)
        Me.lblManagerData.Name = "lblManagerData"
        Me.lblManagerData.Size = New System.Drawing.Size(304, 20)
        Me.lblManagerData.TabIndex = 15
        '
        'lblAuthorData
        '
        Me.lblAuthorData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAuthorData.AutoEllipsis = True
        Me.lblAuthorData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblAuthorData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthorData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthorData.Location = New System.Drawing.Point(105, 122)
        Me.lblAuthorData.Name = "lblAuthorData"
        Me.lblAuthorData.Size = New System.Drawing.Size(304, 20)
        Me.lblAuthorData.TabIndex = 9
        '
        'lblSubjectData
        '
        Me.lblSubjectData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubjectData.AutoEllipsis = True
        Me.lblSubjectData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblSubjectData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubjectData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubjectData.Location = New System.Drawing.Point(105, 94)
        Me.lblSubjectData.Name = "lblSubjectData"
        Me.lblSubjectData.Size = New System.Drawing.Size(304, 20)
        Me.lblSubjectData.TabIndex = 6
        '
        'lblMpaTitleData
        '
        Me.lblMpaTitleData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMpaTitleData.AutoEllipsis = True
        Me.lblMpaTitleData.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMpaTitleData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMpaTitleData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMpaTitleData.Location = New System.Drawing.Point(105, 70)
        Me.lblMpaTitleData.Name = "lblMpaTitleData"
        Me.lblMpaTitleData.Size = New System.Drawing.Size(304, 20)
        Me.lblMpaTitleData.TabIndex = 1
        '
        'lblMapTitle
        '
        Me.lblMapTitle.AutoSize = True
        Me.lblMapTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMapTitle.ForeColor = System.Drawing.Color.DimGray
        Me.lblMapTitle.Location = New System.Drawing.Point(16, 70)
        Me.lblMapTitle.Name = "lblMapTitle"
        Me.lblMapTitle.Size = New System.Drawing.Size(46, 20)
        Me.lblMapTitle.TabIndex = 0
        Me.lblMapTitle.Text = "Title:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.BackgroundImage = Global.MAPforMindManager.My.Resources.Resources.MT_Menu_Back
        Me.ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ToolStripSplitButton1, Me.ToolStripSeparator5, Me.tslCategory, Me.tsCbxCatgegory, Me.ToolStripSeparator2, Me.tslSortBy, Me.tsCbxSortBy, Me.ToolStripSeparator3, Me.tslKeywords, Me.txtKeywordsData, Me.tsBtnKeywordSearch})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1388, 61)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripButton1.Image = Global.MAPforMindManager.My.Resources.Resources.Create_New_Category_32
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(118, 56)
        Me.ToolStripButton1.Text = "New Category"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1.ToolTipText = "Create a new Map Tracker category"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 61)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripButton2.Image = Global.MAPforMindManager.My.Resources.Resources.Settings_32
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(74, 56)
        Me.ToolStripButton2.Text = "Settings"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton2.ToolTipText = "Change Map Tracker settings"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 61)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserGuideToolStripMenuItem, Me.VacuumDatabaseToolStripMenuItem})
        Me.ToolStripSplitButton1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripSplitButton1.Image = Global.MAPforMindManager.My.Resources.Resources.Help_32
        Me.ToolStripSplitButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(88, 56)
        Me.ToolStripSplitButton1.Text = "Support"
        Me.ToolStripSplitButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSplitButton1.ToolTipText = "View the Map Tracker support options"
        '
        'UserGuideToolStripMenuItem
        '
        Me.UserGuideToolStripMenuItem.ForeColor = System.Drawing.Color.DimGray
        Me.UserGuideToolStripMenuItem.Name = "UserGuideToolStripMenuItem"
        Me.UserGuideToolStripMenuItem.Size = New System.Drawing.Size(300, 34)
        Me.UserGuideToolStripMenuItem.Text = "User Guide (Map Format)"
        Me.UserGuideToolStripMenuItem.ToolTipText = "View the Map Tracker User Guide on the Brightvale Support website - Offers the most d" & _
    "etailed and up to date information."
        '
        'VacuumDatabaseToolStripMenuItem
        '
        Me.VacuumDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.DimGray
        Me.VacuumDatabaseToolStripMenuItem.Name = "VacuumDatabaseToolStripMenuItem"
        Me.VacuumDatabaseToolStripMenuItem.Size = New System.Drawing.Size(300, 34)
        Me.VacuumDatabaseToolStripMenuItem.Text = """Vacuum"" Database"
        Me.VacuumDatabaseToolStripMenuItem.ToolTipText = "Cleans the database and defragments records"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 61)
        '
        'tslCategory
        '
        Me.tslCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslCategory.ForeColor = System.Drawing.Color.DimGray
        Me.tslCategory.Name = "tslCategory"
        Me.tslCategory.Size = New System.Drawing.Size(50, 56)
        Me.tslCategory.Text = "View:"
        '
        'tsCbxCatgegory
        '
        Me.tsCbxCatgegory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsCbxCatgegory.ForeColor = System.Drawing.Color.DimGray
        Me.tsCbxCatgegory.Name = "tsCbxCatgegory"
        Me.tsCbxCatgegory.Size = New System.Drawing.Size(125, 61)
        Me.tsCbxCatgegory.Sorted = True
        Me.tsCbxCatgegory.Text = "All Categories"
        Me.tsCbxCatgegory.ToolTipText = "Select and display Map Tracker category"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 61)
        '
        'tslSortBy
        '
        Me.tslSortBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslSortBy.ForeColor = System.Drawing.Color.DimGray
        Me.tslSortBy.Name = "tslSortBy"
        Me.tslSortBy.Size = New System.Drawing.Size(67, 56)
        Me.tslSortBy.Text = "Sort by:"
        '
        'tsCbxSortBy
        '
        Me.tsCbxSortBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsCbxSortBy.ForeColor = System.Drawing.Color.DimGray
        Me.tsCbxSortBy.Items.AddRange(New Object() {"Author", "Category", "Company", "Date", "Email", "Manager", "Subject", "Title"})
        Me.tsCbxSortBy.Name = "tsCbxSortBy"
        Me.tsCbxSortBy.Size = New System.Drawing.Size(104, 61)
        Me.tsCbxSortBy.Sorted = True
        Me.tsCbxSortBy.Text = "Map Title"
        Me.tsCbxSortBy.ToolTipText = "Sort current category display by Title, Author, etc."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 61)
        '
        'tslKeywords
        '
        Me.tslKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslKeywords.ForeColor = System.Drawing.Color.DimGray
        Me.tslKeywords.Name = "tslKeywords"
        Me.tslKeywords.Size = New System.Drawing.Size(87, 56)
        Me.tslKeywords.Text = "Keywords:"
        '
        'txtKeywordsData
        '
        Me.txtKeywordsData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeywordsData.ForeColor = System.Drawing.Color.DimGray
        Me.txtKeywordsData.Name = "txtKeywordsData"
        Me.txtKeywordsData.Size = New System.Drawing.Size(172, 61)
        Me.txtKeywordsData.ToolTipText = "Filter current category view by keyword"
        '
        'tsBtnKeywordSearch
        '
        Me.tsBtnKeywordSearch.ForeColor = System.Drawing.Color.DimGray
        Me.tsBtnKeywordSearch.Image = Global.MAPforMindManager.My.Resources.Resources.SearchKeyword
        Me.tsBtnKeywordSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsBtnKeywordSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnKeywordSearch.Name = "tsBtnKeywordSearch"
        Me.tsBtnKeywordSearch.Size = New System.Drawing.Size(64, 56)
        Me.tsBtnKeywordSearch.Text = "Go!"
        Me.tsBtnKeywordSearch.ToolTipText = "Search current category for keywords"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Uncategorised.png")
        Me.ImageList1.Images.SetKeyName(1, "No_Maps.png")
        Me.ImageList1.Images.SetKeyName(2, "All_Maps.png")
        Me.ImageList1.Images.SetKeyName(3, "Mindjet_Connect_Maps.png")
        '
        'FrmMapManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1390, 780)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 572)
        Me.Name = "FrmMapManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Map Tracker - Taming your wilderness of Mindjet Maps"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents panelMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTipHover As System.Windows.Forms.ToolTip
    Friend WithEvents lblMpaTitleData As System.Windows.Forms.Label
    Friend WithEvents lblMapTitle As System.Windows.Forms.Label
    Friend WithEvents lblCommentsData As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents lblKeywordsData As System.Windows.Forms.Label
    Friend WithEvents lblKeywords As System.Windows.Forms.Label
    Friend WithEvents lblCategoryData As System.Windows.Forms.Label
    Friend WithEvents lblCompanyData As System.Windows.Forms.Label
    Friend WithEvents lblManagerData As System.Windows.Forms.Label
    Friend WithEvents lblAuthorData As System.Windows.Forms.Label
    Friend WithEvents lblSubjectData As System.Windows.Forms.Label
    Friend WithEvents llAuthor As System.Windows.Forms.LinkLabel
    Friend WithEvents llCategory As System.Windows.Forms.LinkLabel
    Friend WithEvents llCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents llManager As System.Windows.Forms.LinkLabel
    Friend WithEvents llEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents llSubject As System.Windows.Forms.LinkLabel
    Friend WithEvents llLocation As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblPrintedTime As System.Windows.Forms.Label
    Friend WithEvents lblModifiedTime As System.Windows.Forms.Label
    Friend WithEvents llCreatedBy As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCreatedTime As System.Windows.Forms.Label
    Friend WithEvents lblAccessedTime As System.Windows.Forms.Label
    Friend WithEvents lblSeperator As System.Windows.Forms.Label
    Friend WithEvents lblVersionData As System.Windows.Forms.Label
    Friend WithEvents lblPrintedData As System.Windows.Forms.Label
    Friend WithEvents lblModifiedData As System.Windows.Forms.Label
    Friend WithEvents lblAccessedData As System.Windows.Forms.Label
    Friend WithEvents lblCreatedData As System.Windows.Forms.Label
    Friend WithEvents lblCreatedByData As System.Windows.Forms.Label
    Friend WithEvents btnClearFilter As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tslCategory As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsCbxCatgegory As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslSortBy As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsCbxSortBy As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslKeywords As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtKeywordsData As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsBtnKeywordSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblPropertyView As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblMainView As System.Windows.Forms.Label
    Friend WithEvents lblPropertyDescriptionOf As System.Windows.Forms.Label
    Friend WithEvents lblMainViewData As System.Windows.Forms.Label
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents llLocationData As System.Windows.Forms.LinkLabel
    Friend WithEvents llEmailData As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHome As System.Windows.Forms.Button
    Friend WithEvents VacuumDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
