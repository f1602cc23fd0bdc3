Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DeleteSite = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RBsitemapHybrid = New System.Windows.Forms.RadioButton()
        Me.RBsitemapSat = New System.Windows.Forms.RadioButton()
        Me.RBsitemapRoadmap = New System.Windows.Forms.RadioButton()
        Me.RBsitemapTerrian = New System.Windows.Forms.RadioButton()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.SiteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SiteName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LatDeg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LatMin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LatSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NorS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LonDeg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LonMin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LonSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EorW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dlat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dlon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TowerHeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AMSL_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Print2 = New System.Windows.Forms.Button()
        Me.Map = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.Delete = New System.Windows.Forms.Button()
        Me.Update = New System.Windows.Forms.Button()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.SEL = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SiteIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SiteAName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RCA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SiteidB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SiteBName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RCB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Manufacture = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TXFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RXFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TXChannel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RXChannel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bandwidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModulationType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DuplexSpacing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceiverSensitivity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FadeMargin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PolH = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PolV = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ATPC = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TargetRSL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioATXpower = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioAAntGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioAAntType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioAAntSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioACableLoss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioBTXPower = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioBAntGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioBAntType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioBAntSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioBCableLoss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CB2Path = New System.Windows.Forms.CheckBox()
        Me.CB2Fresnel60 = New System.Windows.Forms.CheckBox()
        Me.CB2Fresnel = New System.Windows.Forms.CheckBox()
        Me.CB2TerrainError = New System.Windows.Forms.CheckBox()
        Me.CB2EarthCurve = New System.Windows.Forms.CheckBox()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CBfresnelzone60 = New System.Windows.Forms.CheckBox()
        Me.CBPathProfile = New System.Windows.Forms.CheckBox()
        Me.CBTerrainError = New System.Windows.Forms.CheckBox()
        Me.CBFresnelZone = New System.Windows.Forms.CheckBox()
        Me.CBEarthCurve = New System.Windows.Forms.CheckBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Print1 = New System.Windows.Forms.Button()
        Me.AddPath = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SiteFreq1 = New System.Windows.Forms.TextBox()
        Me.RXThreshold = New System.Windows.Forms.TextBox()
        Me.LinkMargin = New System.Windows.Forms.TextBox()
        Me.unfadedRXLevel = New System.Windows.Forms.TextBox()
        Me.MaxGroundCurve = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.FresnelZone = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.site2dt = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.site1dt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.AZMBtoA = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.AZMAtoB = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.pathlength = New System.Windows.Forms.TextBox()
        Me.pathloss = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Site2EorW = New System.Windows.Forms.ComboBox()
        Me.Site2NorS = New System.Windows.Forms.ComboBox()
        Me.SiteBAddtoDatabase = New System.Windows.Forms.Button()
        Me.site2AMSL = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.site2ge = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.SiteBupdate = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.site2TH = New System.Windows.Forms.TextBox()
        Me.lon2dec = New System.Windows.Forms.TextBox()
        Me.lat2dec = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lon2sec = New System.Windows.Forms.TextBox()
        Me.lon2min = New System.Windows.Forms.TextBox()
        Me.lon2deg = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lat2sec = New System.Windows.Forms.TextBox()
        Me.lat2min = New System.Windows.Forms.TextBox()
        Me.lat2deg = New System.Windows.Forms.TextBox()
        Me.sitename2 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AEquimentbutton = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Site1EorW = New System.Windows.Forms.ComboBox()
        Me.Site1NorS = New System.Windows.Forms.ComboBox()
        Me.SiteAaddtodatabase = New System.Windows.Forms.Button()
        Me.site1AMSL = New System.Windows.Forms.TextBox()
        Me.AMSL = New System.Windows.Forms.Label()
        Me.site1ge = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.SiteAupdate = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.site1TH = New System.Windows.Forms.TextBox()
        Me.lon1dec = New System.Windows.Forms.TextBox()
        Me.lat1dec = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lon1sec = New System.Windows.Forms.TextBox()
        Me.lon1min = New System.Windows.Forms.TextBox()
        Me.lon1deg = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lat1sec = New System.Windows.Forms.TextBox()
        Me.Lat1Min = New System.Windows.Forms.TextBox()
        Me.Lat1deg = New System.Windows.Forms.TextBox()
        Me.Sitename1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.A_ANT_RC = New System.Windows.Forms.TextBox()
        Me.B_ANT_RC = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1902, 28)
        Me.MenuStrip1.TabIndex = 31
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.toolStripSeparator1, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(164, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(164, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(164, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(167, 24)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.toolStripSeparator3, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.toolStripSeparator4, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(47, 24)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(165, 24)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(165, 24)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(162, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(165, 24)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(165, 24)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(165, 24)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(162, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(165, 24)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(147, 24)
        Me.CustomizeToolStripMenuItem.Text = "&Customize"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(147, 24)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(53, 24)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(136, 24)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(136, 24)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(136, 24)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(133, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(136, 24)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightGray
        Me.TabPage4.Controls.Add(Me.DeleteSite)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.TabPage4.Controls.Add(Me.DataGridView3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1894, 978)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Site Database"
        '
        'DeleteSite
        '
        Me.DeleteSite.Location = New System.Drawing.Point(1239, 735)
        Me.DeleteSite.Name = "DeleteSite"
        Me.DeleteSite.Size = New System.Drawing.Size(126, 23)
        Me.DeleteSite.TabIndex = 14
        Me.DeleteSite.Text = "Delete Site"
        Me.DeleteSite.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RBsitemapHybrid)
        Me.Panel2.Controls.Add(Me.RBsitemapSat)
        Me.Panel2.Controls.Add(Me.RBsitemapRoadmap)
        Me.Panel2.Controls.Add(Me.RBsitemapTerrian)
        Me.Panel2.Location = New System.Drawing.Point(1239, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(647, 58)
        Me.Panel2.TabIndex = 13
        '
        'RBsitemapHybrid
        '
        Me.RBsitemapHybrid.AutoSize = True
        Me.RBsitemapHybrid.Location = New System.Drawing.Point(100, 19)
        Me.RBsitemapHybrid.Name = "RBsitemapHybrid"
        Me.RBsitemapHybrid.Size = New System.Drawing.Size(70, 21)
        Me.RBsitemapHybrid.TabIndex = 15
        Me.RBsitemapHybrid.Text = "Hybrid"
        Me.RBsitemapHybrid.UseVisualStyleBackColor = True
        '
        'RBsitemapSat
        '
        Me.RBsitemapSat.AutoSize = True
        Me.RBsitemapSat.Checked = True
        Me.RBsitemapSat.Location = New System.Drawing.Point(15, 19)
        Me.RBsitemapSat.Name = "RBsitemapSat"
        Me.RBsitemapSat.Size = New System.Drawing.Size(79, 21)
        Me.RBsitemapSat.TabIndex = 14
        Me.RBsitemapSat.TabStop = True
        Me.RBsitemapSat.Text = "Satellite"
        Me.RBsitemapSat.UseVisualStyleBackColor = True
        '
        'RBsitemapRoadmap
        '
        Me.RBsitemapRoadmap.AutoSize = True
        Me.RBsitemapRoadmap.Location = New System.Drawing.Point(293, 19)
        Me.RBsitemapRoadmap.Name = "RBsitemapRoadmap"
        Me.RBsitemapRoadmap.Size = New System.Drawing.Size(94, 21)
        Me.RBsitemapRoadmap.TabIndex = 13
        Me.RBsitemapRoadmap.Text = "Road Map"
        Me.RBsitemapRoadmap.UseVisualStyleBackColor = True
        '
        'RBsitemapTerrian
        '
        Me.RBsitemapTerrian.AutoSize = True
        Me.RBsitemapTerrian.Location = New System.Drawing.Point(176, 19)
        Me.RBsitemapTerrian.Name = "RBsitemapTerrian"
        Me.RBsitemapTerrian.Size = New System.Drawing.Size(111, 21)
        Me.RBsitemapTerrian.TabIndex = 12
        Me.RBsitemapTerrian.Text = "Terrain Type"
        Me.RBsitemapTerrian.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.modernmap_med
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(1239, 67)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(640, 640)
        Me.PictureBox4.TabIndex = 9
        Me.PictureBox4.TabStop = False
        '
        'DataGridView3
        '
        Me.DataGridView3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SiteID, Me.SiteName, Me.LatDeg, Me.LatMin, Me.LatSec, Me.NorS, Me.LonDeg, Me.LonMin, Me.LonSec, Me.EorW, Me.Dlat, Me.Dlon, Me.TowerHeight, Me.GE, Me.AMSL_})
        Me.DataGridView3.Location = New System.Drawing.Point(-4, 3)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowTemplate.Height = 24
        Me.DataGridView3.Size = New System.Drawing.Size(1237, 979)
        Me.DataGridView3.TabIndex = 0
        '
        'SiteID
        '
        Me.SiteID.HeaderText = "SiteID"
        Me.SiteID.Name = "SiteID"
        Me.SiteID.Width = 50
        '
        'SiteName
        '
        Me.SiteName.HeaderText = "SiteName"
        Me.SiteName.Name = "SiteName"
        Me.SiteName.Width = 200
        '
        'LatDeg
        '
        Me.LatDeg.HeaderText = "LatDeg"
        Me.LatDeg.Name = "LatDeg"
        Me.LatDeg.Width = 60
        '
        'LatMin
        '
        Me.LatMin.HeaderText = "LatMin"
        Me.LatMin.Name = "LatMin"
        Me.LatMin.Width = 60
        '
        'LatSec
        '
        Me.LatSec.HeaderText = "LatSec"
        Me.LatSec.Name = "LatSec"
        Me.LatSec.Width = 60
        '
        'NorS
        '
        Me.NorS.HeaderText = "NorS"
        Me.NorS.Name = "NorS"
        Me.NorS.Width = 50
        '
        'LonDeg
        '
        Me.LonDeg.HeaderText = "LonDeg"
        Me.LonDeg.Name = "LonDeg"
        Me.LonDeg.Width = 60
        '
        'LonMin
        '
        Me.LonMin.HeaderText = "LonMin"
        Me.LonMin.Name = "LonMin"
        Me.LonMin.Width = 60
        '
        'LonSec
        '
        Me.LonSec.HeaderText = "LonSec"
        Me.LonSec.Name = "LonSec"
        Me.LonSec.Width = 60
        '
        'EorW
        '
        Me.EorW.HeaderText = "EorW"
        Me.EorW.Name = "EorW"
        Me.EorW.Width = 50
        '
        'Dlat
        '
        Me.Dlat.HeaderText = "Dlat"
        Me.Dlat.Name = "Dlat"
        '
        'Dlon
        '
        Me.Dlon.HeaderText = "Dlon"
        Me.Dlon.Name = "Dlon"
        '
        'TowerHeight
        '
        Me.TowerHeight.HeaderText = "Tower Height"
        Me.TowerHeight.Name = "TowerHeight"
        '
        'GE
        '
        Me.GE.HeaderText = "GE"
        Me.GE.Name = "GE"
        Me.GE.Width = 50
        '
        'AMSL_
        '
        Me.AMSL_.HeaderText = "AMSL"
        Me.AMSL_.Name = "AMSL_"
        Me.AMSL_.Width = 60
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1894, 978)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Path Database"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Print2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Map)
        Me.SplitContainer2.Panel1.Controls.Add(Me.OK)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Delete)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Update)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.DataGridView4)
        Me.SplitContainer2.Size = New System.Drawing.Size(1894, 978)
        Me.SplitContainer2.SplitterDistance = 67
        Me.SplitContainer2.TabIndex = 1
        '
        'Print2
        '
        Me.Print2.Location = New System.Drawing.Point(524, 15)
        Me.Print2.Name = "Print2"
        Me.Print2.Size = New System.Drawing.Size(155, 34)
        Me.Print2.TabIndex = 4
        Me.Print2.Text = "Print Path Details"
        Me.Print2.UseVisualStyleBackColor = True
        '
        'Map
        '
        Me.Map.Location = New System.Drawing.Point(395, 15)
        Me.Map.Name = "Map"
        Me.Map.Size = New System.Drawing.Size(123, 34)
        Me.Map.TabIndex = 3
        Me.Map.Text = "Map"
        Me.Map.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(8, 15)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(123, 34)
        Me.OK.TabIndex = 2
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Delete
        '
        Me.Delete.Location = New System.Drawing.Point(266, 15)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(123, 34)
        Me.Delete.TabIndex = 1
        Me.Delete.Text = "Delete"
        Me.Delete.UseVisualStyleBackColor = True
        '
        'Update
        '
        Me.Update.Location = New System.Drawing.Point(137, 15)
        Me.Update.Name = "Update"
        Me.Update.Size = New System.Drawing.Size(123, 34)
        Me.Update.TabIndex = 0
        Me.Update.Text = "Update"
        Me.Update.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SEL, Me.Column33, Me.SiteIDA, Me.SiteAName, Me.RCA, Me.SiteidB, Me.SiteBName, Me.RCB, Me.RadioType, Me.Manufacture, Me.Model, Me.TXFreq, Me.RXFreq, Me.TXChannel, Me.RXChannel, Me.Bandwidth, Me.ModulationType, Me.DuplexSpacing, Me.ReceiverSensitivity, Me.FadeMargin, Me.PolH, Me.PolV, Me.ATPC, Me.TargetRSL, Me.RadioATXpower, Me.RadioAAntGain, Me.RadioAAntType, Me.RadioAAntSize, Me.RadioACableLoss, Me.RadioBTXPower, Me.RadioBAntGain, Me.RadioBAntType, Me.RadioBAntSize, Me.RadioBCableLoss})
        Me.DataGridView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView4.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowTemplate.Height = 24
        Me.DataGridView4.Size = New System.Drawing.Size(1894, 907)
        Me.DataGridView4.TabIndex = 0
        '
        'SEL
        '
        Me.SEL.HeaderText = " Select"
        Me.SEL.Name = "SEL"
        Me.SEL.Visible = False
        Me.SEL.Width = 50
        '
        'Column33
        '
        Me.Column33.HeaderText = "Map"
        Me.Column33.Name = "Column33"
        Me.Column33.Width = 40
        '
        'SiteIDA
        '
        Me.SiteIDA.HeaderText = "Site ID A"
        Me.SiteIDA.Name = "SiteIDA"
        Me.SiteIDA.ReadOnly = True
        '
        'SiteAName
        '
        Me.SiteAName.HeaderText = "Site A Name"
        Me.SiteAName.Name = "SiteAName"
        Me.SiteAName.ReadOnly = True
        Me.SiteAName.Width = 250
        '
        'RCA
        '
        Me.RCA.HeaderText = "RC A"
        Me.RCA.Name = "RCA"
        Me.RCA.Width = 50
        '
        'SiteidB
        '
        Me.SiteidB.HeaderText = "Site ID B"
        Me.SiteidB.Name = "SiteidB"
        Me.SiteidB.ReadOnly = True
        '
        'SiteBName
        '
        Me.SiteBName.HeaderText = "Site Name B"
        Me.SiteBName.Name = "SiteBName"
        Me.SiteBName.ReadOnly = True
        Me.SiteBName.Width = 250
        '
        'RCB
        '
        Me.RCB.HeaderText = "RC B"
        Me.RCB.Name = "RCB"
        Me.RCB.Width = 50
        '
        'RadioType
        '
        Me.RadioType.HeaderText = "Radio Type "
        Me.RadioType.Name = "RadioType"
        '
        'Manufacture
        '
        Me.Manufacture.HeaderText = "Manufacture"
        Me.Manufacture.Name = "Manufacture"
        '
        'Model
        '
        Me.Model.HeaderText = "Model"
        Me.Model.Name = "Model"
        '
        'TXFreq
        '
        Me.TXFreq.HeaderText = "TX Freq"
        Me.TXFreq.Name = "TXFreq"
        Me.TXFreq.Width = 60
        '
        'RXFreq
        '
        Me.RXFreq.HeaderText = "RX Freq"
        Me.RXFreq.Name = "RXFreq"
        Me.RXFreq.Width = 60
        '
        'TXChannel
        '
        Me.TXChannel.HeaderText = "TX Channel"
        Me.TXChannel.Name = "TXChannel"
        Me.TXChannel.Width = 70
        '
        'RXChannel
        '
        Me.RXChannel.HeaderText = "RX Channel"
        Me.RXChannel.Name = "RXChannel"
        Me.RXChannel.Width = 70
        '
        'Bandwidth
        '
        Me.Bandwidth.HeaderText = "Bandwidth"
        Me.Bandwidth.Name = "Bandwidth"
        Me.Bandwidth.Width = 80
        '
        'ModulationType
        '
        Me.ModulationType.HeaderText = "Modulation Type"
        Me.ModulationType.Name = "ModulationType"
        '
        'DuplexSpacing
        '
        Me.DuplexSpacing.HeaderText = "Duplex Spacing "
        Me.DuplexSpacing.Name = "DuplexSpacing"
        '
        'ReceiverSensitivity
        '
        Me.ReceiverSensitivity.HeaderText = "Receiver Sensitivity"
        Me.ReceiverSensitivity.Name = "ReceiverSensitivity"
        '
        'FadeMargin
        '
        Me.FadeMargin.HeaderText = "Fade Margin"
        Me.FadeMargin.Name = "FadeMargin"
        '
        'PolH
        '
        Me.PolH.HeaderText = "Polarization H:"
        Me.PolH.Name = "PolH"
        Me.PolH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PolH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'PolV
        '
        Me.PolV.HeaderText = "Polarization V:"
        Me.PolV.Name = "PolV"
        '
        'ATPC
        '
        Me.ATPC.HeaderText = "ATPC"
        Me.ATPC.Name = "ATPC"
        '
        'TargetRSL
        '
        Me.TargetRSL.HeaderText = "Target RSL"
        Me.TargetRSL.Name = "TargetRSL"
        '
        'RadioATXpower
        '
        Me.RadioATXpower.HeaderText = "Radio A TX Power"
        Me.RadioATXpower.Name = "RadioATXpower"
        '
        'RadioAAntGain
        '
        Me.RadioAAntGain.HeaderText = "Radio A Ant Gain"
        Me.RadioAAntGain.Name = "RadioAAntGain"
        '
        'RadioAAntType
        '
        Me.RadioAAntType.HeaderText = "Radio A Ant Type"
        Me.RadioAAntType.Name = "RadioAAntType"
        '
        'RadioAAntSize
        '
        Me.RadioAAntSize.HeaderText = "Radio A Ant Size"
        Me.RadioAAntSize.Name = "RadioAAntSize"
        '
        'RadioACableLoss
        '
        Me.RadioACableLoss.HeaderText = "Radio A Cable Loss"
        Me.RadioACableLoss.Name = "RadioACableLoss"
        '
        'RadioBTXPower
        '
        Me.RadioBTXPower.HeaderText = "Radio B TX Power"
        Me.RadioBTXPower.Name = "RadioBTXPower"
        '
        'RadioBAntGain
        '
        Me.RadioBAntGain.HeaderText = "Radio B Ant Gain"
        Me.RadioBAntGain.Name = "RadioBAntGain"
        '
        'RadioBAntType
        '
        Me.RadioBAntType.HeaderText = "Radio B Ant Type"
        Me.RadioBAntType.Name = "RadioBAntType"
        '
        'RadioBAntSize
        '
        Me.RadioBAntSize.HeaderText = "Radio B Ant Size"
        Me.RadioBAntSize.Name = "RadioBAntSize"
        '
        'RadioBCableLoss
        '
        Me.RadioBCableLoss.HeaderText = "Radio B Cable Loss"
        Me.RadioBCableLoss.Name = "RadioBCableLoss"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CB2Path)
        Me.TabPage2.Controls.Add(Me.CB2Fresnel60)
        Me.TabPage2.Controls.Add(Me.CB2Fresnel)
        Me.TabPage2.Controls.Add(Me.CB2TerrainError)
        Me.TabPage2.Controls.Add(Me.CB2EarthCurve)
        Me.TabPage2.Controls.Add(Me.Chart2)
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1894, 978)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Path Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CB2Path
        '
        Me.CB2Path.AutoSize = True
        Me.CB2Path.Checked = True
        Me.CB2Path.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB2Path.Location = New System.Drawing.Point(1785, 568)
        Me.CB2Path.Name = "CB2Path"
        Me.CB2Path.Size = New System.Drawing.Size(103, 21)
        Me.CB2Path.TabIndex = 31
        Me.CB2Path.Text = "Path Profile"
        Me.CB2Path.UseVisualStyleBackColor = True
        '
        'CB2Fresnel60
        '
        Me.CB2Fresnel60.AutoSize = True
        Me.CB2Fresnel60.Location = New System.Drawing.Point(1629, 568)
        Me.CB2Fresnel60.Name = "CB2Fresnel60"
        Me.CB2Fresnel60.Size = New System.Drawing.Size(150, 21)
        Me.CB2Fresnel60.TabIndex = 30
        Me.CB2Fresnel60.Text = "Fresnel Zone 60 %"
        Me.CB2Fresnel60.UseVisualStyleBackColor = True
        '
        'CB2Fresnel
        '
        Me.CB2Fresnel.AutoSize = True
        Me.CB2Fresnel.Location = New System.Drawing.Point(1509, 568)
        Me.CB2Fresnel.Name = "CB2Fresnel"
        Me.CB2Fresnel.Size = New System.Drawing.Size(114, 21)
        Me.CB2Fresnel.TabIndex = 29
        Me.CB2Fresnel.Text = "Fresnel Zone"
        Me.CB2Fresnel.UseVisualStyleBackColor = True
        '
        'CB2TerrainError
        '
        Me.CB2TerrainError.AutoSize = True
        Me.CB2TerrainError.Location = New System.Drawing.Point(1322, 568)
        Me.CB2TerrainError.Name = "CB2TerrainError"
        Me.CB2TerrainError.Size = New System.Drawing.Size(181, 21)
        Me.CB2TerrainError.TabIndex = 28
        Me.CB2TerrainError.Text = "Terrain resolution error "
        Me.CB2TerrainError.UseVisualStyleBackColor = True
        '
        'CB2EarthCurve
        '
        Me.CB2EarthCurve.AutoSize = True
        Me.CB2EarthCurve.Location = New System.Drawing.Point(1056, 568)
        Me.CB2EarthCurve.Name = "CB2EarthCurve"
        Me.CB2EarthCurve.Size = New System.Drawing.Size(260, 21)
        Me.CB2EarthCurve.TabIndex = 27
        Me.CB2EarthCurve.Text = "Correction for Curvature of the Earth"
        Me.CB2EarthCurve.UseVisualStyleBackColor = True
        '
        'Chart2
        '
        Me.Chart2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chart2.BackColor = System.Drawing.Color.LightGray
        Me.Chart2.BorderlineColor = System.Drawing.Color.Black
        Me.Chart2.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Legend2.AutoFitMinFontSize = 10
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(8, 546)
        Me.Chart2.Name = "Chart2"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series8.ChartArea = "ChartArea1"
        Series8.Legend = "Legend1"
        Series8.Name = "Series2"
        Series9.ChartArea = "ChartArea1"
        Series9.Legend = "Legend1"
        Series9.Name = "Series3"
        Series10.ChartArea = "ChartArea1"
        Series10.Legend = "Legend1"
        Series10.Name = "Series4"
        Series11.ChartArea = "ChartArea1"
        Series11.Legend = "Legend1"
        Series11.Name = "Series5"
        Series12.ChartArea = "ChartArea1"
        Series12.Legend = "Legend1"
        Series12.Name = "Series6"
        Me.Chart2.Series.Add(Series1)
        Me.Chart2.Series.Add(Series8)
        Me.Chart2.Series.Add(Series9)
        Me.Chart2.Series.Add(Series10)
        Me.Chart2.Series.Add(Series11)
        Me.Chart2.Series.Add(Series12)
        Me.Chart2.Size = New System.Drawing.Size(1886, 429)
        Me.Chart2.TabIndex = 16
        Me.Chart2.Text = "Chart2"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(636, 540)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Distance From Site Meters"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Latitude"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Longitude"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Ground Elevation "
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "Warning Type"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 210
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.modernmap_med
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Location = New System.Drawing.Point(642, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(640, 540)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.modernmap_med
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Location = New System.Drawing.Point(1288, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(640, 540)
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1894, 978)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main Window"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.LightGray
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label50)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CBfresnelzone60)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CBPathProfile)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CBTerrainError)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CBFresnelZone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CBEarthCurve)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Chart1)
        Me.SplitContainer1.Panel1.Text = "QRibbonCaption1"
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Print1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AddPath)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label34)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label31)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label30)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1888, 972)
        Me.SplitContainer1.SplitterDistance = 408
        Me.SplitContainer1.TabIndex = 8
        '
        'Label50
        '
        Me.Label50.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(896, 385)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(125, 17)
        Me.Label50.TabIndex = 34
        Me.Label50.Text = "Distance in Meters"
        '
        'CBfresnelzone60
        '
        Me.CBfresnelzone60.AutoSize = True
        Me.CBfresnelzone60.Location = New System.Drawing.Point(1624, 15)
        Me.CBfresnelzone60.Name = "CBfresnelzone60"
        Me.CBfresnelzone60.Size = New System.Drawing.Size(150, 21)
        Me.CBfresnelzone60.TabIndex = 29
        Me.CBfresnelzone60.Text = "Fresnel Zone 60 %"
        Me.CBfresnelzone60.UseVisualStyleBackColor = True
        '
        'CBPathProfile
        '
        Me.CBPathProfile.AutoSize = True
        Me.CBPathProfile.Checked = True
        Me.CBPathProfile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBPathProfile.Location = New System.Drawing.Point(1780, 15)
        Me.CBPathProfile.Name = "CBPathProfile"
        Me.CBPathProfile.Size = New System.Drawing.Size(103, 21)
        Me.CBPathProfile.TabIndex = 28
        Me.CBPathProfile.Text = "Path Profile"
        Me.CBPathProfile.UseVisualStyleBackColor = True
        '
        'CBTerrainError
        '
        Me.CBTerrainError.AutoSize = True
        Me.CBTerrainError.Location = New System.Drawing.Point(1317, 15)
        Me.CBTerrainError.Name = "CBTerrainError"
        Me.CBTerrainError.Size = New System.Drawing.Size(181, 21)
        Me.CBTerrainError.TabIndex = 25
        Me.CBTerrainError.Text = "Terrain resolution error "
        Me.CBTerrainError.UseVisualStyleBackColor = True
        '
        'CBFresnelZone
        '
        Me.CBFresnelZone.AutoSize = True
        Me.CBFresnelZone.Location = New System.Drawing.Point(1504, 15)
        Me.CBFresnelZone.Name = "CBFresnelZone"
        Me.CBFresnelZone.Size = New System.Drawing.Size(114, 21)
        Me.CBFresnelZone.TabIndex = 27
        Me.CBFresnelZone.Text = "Fresnel Zone"
        Me.CBFresnelZone.UseVisualStyleBackColor = True
        '
        'CBEarthCurve
        '
        Me.CBEarthCurve.AutoSize = True
        Me.CBEarthCurve.Location = New System.Drawing.Point(1051, 15)
        Me.CBEarthCurve.Name = "CBEarthCurve"
        Me.CBEarthCurve.Size = New System.Drawing.Size(260, 21)
        Me.CBEarthCurve.TabIndex = 26
        Me.CBEarthCurve.Text = "Correction for Curvature of the Earth"
        Me.CBEarthCurve.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.LightGray
        Me.Chart1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Chart1.BorderlineColor = System.Drawing.Color.Black
        Me.Chart1.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.AutoFitMinFontSize = 10
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series2"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series3"
        Series5.ChartArea = "ChartArea1"
        Series5.Legend = "Legend1"
        Series5.Name = "Series4"
        Series6.ChartArea = "ChartArea1"
        Series6.Legend = "Legend1"
        Series6.Name = "Series5"
        Series7.ChartArea = "ChartArea1"
        Series7.Legend = "Legend1"
        Series7.Name = "Series6"
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Series.Add(Series4)
        Me.Chart1.Series.Add(Series5)
        Me.Chart1.Series.Add(Series6)
        Me.Chart1.Series.Add(Series7)
        Me.Chart1.Size = New System.Drawing.Size(1888, 408)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'Print1
        '
        Me.Print1.Location = New System.Drawing.Point(1085, 250)
        Me.Print1.Name = "Print1"
        Me.Print1.Size = New System.Drawing.Size(155, 35)
        Me.Print1.TabIndex = 34
        Me.Print1.Text = "Print Path Details"
        Me.Print1.UseVisualStyleBackColor = True
        '
        'AddPath
        '
        Me.AddPath.Location = New System.Drawing.Point(1085, 201)
        Me.AddPath.Name = "AddPath"
        Me.AddPath.Size = New System.Drawing.Size(155, 43)
        Me.AddPath.TabIndex = 33
        Me.AddPath.Text = "Add Path to System Database"
        Me.AddPath.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1085, 160)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(155, 35)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Run Analysis "
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(1134, 685)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(59, 17)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = "Label34"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(1023, 697)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 17)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "Label31"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(1023, 664)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 17)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "Label30"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.B_ANT_RC)
        Me.GroupBox3.Controls.Add(Me.A_ANT_RC)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.SiteFreq1)
        Me.GroupBox3.Controls.Add(Me.RXThreshold)
        Me.GroupBox3.Controls.Add(Me.LinkMargin)
        Me.GroupBox3.Controls.Add(Me.unfadedRXLevel)
        Me.GroupBox3.Controls.Add(Me.MaxGroundCurve)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.FresnelZone)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.site2dt)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.site1dt)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.AZMBtoA)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.AZMAtoB)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.pathlength)
        Me.GroupBox3.Controls.Add(Me.pathloss)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 326)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1074, 229)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Radio Link Information "
        '
        'SiteFreq1
        '
        Me.SiteFreq1.Location = New System.Drawing.Point(579, 122)
        Me.SiteFreq1.Name = "SiteFreq1"
        Me.SiteFreq1.Size = New System.Drawing.Size(73, 27)
        Me.SiteFreq1.TabIndex = 45
        '
        'RXThreshold
        '
        Me.RXThreshold.Location = New System.Drawing.Point(612, 90)
        Me.RXThreshold.Name = "RXThreshold"
        Me.RXThreshold.Size = New System.Drawing.Size(56, 27)
        Me.RXThreshold.TabIndex = 44
        '
        'LinkMargin
        '
        Me.LinkMargin.Location = New System.Drawing.Point(342, 122)
        Me.LinkMargin.Name = "LinkMargin"
        Me.LinkMargin.Size = New System.Drawing.Size(56, 27)
        Me.LinkMargin.TabIndex = 43
        '
        'unfadedRXLevel
        '
        Me.unfadedRXLevel.Location = New System.Drawing.Point(393, 89)
        Me.unfadedRXLevel.Name = "unfadedRXLevel"
        Me.unfadedRXLevel.Size = New System.Drawing.Size(56, 27)
        Me.unfadedRXLevel.TabIndex = 42
        '
        'MaxGroundCurve
        '
        Me.MaxGroundCurve.Location = New System.Drawing.Point(995, 27)
        Me.MaxGroundCurve.Name = "MaxGroundCurve"
        Me.MaxGroundCurve.Size = New System.Drawing.Size(56, 27)
        Me.MaxGroundCurve.TabIndex = 39
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(794, 23)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(195, 40)
        Me.Label49.TabIndex = 38
        Me.Label49.Text = "Correction for Curvature " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  of the Earth in Meters"
        '
        'FresnelZone
        '
        Me.FresnelZone.Location = New System.Drawing.Point(995, 79)
        Me.FresnelZone.Name = "FresnelZone"
        Me.FresnelZone.Size = New System.Drawing.Size(56, 27)
        Me.FresnelZone.TabIndex = 36
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(834, 75)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(147, 40)
        Me.Label48.TabIndex = 35
        Me.Label48.Text = "Max Fresnel Zone " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Radius Meters" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(209, 126)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(122, 20)
        Me.Label40.TabIndex = 34
        Me.Label40.Text = "Link Margin dB"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(604, 64)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(133, 20)
        Me.Label39.TabIndex = 32
        Me.Label39.Text = "From True North"
        '
        'site2dt
        '
        Me.site2dt.Location = New System.Drawing.Point(147, 57)
        Me.site2dt.Name = "site2dt"
        Me.site2dt.Size = New System.Drawing.Size(56, 27)
        Me.site2dt.TabIndex = 29
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 59)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(139, 20)
        Me.Label37.TabIndex = 28
        Me.Label37.Text = "Site B Elev Angle"
        '
        'site1dt
        '
        Me.site1dt.Location = New System.Drawing.Point(147, 26)
        Me.site1dt.Name = "site1dt"
        Me.site1dt.Size = New System.Drawing.Size(56, 27)
        Me.site1dt.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(402, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(171, 20)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "TX Frequency in GHz"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(9, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(138, 20)
        Me.Label36.TabIndex = 26
        Me.Label36.Text = "Site A Elev Angle"
        '
        'AZMBtoA
        '
        Me.AZMBtoA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AZMBtoA.Location = New System.Drawing.Point(540, 64)
        Me.AZMBtoA.Name = "AZMBtoA"
        Me.AZMBtoA.Size = New System.Drawing.Size(57, 24)
        Me.AZMBtoA.TabIndex = 25
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(373, 64)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(161, 20)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "Azimuth from B to A"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(455, 95)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(151, 20)
        Me.Label33.TabIndex = 20
        Me.Label33.Text = "RX Threshold dBm"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(209, 93)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(184, 20)
        Me.Label38.TabIndex = 31
        Me.Label38.Text = "Unfaded RX Level dBm"
        '
        'AZMAtoB
        '
        Me.AZMAtoB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AZMAtoB.Location = New System.Drawing.Point(540, 27)
        Me.AZMAtoB.Name = "AZMAtoB"
        Me.AZMAtoB.Size = New System.Drawing.Size(57, 24)
        Me.AZMAtoB.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(604, 30)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(133, 20)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "From True North"
        '
        'pathlength
        '
        Me.pathlength.Location = New System.Drawing.Point(117, 92)
        Me.pathlength.Name = "pathlength"
        Me.pathlength.Size = New System.Drawing.Size(87, 27)
        Me.pathlength.TabIndex = 0
        '
        'pathloss
        '
        Me.pathloss.Location = New System.Drawing.Point(128, 125)
        Me.pathloss.Name = "pathloss"
        Me.pathloss.Size = New System.Drawing.Size(75, 27)
        Me.pathloss.TabIndex = 22
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 96)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 20)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "Path Lenght "
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 129)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(111, 20)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "Path Loss dB"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(373, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(161, 20)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Azimuth from A to B"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(1085, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(146, 146)
        Me.Panel1.TabIndex = 12
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(15, 101)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(70, 21)
        Me.RadioButton4.TabIndex = 15
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Hybrid"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(15, 74)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(79, 21)
        Me.RadioButton3.TabIndex = 14
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Satellite"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(15, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(94, 21)
        Me.RadioButton2.TabIndex = 13
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Road Map"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(15, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(111, 21)
        Me.RadioButton1.TabIndex = 12
        Me.RadioButton1.Text = "Terrain Type"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Site2EorW)
        Me.GroupBox2.Controls.Add(Me.Site2NorS)
        Me.GroupBox2.Controls.Add(Me.SiteBAddtoDatabase)
        Me.GroupBox2.Controls.Add(Me.site2AMSL)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.site2ge)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.SiteBupdate)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.site2TH)
        Me.GroupBox2.Controls.Add(Me.lon2dec)
        Me.GroupBox2.Controls.Add(Me.lat2dec)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.lon2sec)
        Me.GroupBox2.Controls.Add(Me.lon2min)
        Me.GroupBox2.Controls.Add(Me.lon2deg)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.lat2sec)
        Me.GroupBox2.Controls.Add(Me.lat2min)
        Me.GroupBox2.Controls.Add(Me.lat2deg)
        Me.GroupBox2.Controls.Add(Me.sitename2)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(545, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(534, 318)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Site B"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(294, 174)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(100, 20)
        Me.Label46.TabIndex = 41
        Me.Label46.Text = "Hemisphere"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(294, 117)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 20)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "Hemisphere"
        '
        'Site2EorW
        '
        Me.Site2EorW.BackColor = System.Drawing.SystemColors.Info
        Me.Site2EorW.FormattingEnabled = True
        Me.Site2EorW.Items.AddRange(New Object() {"East (+)", "West (-)"})
        Me.Site2EorW.Location = New System.Drawing.Point(298, 197)
        Me.Site2EorW.Name = "Site2EorW"
        Me.Site2EorW.Size = New System.Drawing.Size(95, 28)
        Me.Site2EorW.TabIndex = 39
        Me.Site2EorW.Text = "E or W"
        '
        'Site2NorS
        '
        Me.Site2NorS.BackColor = System.Drawing.SystemColors.Info
        Me.Site2NorS.FormattingEnabled = True
        Me.Site2NorS.Items.AddRange(New Object() {"North (+)", "South (-)"})
        Me.Site2NorS.Location = New System.Drawing.Point(298, 140)
        Me.Site2NorS.Name = "Site2NorS"
        Me.Site2NorS.Size = New System.Drawing.Size(95, 28)
        Me.Site2NorS.TabIndex = 38
        Me.Site2NorS.Text = "N or S"
        '
        'SiteBAddtoDatabase
        '
        Me.SiteBAddtoDatabase.Location = New System.Drawing.Point(6, 75)
        Me.SiteBAddtoDatabase.Name = "SiteBAddtoDatabase"
        Me.SiteBAddtoDatabase.Size = New System.Drawing.Size(178, 38)
        Me.SiteBAddtoDatabase.TabIndex = 36
        Me.SiteBAddtoDatabase.Text = "Add to Site Database"
        Me.SiteBAddtoDatabase.UseVisualStyleBackColor = True
        '
        'site2AMSL
        '
        Me.site2AMSL.Location = New System.Drawing.Point(441, 237)
        Me.site2AMSL.Name = "site2AMSL"
        Me.site2AMSL.Size = New System.Drawing.Size(70, 26)
        Me.site2AMSL.TabIndex = 35
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(243, 240)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(192, 20)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "RC Above AMSL Meters"
        '
        'site2ge
        '
        Me.site2ge.Location = New System.Drawing.Point(209, 272)
        Me.site2ge.Name = "site2ge"
        Me.site2ge.Size = New System.Drawing.Size(73, 26)
        Me.site2ge.TabIndex = 33
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(12, 275)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(194, 20)
        Me.Label43.TabIndex = 32
        Me.Label43.Text = "Ground Elevation Meters"
        '
        'SiteBupdate
        '
        Me.SiteBupdate.Location = New System.Drawing.Point(344, 75)
        Me.SiteBupdate.Name = "SiteBupdate"
        Me.SiteBupdate.Size = New System.Drawing.Size(171, 38)
        Me.SiteBupdate.TabIndex = 28
        Me.SiteBupdate.Text = "Update Current Site"
        Me.SiteBupdate.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 243)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(166, 20)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Tower Height Meters"
        '
        'site2TH
        '
        Me.site2TH.BackColor = System.Drawing.SystemColors.Window
        Me.site2TH.Location = New System.Drawing.Point(188, 237)
        Me.site2TH.Name = "site2TH"
        Me.site2TH.Size = New System.Drawing.Size(47, 26)
        Me.site2TH.TabIndex = 21
        '
        'lon2dec
        '
        Me.lon2dec.Location = New System.Drawing.Point(415, 196)
        Me.lon2dec.Name = "lon2dec"
        Me.lon2dec.Size = New System.Drawing.Size(100, 26)
        Me.lon2dec.TabIndex = 20
        '
        'lat2dec
        '
        Me.lat2dec.Location = New System.Drawing.Point(415, 136)
        Me.lat2dec.Name = "lat2dec"
        Me.lat2dec.Size = New System.Drawing.Size(100, 26)
        Me.lat2dec.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(431, 174)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 20)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Decimal"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(431, 116)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 20)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Decimal"
        '
        'lon2sec
        '
        Me.lon2sec.BackColor = System.Drawing.SystemColors.Info
        Me.lon2sec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lon2sec.Location = New System.Drawing.Point(215, 197)
        Me.lon2sec.Name = "lon2sec"
        Me.lon2sec.Size = New System.Drawing.Size(67, 30)
        Me.lon2sec.TabIndex = 16
        '
        'lon2min
        '
        Me.lon2min.BackColor = System.Drawing.SystemColors.Info
        Me.lon2min.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lon2min.Location = New System.Drawing.Point(164, 196)
        Me.lon2min.Name = "lon2min"
        Me.lon2min.Size = New System.Drawing.Size(39, 30)
        Me.lon2min.TabIndex = 15
        '
        'lon2deg
        '
        Me.lon2deg.BackColor = System.Drawing.SystemColors.Info
        Me.lon2deg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lon2deg.Location = New System.Drawing.Point(107, 195)
        Me.lon2deg.Name = "lon2deg"
        Me.lon2deg.Size = New System.Drawing.Size(39, 30)
        Me.lon2deg.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(167, 174)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(36, 20)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Min"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(236, 173)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 20)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Sec"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(103, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 20)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Deg"
        '
        'lat2sec
        '
        Me.lat2sec.BackColor = System.Drawing.SystemColors.Info
        Me.lat2sec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lat2sec.Location = New System.Drawing.Point(217, 139)
        Me.lat2sec.Name = "lat2sec"
        Me.lat2sec.Size = New System.Drawing.Size(67, 30)
        Me.lat2sec.TabIndex = 10
        '
        'lat2min
        '
        Me.lat2min.BackColor = System.Drawing.SystemColors.Info
        Me.lat2min.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lat2min.Location = New System.Drawing.Point(164, 139)
        Me.lat2min.Name = "lat2min"
        Me.lat2min.Size = New System.Drawing.Size(39, 30)
        Me.lat2min.TabIndex = 9
        '
        'lat2deg
        '
        Me.lat2deg.BackColor = System.Drawing.SystemColors.Info
        Me.lat2deg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lat2deg.Location = New System.Drawing.Point(104, 139)
        Me.lat2deg.Name = "lat2deg"
        Me.lat2deg.Size = New System.Drawing.Size(39, 30)
        Me.lat2deg.TabIndex = 8
        '
        'sitename2
        '
        Me.sitename2.BackColor = System.Drawing.SystemColors.Info
        Me.sitename2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sitename2.FormattingEnabled = True
        Me.sitename2.Location = New System.Drawing.Point(106, 32)
        Me.sitename2.Name = "sitename2"
        Me.sitename2.Size = New System.Drawing.Size(409, 33)
        Me.sitename2.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(167, 116)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 20)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Min"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(236, 116)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 20)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Sec"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 39)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 20)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Site Name"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 142)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 20)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Latitude"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(19, 199)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 20)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Longitude"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(103, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 20)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Deg"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AEquimentbutton)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Site1EorW)
        Me.GroupBox1.Controls.Add(Me.Site1NorS)
        Me.GroupBox1.Controls.Add(Me.SiteAaddtodatabase)
        Me.GroupBox1.Controls.Add(Me.site1AMSL)
        Me.GroupBox1.Controls.Add(Me.AMSL)
        Me.GroupBox1.Controls.Add(Me.site1ge)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.SiteAupdate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.site1TH)
        Me.GroupBox1.Controls.Add(Me.lon1dec)
        Me.GroupBox1.Controls.Add(Me.lat1dec)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lon1sec)
        Me.GroupBox1.Controls.Add(Me.lon1min)
        Me.GroupBox1.Controls.Add(Me.lon1deg)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lat1sec)
        Me.GroupBox1.Controls.Add(Me.Lat1Min)
        Me.GroupBox1.Controls.Add(Me.Lat1deg)
        Me.GroupBox1.Controls.Add(Me.Sitename1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(534, 318)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Site A"
        '
        'AEquimentbutton
        '
        Me.AEquimentbutton.Location = New System.Drawing.Point(361, 75)
        Me.AEquimentbutton.Name = "AEquimentbutton"
        Me.AEquimentbutton.Size = New System.Drawing.Size(149, 38)
        Me.AEquimentbutton.TabIndex = 37
        Me.AEquimentbutton.Text = "Equipment Tab"
        Me.AEquimentbutton.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(287, 174)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 20)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "Hemisphere"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(287, 118)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 20)
        Me.Label44.TabIndex = 35
        Me.Label44.Text = "Hemisphere"
        '
        'Site1EorW
        '
        Me.Site1EorW.BackColor = System.Drawing.SystemColors.Info
        Me.Site1EorW.FormattingEnabled = True
        Me.Site1EorW.Items.AddRange(New Object() {"East (+)", "West (-)"})
        Me.Site1EorW.Location = New System.Drawing.Point(291, 197)
        Me.Site1EorW.Name = "Site1EorW"
        Me.Site1EorW.Size = New System.Drawing.Size(95, 28)
        Me.Site1EorW.TabIndex = 34
        Me.Site1EorW.Text = "E or W"
        '
        'Site1NorS
        '
        Me.Site1NorS.BackColor = System.Drawing.SystemColors.Info
        Me.Site1NorS.FormattingEnabled = True
        Me.Site1NorS.Items.AddRange(New Object() {"North (+)", "South (-)"})
        Me.Site1NorS.Location = New System.Drawing.Point(291, 142)
        Me.Site1NorS.Name = "Site1NorS"
        Me.Site1NorS.Size = New System.Drawing.Size(95, 28)
        Me.Site1NorS.TabIndex = 33
        Me.Site1NorS.Text = "N or S"
        '
        'SiteAaddtodatabase
        '
        Me.SiteAaddtodatabase.Location = New System.Drawing.Point(6, 75)
        Me.SiteAaddtodatabase.Name = "SiteAaddtodatabase"
        Me.SiteAaddtodatabase.Size = New System.Drawing.Size(178, 38)
        Me.SiteAaddtodatabase.TabIndex = 32
        Me.SiteAaddtodatabase.Text = "Add to Site Database"
        Me.SiteAaddtodatabase.UseVisualStyleBackColor = True
        '
        'site1AMSL
        '
        Me.site1AMSL.BackColor = System.Drawing.SystemColors.Window
        Me.site1AMSL.Location = New System.Drawing.Point(417, 240)
        Me.site1AMSL.Name = "site1AMSL"
        Me.site1AMSL.Size = New System.Drawing.Size(73, 26)
        Me.site1AMSL.TabIndex = 31
        '
        'AMSL
        '
        Me.AMSL.AutoSize = True
        Me.AMSL.Location = New System.Drawing.Point(227, 243)
        Me.AMSL.Name = "AMSL"
        Me.AMSL.Size = New System.Drawing.Size(192, 20)
        Me.AMSL.TabIndex = 30
        Me.AMSL.Text = "RC Above AMSL Meters"
        '
        'site1ge
        '
        Me.site1ge.BackColor = System.Drawing.SystemColors.Window
        Me.site1ge.Location = New System.Drawing.Point(202, 272)
        Me.site1ge.Name = "site1ge"
        Me.site1ge.Size = New System.Drawing.Size(62, 26)
        Me.site1ge.TabIndex = 29
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(2, 275)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(194, 20)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "Ground Elevation Meters"
        '
        'SiteAupdate
        '
        Me.SiteAupdate.Location = New System.Drawing.Point(190, 75)
        Me.SiteAupdate.Name = "SiteAupdate"
        Me.SiteAupdate.Size = New System.Drawing.Size(165, 38)
        Me.SiteAupdate.TabIndex = 27
        Me.SiteAupdate.Text = "Update Current Site"
        Me.SiteAupdate.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(166, 20)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Tower Height Meters"
        '
        'site1TH
        '
        Me.site1TH.BackColor = System.Drawing.SystemColors.Window
        Me.site1TH.Location = New System.Drawing.Point(174, 240)
        Me.site1TH.Name = "site1TH"
        Me.site1TH.Size = New System.Drawing.Size(47, 26)
        Me.site1TH.TabIndex = 21
        '
        'lon1dec
        '
        Me.lon1dec.Location = New System.Drawing.Point(404, 196)
        Me.lon1dec.Name = "lon1dec"
        Me.lon1dec.Size = New System.Drawing.Size(100, 26)
        Me.lon1dec.TabIndex = 20
        '
        'lat1dec
        '
        Me.lat1dec.Location = New System.Drawing.Point(404, 142)
        Me.lat1dec.Name = "lat1dec"
        Me.lat1dec.Size = New System.Drawing.Size(100, 26)
        Me.lat1dec.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(413, 174)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 20)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Decimal"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(413, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 20)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Decimal"
        '
        'lon1sec
        '
        Me.lon1sec.BackColor = System.Drawing.SystemColors.Info
        Me.lon1sec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lon1sec.Location = New System.Drawing.Point(213, 196)
        Me.lon1sec.Name = "lon1sec"
        Me.lon1sec.Size = New System.Drawing.Size(67, 30)
        Me.lon1sec.TabIndex = 16
        '
        'lon1min
        '
        Me.lon1min.BackColor = System.Drawing.SystemColors.Info
        Me.lon1min.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lon1min.Location = New System.Drawing.Point(154, 197)
        Me.lon1min.Name = "lon1min"
        Me.lon1min.Size = New System.Drawing.Size(39, 30)
        Me.lon1min.TabIndex = 15
        '
        'lon1deg
        '
        Me.lon1deg.BackColor = System.Drawing.SystemColors.Info
        Me.lon1deg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lon1deg.Location = New System.Drawing.Point(94, 197)
        Me.lon1deg.Name = "lon1deg"
        Me.lon1deg.Size = New System.Drawing.Size(39, 30)
        Me.lon1deg.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(157, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Min"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(226, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Sec"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(93, 174)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 20)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Deg"
        '
        'lat1sec
        '
        Me.lat1sec.BackColor = System.Drawing.SystemColors.Info
        Me.lat1sec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lat1sec.Location = New System.Drawing.Point(215, 141)
        Me.lat1sec.Name = "lat1sec"
        Me.lat1sec.Size = New System.Drawing.Size(67, 30)
        Me.lat1sec.TabIndex = 10
        '
        'Lat1Min
        '
        Me.Lat1Min.BackColor = System.Drawing.SystemColors.Info
        Me.Lat1Min.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lat1Min.Location = New System.Drawing.Point(154, 141)
        Me.Lat1Min.Name = "Lat1Min"
        Me.Lat1Min.Size = New System.Drawing.Size(39, 30)
        Me.Lat1Min.TabIndex = 9
        '
        'Lat1deg
        '
        Me.Lat1deg.BackColor = System.Drawing.SystemColors.Info
        Me.Lat1deg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lat1deg.Location = New System.Drawing.Point(94, 141)
        Me.Lat1deg.Name = "Lat1deg"
        Me.Lat1deg.Size = New System.Drawing.Size(39, 30)
        Me.Lat1deg.TabIndex = 8
        '
        'Sitename1
        '
        Me.Sitename1.BackColor = System.Drawing.SystemColors.Info
        Me.Sitename1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sitename1.FormattingEnabled = True
        Me.Sitename1.Location = New System.Drawing.Point(111, 31)
        Me.Sitename1.Name = "Sitename1"
        Me.Sitename1.Size = New System.Drawing.Size(403, 33)
        Me.Sitename1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(157, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Min"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(226, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Sec"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Site Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Latitude"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Longitude"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(93, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Deg"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.modernmap_med
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1251, -36)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(640, 640)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1902, 1007)
        Me.TabControl1.TabIndex = 30
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridView2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1894, 978)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Path Data Points "
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34})
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowTemplate.Height = 24
        Me.DataGridView2.Size = New System.Drawing.Size(1888, 972)
        Me.DataGridView2.TabIndex = 2
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn27.HeaderText = "Distance From Site Meters"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 70
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Latitude"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Longitude"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Ground Elevation "
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Width = 80
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn31.HeaderText = "Elevation Error size Meters"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Width = 80
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Fresnel Zone"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Ground Swell Meters"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Path AMSL Meters"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(209, 29)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 20)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Antenna RC"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(209, 60)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(99, 20)
        Me.Label51.TabIndex = 47
        Me.Label51.Text = "Antenna RC"
        '
        'A_ANT_RC
        '
        Me.A_ANT_RC.Location = New System.Drawing.Point(313, 26)
        Me.A_ANT_RC.Name = "A_ANT_RC"
        Me.A_ANT_RC.Size = New System.Drawing.Size(54, 27)
        Me.A_ANT_RC.TabIndex = 48
        '
        'B_ANT_RC
        '
        Me.B_ANT_RC.Location = New System.Drawing.Point(313, 61)
        Me.B_ANT_RC.Name = "B_ANT_RC"
        Me.B_ANT_RC.Size = New System.Drawing.Size(54, 27)
        Me.B_ANT_RC.TabIndex = 49
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1902, 1035)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contoso Engineering Radio Link Tool Copy Right 2014"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
