Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCoolTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThreeJointTo1PageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoJointsTo1PageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneJointTo1PageToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSourceFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrorDescriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelreTorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Filter = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UndoTxtFilter = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PipeClampedTxt = New System.Windows.Forms.Label()
        Me.PipeScrapedTxt = New System.Windows.Forms.Label()
        Me.WeldEnergyTxt = New System.Windows.Forms.Label()
        Me.SetVoltageTxt = New System.Windows.Forms.Label()
        Me.CoolTimeTxt = New System.Windows.Forms.Label()
        Me.PipeClamped = New System.Windows.Forms.Label()
        Me.ActualTimeTxt = New System.Windows.Forms.Label()
        Me.PipeScraped = New System.Windows.Forms.Label()
        Me.AmbTempTxt = New System.Windows.Forms.Label()
        Me.WeldEnergy = New System.Windows.Forms.Label()
        Me.WeldTimeTxt = New System.Windows.Forms.Label()
        Me.SetVoltage = New System.Windows.Forms.Label()
        Me.WeldDateTxt = New System.Windows.Forms.Label()
        Me.CoolTime = New System.Windows.Forms.Label()
        Me.WeldNumberTxt = New System.Windows.Forms.Label()
        Me.ActualTime = New System.Windows.Forms.Label()
        Me.AmbTemp = New System.Windows.Forms.Label()
        Me.WeldTime = New System.Windows.Forms.Label()
        Me.WeldDate = New System.Windows.Forms.Label()
        Me.WeldNumber = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.WeldingBarcodeTxt = New System.Windows.Forms.Label()
        Me.FittingManuTxt = New System.Windows.Forms.Label()
        Me.FittingResistanceTxt = New System.Windows.Forms.Label()
        Me.ExpectedTimeTxt = New System.Windows.Forms.Label()
        Me.FittingDiameterTxt = New System.Windows.Forms.Label()
        Me.FittingTypeTxt = New System.Windows.Forms.Label()
        Me.WeldingBarcode = New System.Windows.Forms.Label()
        Me.FittingManu = New System.Windows.Forms.Label()
        Me.FittingResistance = New System.Windows.Forms.Label()
        Me.ExpectedTime = New System.Windows.Forms.Label()
        Me.FittingDiameter = New System.Windows.Forms.Label()
        Me.FittingType = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BadWeldCountTxt = New System.Windows.Forms.Label()
        Me.ErrorDesc = New System.Windows.Forms.Label()
        Me.GoodWeldCountTxt = New System.Windows.Forms.Label()
        Me.ErrorCodeTxt = New System.Windows.Forms.Label()
        Me.BadWeldCount = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GoodWeldCount = New System.Windows.Forms.Label()
        Me.ErrorCode = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.OpName = New System.Windows.Forms.Label()
        Me.OpNumber = New System.Windows.Forms.Label()
        Me.JobReference = New System.Windows.Forms.Label()
        Me.SerialNo = New System.Windows.Forms.Label()
        Me.JobLocation = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SerialNoTxt = New System.Windows.Forms.Label()
        Me.JobReferenceTxt = New System.Windows.Forms.Label()
        Me.OpNumberTxt = New System.Windows.Forms.Label()
        Me.OpNameTxt = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.UndoDateFilter = New System.Windows.Forms.Button()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateFilter = New System.Windows.Forms.Button()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Moccasin
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.047121!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column6, Me.Column7, Me.ColCoolTime, Me.Column9, Me.Column10, Me.Column27, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column28, Me.Column29, Me.Column30})
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.047121!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.RowTemplate.Height = 33
        '
        'Column1
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column23
        '
        resources.ApplyResources(Me.Column23, "Column23")
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        '
        'Column24
        '
        resources.ApplyResources(Me.Column24, "Column24")
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        '
        'Column25
        '
        resources.ApplyResources(Me.Column25, "Column25")
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'Column26
        '
        resources.ApplyResources(Me.Column26, "Column26")
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'Column6
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'ColCoolTime
        '
        resources.ApplyResources(Me.ColCoolTime, "ColCoolTime")
        Me.ColCoolTime.Name = "ColCoolTime"
        Me.ColCoolTime.ReadOnly = True
        '
        'Column9
        '
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column27
        '
        resources.ApplyResources(Me.Column27, "Column27")
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        '
        'Column11
        '
        resources.ApplyResources(Me.Column11, "Column11")
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        resources.ApplyResources(Me.Column12, "Column12")
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        resources.ApplyResources(Me.Column13, "Column13")
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        resources.ApplyResources(Me.Column14, "Column14")
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        resources.ApplyResources(Me.Column15, "Column15")
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        resources.ApplyResources(Me.Column16, "Column16")
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column17
        '
        resources.ApplyResources(Me.Column17, "Column17")
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'Column18
        '
        resources.ApplyResources(Me.Column18, "Column18")
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column19
        '
        resources.ApplyResources(Me.Column19, "Column19")
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'Column20
        '
        resources.ApplyResources(Me.Column20, "Column20")
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'Column21
        '
        resources.ApplyResources(Me.Column21, "Column21")
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        '
        'Column22
        '
        resources.ApplyResources(Me.Column22, "Column22")
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'Column28
        '
        resources.ApplyResources(Me.Column28, "Column28")
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        '
        'Column29
        '
        resources.ApplyResources(Me.Column29, "Column29")
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        '
        'Column30
        '
        resources.ApplyResources(Me.Column30, "Column30")
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.GenerateReportToolStripMenuItem, Me.ExportToExcelToolStripMenuItem, Me.ViewSourceFileToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        '
        'GenerateReportToolStripMenuItem
        '
        Me.GenerateReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThreeJointTo1PageToolStripMenuItem, Me.TwoJointsTo1PageToolStripMenuItem, Me.OneJointTo1PageToolStripMenuItem1})
        Me.GenerateReportToolStripMenuItem.Name = "GenerateReportToolStripMenuItem"
        resources.ApplyResources(Me.GenerateReportToolStripMenuItem, "GenerateReportToolStripMenuItem")
        '
        'ThreeJointTo1PageToolStripMenuItem
        '
        Me.ThreeJointTo1PageToolStripMenuItem.Name = "ThreeJointTo1PageToolStripMenuItem"
        resources.ApplyResources(Me.ThreeJointTo1PageToolStripMenuItem, "ThreeJointTo1PageToolStripMenuItem")
        '
        'TwoJointsTo1PageToolStripMenuItem
        '
        Me.TwoJointsTo1PageToolStripMenuItem.Name = "TwoJointsTo1PageToolStripMenuItem"
        resources.ApplyResources(Me.TwoJointsTo1PageToolStripMenuItem, "TwoJointsTo1PageToolStripMenuItem")
        '
        'OneJointTo1PageToolStripMenuItem1
        '
        Me.OneJointTo1PageToolStripMenuItem1.Name = "OneJointTo1PageToolStripMenuItem1"
        resources.ApplyResources(Me.OneJointTo1PageToolStripMenuItem1, "OneJointTo1PageToolStripMenuItem1")
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        resources.ApplyResources(Me.ExportToExcelToolStripMenuItem, "ExportToExcelToolStripMenuItem")
        '
        'ViewSourceFileToolStripMenuItem
        '
        Me.ViewSourceFileToolStripMenuItem.Name = "ViewSourceFileToolStripMenuItem"
        resources.ApplyResources(Me.ViewSourceFileToolStripMenuItem, "ViewSourceFileToolStripMenuItem")
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        resources.ApplyResources(Me.CloseToolStripMenuItem, "CloseToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ErrorDescriptionToolStripMenuItem, Me.PreferencesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'ErrorDescriptionToolStripMenuItem
        '
        Me.ErrorDescriptionToolStripMenuItem.Name = "ErrorDescriptionToolStripMenuItem"
        resources.ApplyResources(Me.ErrorDescriptionToolStripMenuItem, "ErrorDescriptionToolStripMenuItem")
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        resources.ApplyResources(Me.PreferencesToolStripMenuItem, "PreferencesToolStripMenuItem")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelreTorToolStripMenuItem, Me.CreditsToolStripMenuItem, Me.UpdateApplicationToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'TelreTorToolStripMenuItem
        '
        Me.TelreTorToolStripMenuItem.Name = "TelreTorToolStripMenuItem"
        resources.ApplyResources(Me.TelreTorToolStripMenuItem, "TelreTorToolStripMenuItem")
        '
        'CreditsToolStripMenuItem
        '
        Me.CreditsToolStripMenuItem.Name = "CreditsToolStripMenuItem"
        resources.ApplyResources(Me.CreditsToolStripMenuItem, "CreditsToolStripMenuItem")
        '
        'UpdateApplicationToolStripMenuItem
        '
        Me.UpdateApplicationToolStripMenuItem.Name = "UpdateApplicationToolStripMenuItem"
        resources.ApplyResources(Me.UpdateApplicationToolStripMenuItem, "UpdateApplicationToolStripMenuItem")
        '
        'Filter
        '
        resources.ApplyResources(Me.Filter, "Filter")
        Me.Filter.Name = "Filter"
        Me.Filter.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.UndoTxtFilter)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Filter)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'UndoTxtFilter
        '
        resources.ApplyResources(Me.UndoTxtFilter, "UndoTxtFilter")
        Me.UndoTxtFilter.Name = "UndoTxtFilter"
        Me.UndoTxtFilter.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2"), resources.GetString("ComboBox1.Items3"), resources.GetString("ComboBox1.Items4"), resources.GetString("ComboBox1.Items5"), resources.GetString("ComboBox1.Items6"), resources.GetString("ComboBox1.Items7"), resources.GetString("ComboBox1.Items8"), resources.GetString("ComboBox1.Items9"), resources.GetString("ComboBox1.Items10"), resources.GetString("ComboBox1.Items11"), resources.GetString("ComboBox1.Items12"), resources.GetString("ComboBox1.Items13"), resources.GetString("ComboBox1.Items14"), resources.GetString("ComboBox1.Items15"), resources.GetString("ComboBox1.Items16"), resources.GetString("ComboBox1.Items17"), resources.GetString("ComboBox1.Items18"), resources.GetString("ComboBox1.Items19"), resources.GetString("ComboBox1.Items20"), resources.GetString("ComboBox1.Items21"), resources.GetString("ComboBox1.Items22"), resources.GetString("ComboBox1.Items23"), resources.GetString("ComboBox1.Items24"), resources.GetString("ComboBox1.Items25"), resources.GetString("ComboBox1.Items26"), resources.GetString("ComboBox1.Items27"), resources.GetString("ComboBox1.Items28"), resources.GetString("ComboBox1.Items29")})
        Me.ComboBox1.Name = "ComboBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PipeClampedTxt)
        Me.GroupBox2.Controls.Add(Me.PipeScrapedTxt)
        Me.GroupBox2.Controls.Add(Me.WeldEnergyTxt)
        Me.GroupBox2.Controls.Add(Me.SetVoltageTxt)
        Me.GroupBox2.Controls.Add(Me.CoolTimeTxt)
        Me.GroupBox2.Controls.Add(Me.PipeClamped)
        Me.GroupBox2.Controls.Add(Me.ActualTimeTxt)
        Me.GroupBox2.Controls.Add(Me.PipeScraped)
        Me.GroupBox2.Controls.Add(Me.AmbTempTxt)
        Me.GroupBox2.Controls.Add(Me.WeldEnergy)
        Me.GroupBox2.Controls.Add(Me.WeldTimeTxt)
        Me.GroupBox2.Controls.Add(Me.SetVoltage)
        Me.GroupBox2.Controls.Add(Me.WeldDateTxt)
        Me.GroupBox2.Controls.Add(Me.CoolTime)
        Me.GroupBox2.Controls.Add(Me.WeldNumberTxt)
        Me.GroupBox2.Controls.Add(Me.ActualTime)
        Me.GroupBox2.Controls.Add(Me.AmbTemp)
        Me.GroupBox2.Controls.Add(Me.WeldTime)
        Me.GroupBox2.Controls.Add(Me.WeldDate)
        Me.GroupBox2.Controls.Add(Me.WeldNumber)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'PipeClampedTxt
        '
        resources.ApplyResources(Me.PipeClampedTxt, "PipeClampedTxt")
        Me.PipeClampedTxt.Name = "PipeClampedTxt"
        '
        'PipeScrapedTxt
        '
        resources.ApplyResources(Me.PipeScrapedTxt, "PipeScrapedTxt")
        Me.PipeScrapedTxt.Name = "PipeScrapedTxt"
        '
        'WeldEnergyTxt
        '
        resources.ApplyResources(Me.WeldEnergyTxt, "WeldEnergyTxt")
        Me.WeldEnergyTxt.Name = "WeldEnergyTxt"
        '
        'SetVoltageTxt
        '
        resources.ApplyResources(Me.SetVoltageTxt, "SetVoltageTxt")
        Me.SetVoltageTxt.Name = "SetVoltageTxt"
        '
        'CoolTimeTxt
        '
        resources.ApplyResources(Me.CoolTimeTxt, "CoolTimeTxt")
        Me.CoolTimeTxt.Name = "CoolTimeTxt"
        '
        'PipeClamped
        '
        resources.ApplyResources(Me.PipeClamped, "PipeClamped")
        Me.PipeClamped.Name = "PipeClamped"
        '
        'ActualTimeTxt
        '
        resources.ApplyResources(Me.ActualTimeTxt, "ActualTimeTxt")
        Me.ActualTimeTxt.Name = "ActualTimeTxt"
        '
        'PipeScraped
        '
        resources.ApplyResources(Me.PipeScraped, "PipeScraped")
        Me.PipeScraped.Name = "PipeScraped"
        '
        'AmbTempTxt
        '
        resources.ApplyResources(Me.AmbTempTxt, "AmbTempTxt")
        Me.AmbTempTxt.Name = "AmbTempTxt"
        '
        'WeldEnergy
        '
        resources.ApplyResources(Me.WeldEnergy, "WeldEnergy")
        Me.WeldEnergy.Name = "WeldEnergy"
        '
        'WeldTimeTxt
        '
        resources.ApplyResources(Me.WeldTimeTxt, "WeldTimeTxt")
        Me.WeldTimeTxt.Name = "WeldTimeTxt"
        '
        'SetVoltage
        '
        resources.ApplyResources(Me.SetVoltage, "SetVoltage")
        Me.SetVoltage.Name = "SetVoltage"
        '
        'WeldDateTxt
        '
        resources.ApplyResources(Me.WeldDateTxt, "WeldDateTxt")
        Me.WeldDateTxt.Name = "WeldDateTxt"
        '
        'CoolTime
        '
        resources.ApplyResources(Me.CoolTime, "CoolTime")
        Me.CoolTime.Name = "CoolTime"
        '
        'WeldNumberTxt
        '
        resources.ApplyResources(Me.WeldNumberTxt, "WeldNumberTxt")
        Me.WeldNumberTxt.Name = "WeldNumberTxt"
        '
        'ActualTime
        '
        resources.ApplyResources(Me.ActualTime, "ActualTime")
        Me.ActualTime.Name = "ActualTime"
        '
        'AmbTemp
        '
        resources.ApplyResources(Me.AmbTemp, "AmbTemp")
        Me.AmbTemp.Name = "AmbTemp"
        '
        'WeldTime
        '
        resources.ApplyResources(Me.WeldTime, "WeldTime")
        Me.WeldTime.Name = "WeldTime"
        '
        'WeldDate
        '
        resources.ApplyResources(Me.WeldDate, "WeldDate")
        Me.WeldDate.Name = "WeldDate"
        '
        'WeldNumber
        '
        resources.ApplyResources(Me.WeldNumber, "WeldNumber")
        Me.WeldNumber.Name = "WeldNumber"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.WeldingBarcodeTxt)
        Me.GroupBox3.Controls.Add(Me.FittingManuTxt)
        Me.GroupBox3.Controls.Add(Me.FittingResistanceTxt)
        Me.GroupBox3.Controls.Add(Me.ExpectedTimeTxt)
        Me.GroupBox3.Controls.Add(Me.FittingDiameterTxt)
        Me.GroupBox3.Controls.Add(Me.FittingTypeTxt)
        Me.GroupBox3.Controls.Add(Me.WeldingBarcode)
        Me.GroupBox3.Controls.Add(Me.FittingManu)
        Me.GroupBox3.Controls.Add(Me.FittingResistance)
        Me.GroupBox3.Controls.Add(Me.ExpectedTime)
        Me.GroupBox3.Controls.Add(Me.FittingDiameter)
        Me.GroupBox3.Controls.Add(Me.FittingType)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'WeldingBarcodeTxt
        '
        resources.ApplyResources(Me.WeldingBarcodeTxt, "WeldingBarcodeTxt")
        Me.WeldingBarcodeTxt.Name = "WeldingBarcodeTxt"
        '
        'FittingManuTxt
        '
        resources.ApplyResources(Me.FittingManuTxt, "FittingManuTxt")
        Me.FittingManuTxt.Name = "FittingManuTxt"
        '
        'FittingResistanceTxt
        '
        resources.ApplyResources(Me.FittingResistanceTxt, "FittingResistanceTxt")
        Me.FittingResistanceTxt.Name = "FittingResistanceTxt"
        '
        'ExpectedTimeTxt
        '
        resources.ApplyResources(Me.ExpectedTimeTxt, "ExpectedTimeTxt")
        Me.ExpectedTimeTxt.Name = "ExpectedTimeTxt"
        '
        'FittingDiameterTxt
        '
        resources.ApplyResources(Me.FittingDiameterTxt, "FittingDiameterTxt")
        Me.FittingDiameterTxt.Name = "FittingDiameterTxt"
        '
        'FittingTypeTxt
        '
        resources.ApplyResources(Me.FittingTypeTxt, "FittingTypeTxt")
        Me.FittingTypeTxt.Name = "FittingTypeTxt"
        '
        'WeldingBarcode
        '
        resources.ApplyResources(Me.WeldingBarcode, "WeldingBarcode")
        Me.WeldingBarcode.Name = "WeldingBarcode"
        '
        'FittingManu
        '
        resources.ApplyResources(Me.FittingManu, "FittingManu")
        Me.FittingManu.Name = "FittingManu"
        '
        'FittingResistance
        '
        resources.ApplyResources(Me.FittingResistance, "FittingResistance")
        Me.FittingResistance.Name = "FittingResistance"
        '
        'ExpectedTime
        '
        resources.ApplyResources(Me.ExpectedTime, "ExpectedTime")
        Me.ExpectedTime.Name = "ExpectedTime"
        '
        'FittingDiameter
        '
        resources.ApplyResources(Me.FittingDiameter, "FittingDiameter")
        Me.FittingDiameter.Name = "FittingDiameter"
        '
        'FittingType
        '
        resources.ApplyResources(Me.FittingType, "FittingType")
        Me.FittingType.Name = "FittingType"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BadWeldCountTxt)
        Me.GroupBox5.Controls.Add(Me.ErrorDesc)
        Me.GroupBox5.Controls.Add(Me.GoodWeldCountTxt)
        Me.GroupBox5.Controls.Add(Me.ErrorCodeTxt)
        Me.GroupBox5.Controls.Add(Me.BadWeldCount)
        Me.GroupBox5.Controls.Add(Me.PictureBox2)
        Me.GroupBox5.Controls.Add(Me.GoodWeldCount)
        Me.GroupBox5.Controls.Add(Me.ErrorCode)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'BadWeldCountTxt
        '
        resources.ApplyResources(Me.BadWeldCountTxt, "BadWeldCountTxt")
        Me.BadWeldCountTxt.Name = "BadWeldCountTxt"
        '
        'ErrorDesc
        '
        resources.ApplyResources(Me.ErrorDesc, "ErrorDesc")
        Me.ErrorDesc.Name = "ErrorDesc"
        '
        'GoodWeldCountTxt
        '
        resources.ApplyResources(Me.GoodWeldCountTxt, "GoodWeldCountTxt")
        Me.GoodWeldCountTxt.Name = "GoodWeldCountTxt"
        '
        'ErrorCodeTxt
        '
        resources.ApplyResources(Me.ErrorCodeTxt, "ErrorCodeTxt")
        Me.ErrorCodeTxt.Name = "ErrorCodeTxt"
        '
        'BadWeldCount
        '
        resources.ApplyResources(Me.BadWeldCount, "BadWeldCount")
        Me.BadWeldCount.Name = "BadWeldCount"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'GoodWeldCount
        '
        resources.ApplyResources(Me.GoodWeldCount, "GoodWeldCount")
        Me.GoodWeldCount.Name = "GoodWeldCount"
        '
        'ErrorCode
        '
        resources.ApplyResources(Me.ErrorCode, "ErrorCode")
        Me.ErrorCode.Name = "ErrorCode"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        '
        'OpName
        '
        resources.ApplyResources(Me.OpName, "OpName")
        Me.OpName.Name = "OpName"
        '
        'OpNumber
        '
        resources.ApplyResources(Me.OpNumber, "OpNumber")
        Me.OpNumber.Name = "OpNumber"
        '
        'JobReference
        '
        resources.ApplyResources(Me.JobReference, "JobReference")
        Me.JobReference.Name = "JobReference"
        '
        'SerialNo
        '
        resources.ApplyResources(Me.SerialNo, "SerialNo")
        Me.SerialNo.Name = "SerialNo"
        '
        'JobLocation
        '
        resources.ApplyResources(Me.JobLocation, "JobLocation")
        Me.JobLocation.Name = "JobLocation"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.SerialNoTxt)
        Me.GroupBox4.Controls.Add(Me.JobReferenceTxt)
        Me.GroupBox4.Controls.Add(Me.OpNumberTxt)
        Me.GroupBox4.Controls.Add(Me.JobLocation)
        Me.GroupBox4.Controls.Add(Me.OpNameTxt)
        Me.GroupBox4.Controls.Add(Me.SerialNo)
        Me.GroupBox4.Controls.Add(Me.LinkLabel1)
        Me.GroupBox4.Controls.Add(Me.JobReference)
        Me.GroupBox4.Controls.Add(Me.OpNumber)
        Me.GroupBox4.Controls.Add(Me.OpName)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'SerialNoTxt
        '
        resources.ApplyResources(Me.SerialNoTxt, "SerialNoTxt")
        Me.SerialNoTxt.Name = "SerialNoTxt"
        '
        'JobReferenceTxt
        '
        resources.ApplyResources(Me.JobReferenceTxt, "JobReferenceTxt")
        Me.JobReferenceTxt.Name = "JobReferenceTxt"
        '
        'OpNumberTxt
        '
        resources.ApplyResources(Me.OpNumberTxt, "OpNumberTxt")
        Me.OpNumberTxt.Name = "OpNumberTxt"
        '
        'OpNameTxt
        '
        resources.ApplyResources(Me.OpNameTxt, "OpNameTxt")
        Me.OpNameTxt.Name = "OpNameTxt"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.UndoDateFilter)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.DateFilter)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'UndoDateFilter
        '
        resources.ApplyResources(Me.UndoDateFilter, "UndoDateFilter")
        Me.UndoDateFilter.Name = "UndoDateFilter"
        Me.UndoDateFilter.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'DateFilter
        '
        resources.ApplyResources(Me.DateFilter, "DateFilter")
        Me.DateFilter.Name = "DateFilter"
        Me.DateFilter.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        resources.ApplyResources(Me.Chart1, "Chart1")
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series1.CustomProperties = "PieDrawingStyle=SoftEdge, CollectedColor=White"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        '
        'Chart2
        '
        Me.Chart2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea2.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Gray
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Legend2.Enabled = False
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        resources.ApplyResources(Me.Chart2, "Chart2")
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Series2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.916231!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series2.IsXValueIndexed = True
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Series2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Bright
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.Chart2.Series.Add(Series2)
        '
        'GroupBox7
        '
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Chart1)
        Me.GroupBox7.Controls.Add(Me.Chart2)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.Name = "DataGridView2"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Name = "Panel1"
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
