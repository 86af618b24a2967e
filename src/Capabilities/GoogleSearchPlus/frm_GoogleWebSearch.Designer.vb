Namespace Capabilities.GoogleSearchPlus
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GoogleWebSearch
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_GoogleWebSearch))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSearchTerm = New Syncfusion.Windows.Forms.Tools.TextBoxExt()
        Me.NoOfResults = New Syncfusion.Windows.Forms.Tools.NumericUpDownExt()
        Me.btnSearch = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.btnCancel = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.cbxTopicResult = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbxTextNotes = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboResultsFrom = New Syncfusion.Windows.Forms.Tools.ComboBoxAdv()
        Me.NudNoOf = New Syncfusion.Windows.Forms.Tools.NumericUpDownExt()
        Me.llSettings = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.progBar1 = New Syncfusion.Windows.Forms.Tools.ProgressBarAdv()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxDateResult = New Syncfusion.Windows.Forms.Tools.CheckBoxAdv()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.txtSearchTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoOfResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTopicResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTextNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResultsFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudNoOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDateResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 112)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Search term"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 190)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Number of results"
        '
        'txtSearchTerm
        '
        Me.txtSearchTerm.BeforeTouchSize = New System.Drawing.Size(296, 26)
        Me.txtSearchTerm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearchTerm.Location = New System.Drawing.Point(218, 106)
        Me.txtSearchTerm.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtSearchTerm.Metrocolor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.txtSearchTerm.Name = "txtSearchTerm"
        Me.txtSearchTerm.Size = New System.Drawing.Size(308, 26)
        Me.txtSearchTerm.Style = Syncfusion.Windows.Forms.Tools.TextBoxExt.theme.Metro
        Me.txtSearchTerm.TabIndex = 5
        '
        'NoOfResults
        '
        Me.NoOfResults.BeforeTouchSize = New System.Drawing.Size(60, 26)
        Me.NoOfResults.BorderColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.NoOfResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoOfResults.Location = New System.Drawing.Point(218, 184)
        Me.NoOfResults.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NoOfResults.MetroColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.NoOfResults.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NoOfResults.Name = "NoOfResults"
        Me.NoOfResults.Size = New System.Drawing.Size(60, 26)
        Me.NoOfResults.TabIndex = 6
        Me.NoOfResults.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NoOfResults.VisualStyle = Syncfusion.Windows.Forms.VisualStyle.Metro
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnSearch.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.IsBackStageButton = False
        Me.btnSearch.Location = New System.Drawing.Point(454, 409)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSearch.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(112, 34)
        Me.btnSearch.TabIndex = 7
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyle = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.btnCancel.BeforeTouchSize = New System.Drawing.Size(112, 34)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.IsBackStageButton = False
        Me.btnCancel.Location = New System.Drawing.Point(333, 409)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancel.MetroColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 34)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyle = True
        '
        'cbxTopicResult
        '
        Me.cbxTopicResult.BeforeTouchSize = New System.Drawing.Size(22, 32)
        Me.cbxTopicResult.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxTopicResult.Checked = True
        Me.cbxTopicResult.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxTopicResult.DrawFocusRectangle = False
        Me.cbxTopicResult.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxTopicResult.Location = New System.Drawing.Point(218, 224)
        Me.cbxTopicResult.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxTopicResult.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxTopicResult.Name = "cbxTopicResult"
        Me.cbxTopicResult.Size = New System.Drawing.Size(22, 32)
        Me.cbxTopicResult.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxTopicResult.TabIndex = 10
        Me.cbxTopicResult.ThemesEnabled = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 230)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "New Topic for each result"
        '
        'cbxTextNotes
        '
        Me.cbxTextNotes.BeforeTouchSize = New System.Drawing.Size(22, 32)
        Me.cbxTextNotes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxTextNotes.Checked = True
        Me.cbxTextNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxTextNotes.DrawFocusRectangle = False
        Me.cbxTextNotes.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxTextNotes.Location = New System.Drawing.Point(218, 264)
        Me.cbxTextNotes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxTextNotes.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxTextNotes.Name = "cbxTextNotes"
        Me.cbxTextNotes.Size = New System.Drawing.Size(22, 32)
        Me.cbxTextNotes.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxTextNotes.TabIndex = 13
        Me.cbxTextNotes.ThemesEnabled = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 272)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(141, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Include Text Notes"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 150)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Show results from past"
        '
        'cboResultsFrom
        '
        Me.cboResultsFrom.BackColor = System.Drawing.Color.White
        Me.cboResultsFrom.BeforeTouchSize = New System.Drawing.Size(107, 28)
        Me.cboResultsFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResultsFrom.Items.AddRange(New Object() {"Day(s)", "Month(s)", "Week(s)", "Year(s)"})
        Me.cboResultsFrom.Location = New System.Drawing.Point(288, 146)
        Me.cboResultsFrom.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboResultsFrom.Name = "cboResultsFrom"
        Me.cboResultsFrom.Size = New System.Drawing.Size(107, 28)
        Me.cboResultsFrom.Style = Syncfusion.Windows.Forms.VisualStyle.Metro
        Me.cboResultsFrom.TabIndex = 16
        Me.cboResultsFrom.Text = "Year(s)"
        '
        'NudNoOf
        '
        Me.NudNoOf.BeforeTouchSize = New System.Drawing.Size(60, 26)
        Me.NudNoOf.BorderColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.NudNoOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NudNoOf.Location = New System.Drawing.Point(218, 146)
        Me.NudNoOf.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NudNoOf.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NudNoOf.MetroColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.NudNoOf.Name = "NudNoOf"
        Me.NudNoOf.Size = New System.Drawing.Size(60, 26)
        Me.NudNoOf.TabIndex = 17
        Me.NudNoOf.VisualStyle = Syncfusion.Windows.Forms.VisualStyle.Metro
        '
        'llSettings
        '
        Me.llSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llSettings.AutoSize = True
        Me.llSettings.Location = New System.Drawing.Point(4, 424)
        Me.llSettings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.llSettings.Name = "llSettings"
        Me.llSettings.Size = New System.Drawing.Size(234, 20)
        Me.llSettings.TabIndex = 18
        Me.llSettings.TabStop = True
        Me.llSettings.Text = "Google Search Plus Credentials"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.MAPforMindManager.My.Resources.Resources.info
        Me.PictureBox2.Location = New System.Drawing.Point(537, 106)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Enter the search term in the standard format used in a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Google search. You can use search parameters such as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Mindjet -MindManage" & _
        "r"" etc.")
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Google Web Search Tip!"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MAPforMindManager.My.Resources.Resources.info
        Me.PictureBox1.Location = New System.Drawing.Point(288, 184)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Select the number of results you wish to return from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the search. This can be any value from 1-10. This is a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "restriction placed by Google.")
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.MAPforMindManager.My.Resources.Resources.info
        Me.PictureBox3.Location = New System.Drawing.Point(249, 230)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Check this to have a new Topic created for each result" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "returned by the search. If you uncheck this option all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "search reslults will be linked on one Top" & _
        "ic.")
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.MAPforMindManager.My.Resources.Resources.info
        Me.PictureBox4.Location = New System.Drawing.Point(249, 270)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 22
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Check this option to include the Text Notes for each" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "returned result. The Text Notes contains the search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "result ""snippet"" and sl" & _
        "o the link to the page.")
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.MAPforMindManager.My.Resources.Resources.info
        Me.PictureBox5.Location = New System.Drawing.Point(405, 146)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 23
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, resources.GetString("PictureBox5.ToolTip"))
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = Global.MAPforMindManager.My.Resources.Resources.info
        Me.PictureBox6.Location = New System.Drawing.Point(249, 310)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 26
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Check this option to inlude a Text Label containing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the date of the search. This can be useful for findin" & _
        "g" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "all possible results from a particular date using the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Map Markers.")
        '
        'progBar1
        '
        Me.progBar1.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.progBar1.BackGradientStartColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.progBar1.BackgroundStyle = Syncfusion.Windows.Forms.Tools.ProgressBarBackgroundStyles.Solid
        Me.progBar1.BackMultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.progBar1.BackSegments = False
        Me.progBar1.BackTubeEndColor = System.Drawing.Color.White
        Me.progBar1.BackTubeStartColor = System.Drawing.Color.LightGray
        Me.progBar1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.progBar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.progBar1.CustomText = "Google Search API Quota"
        Me.progBar1.CustomWaitingRender = False
        Me.progBar1.FontColor = System.Drawing.Color.White
        Me.progBar1.ForegroundImage = Nothing
        Me.progBar1.GradientEndColor = System.Drawing.Color.Red
        Me.progBar1.GradientStartColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.progBar1.Location = New System.Drawing.Point(219, 345)
        Me.progBar1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.progBar1.MultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.progBar1.Name = "progBar1"
        Me.progBar1.ProgressStyle = Syncfusion.Windows.Forms.Tools.ProgressBarStyles.Metro
        Me.progBar1.SegmentWidth = 12
        Me.progBar1.Size = New System.Drawing.Size(344, 30)
        Me.progBar1.TabIndex = 29
        Me.progBar1.Text = "ProgressBarAdv1"
        Me.progBar1.TextStyle = Syncfusion.Windows.Forms.Tools.ProgressBarTextStyles.Text
        Me.progBar1.ThemesEnabled = False
        Me.ToolTip1.SetToolTip(Me.progBar1, "This shows how many of the free 100 requests per day you utilised.")
        Me.progBar1.TubeEndColor = System.Drawing.Color.Black
        Me.progBar1.TubeStartColor = System.Drawing.Color.Red
        Me.progBar1.WaitingGradientWidth = 400
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 310)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 20)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Include Date Map Marker"
        '
        'cbxDateResult
        '
        Me.cbxDateResult.BeforeTouchSize = New System.Drawing.Size(22, 32)
        Me.cbxDateResult.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxDateResult.DrawFocusRectangle = False
        Me.cbxDateResult.ImageCheckBoxSize = New System.Drawing.Size(20, 20)
        Me.cbxDateResult.Location = New System.Drawing.Point(218, 304)
        Me.cbxDateResult.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbxDateResult.MetroColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.cbxDateResult.Name = "cbxDateResult"
        Me.cbxDateResult.Size = New System.Drawing.Size(22, 32)
        Me.cbxDateResult.Style = Syncfusion.Windows.Forms.Tools.CheckBoxAdvStyle.Metro
        Me.cbxDateResult.TabIndex = 25
        Me.cbxDateResult.ThemesEnabled = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(4, 51)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(564, 51)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Select your search option and then click ""Search""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hover over the i" & _
    "nformation icon for further details on a particular option."
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(248, 424)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(42, 20)
        Me.LinkLabel1.TabIndex = 28
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Help"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 351)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 20)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Google Search API Quota"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(584, 38)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Google Search Plus"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.UseWaitCursor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.progBar1)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.cbxDateResult)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.llSettings)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.txtSearchTerm)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.NoOfResults)
        Me.Panel1.Controls.Add(Me.NudNoOf)
        Me.Panel1.Controls.Add(Me.cbxTopicResult)
        Me.Panel1.Controls.Add(Me.cboResultsFrom)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cbxTextNotes)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(586, 465)
        Me.Panel1.TabIndex = 31
        '
        'frm_GoogleWebSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(586, 465)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_GoogleWebSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Google Search Plus for MindManager"
        CType(Me.txtSearchTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoOfResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTopicResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTextNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResultsFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudNoOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDateResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearchTerm As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents NoOfResults As Syncfusion.Windows.Forms.Tools.NumericUpDownExt
    Friend WithEvents btnSearch As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnCancel As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents cbxTopicResult As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxTextNotes As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboResultsFrom As Syncfusion.Windows.Forms.Tools.ComboBoxAdv
    Friend WithEvents NudNoOf As Syncfusion.Windows.Forms.Tools.NumericUpDownExt
    Friend WithEvents llSettings As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbxDateResult As Syncfusion.Windows.Forms.Tools.CheckBoxAdv
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents progBar1 As Syncfusion.Windows.Forms.Tools.ProgressBarAdv
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
