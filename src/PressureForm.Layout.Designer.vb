Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CALVETODataFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomUnitsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeadWeightTesterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomUnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeadWeightTesterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GravityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculationDescriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperatureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LoadDemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMivoLinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExistingCALVETOFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManagePistonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyTestPointToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressiveStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeadingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.DeadWeightTestersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PnuematicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HydraulicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccesoriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalibrationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletePointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnlPiston = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboModelRange = New System.Windows.Forms.ComboBox()
        Me.btnAddDeletePiston = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboWeightSet = New System.Windows.Forms.ComboBox()
        Me.hideObs = New System.Windows.Forms.CheckBox()
        Me.TesterInfoPnl = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TestSN = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CertNo = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CertDate = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PressRange = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.dgTesterTxt = New System.Windows.Forms.Label()
        Me.dgWSTxt = New System.Windows.Forms.Label()
        Me.pnlEnvironment = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboFluid = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnGravity = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTemperature = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtTemperatureUnc = New System.Windows.Forms.TextBox()
        Me.lblDegC = New System.Windows.Forms.Label()
        Me.tmpHlpBtn = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtHead = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtHeadUnc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cboUnits = New System.Windows.Forms.ComboBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.unitsHlpBtn = New System.Windows.Forms.Button()
        Me.lblConversion = New System.Windows.Forms.Label()
        Me.pnlPressure = New System.Windows.Forms.Panel()
        Me.TargetContrlPnl = New System.Windows.Forms.TabControl()
        Me.TargPressPnl = New System.Windows.Forms.TabPage()
        Me.targPnl1 = New System.Windows.Forms.Panel()
        Me.lblTP = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.btnStepUp = New System.Windows.Forms.Button()
        Me.btnStepDown = New System.Windows.Forms.Button()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.txtStep = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TolPanel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTolerance = New System.Windows.Forms.TextBox()
        Me.radPercent = New System.Windows.Forms.RadioButton()
        Me.radPressureUnits = New System.Windows.Forms.RadioButton()
        Me.chkTrimMasses2 = New System.Windows.Forms.CheckBox()
        Me.WeightStackPnl = New System.Windows.Forms.TabPage()
        Me.lblWSC = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.lblTrimBox = New System.Windows.Forms.Label()
        Me.txtTrimMass = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.IntrPnl = New System.Windows.Forms.TabPage()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTargetGauge = New System.Windows.Forms.TextBox()
        Me.btnStepUpGauge = New System.Windows.Forms.Button()
        Me.btnStepDownGauge = New System.Windows.Forms.Button()
        Me.lblStepGauge = New System.Windows.Forms.Label()
        Me.txtStepGauge = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboGaugeIndicator = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtResolution = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtRepeatability = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboOnOffNominal = New System.Windows.Forms.ComboBox()
        Me.lbltol = New System.Windows.Forms.Label()
        Me.txtOffNominalTolerance = New System.Windows.Forms.TextBox()
        Me.chkTrimMasses1 = New System.Windows.Forms.CheckBox()
        Me.pnlResult = New System.Windows.Forms.Panel()
        Me.targPnl2 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblPressure = New System.Windows.Forms.Label()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.lblInverted = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblUnc = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.uncHlpBtn = New System.Windows.Forms.Button()
        Me.ResPanel = New System.Windows.Forms.Panel()
        Me.lblWarningSign1 = New System.Windows.Forms.Label()
        Me.lblWarning1 = New System.Windows.Forms.Label()
        Me.lblWarningSign2 = New System.Windows.Forms.Label()
        Me.lblWarning2 = New System.Windows.Forms.Label()
        Me.resultSubPnl = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblCodeResult = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblTrimResult = New System.Windows.Forms.Label()
        Me.WeightsPanel = New System.Windows.Forms.Panel()
        Me.MultiPanel = New System.Windows.Forms.Panel()
        Me.startLbl = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.minP = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.maxP = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.incrP = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RisingRadio = New System.Windows.Forms.RadioButton()
        Me.FallingRadio = New System.Windows.Forms.RadioButton()
        Me.RiseFallRadio = New System.Windows.Forms.RadioButton()
        Me.Generate = New System.Windows.Forms.Button()
        Me.Reset = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.pointsList = New System.Windows.Forms.DataGridView()
        Me.targetPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.tbPanel = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TBmemoryLbl = New System.Windows.Forms.Label()
        Me.AddPoint = New System.Windows.Forms.Button()
        Me.ShowTable = New System.Windows.Forms.Button()
        Me.ResetTB = New System.Windows.Forms.Button()
        Me.snglmultiBtn = New System.Windows.Forms.Button()
        Me.linklbl = New System.Windows.Forms.LinkLabel()
        Me.TBhlpBtn = New System.Windows.Forms.Button()
        Me.welcomeText = New System.Windows.Forms.RichTextBox()
        Me.rapidChk = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlPiston.SuspendLayout()
        Me.TesterInfoPnl.SuspendLayout()
        Me.pnlEnvironment.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPressure.SuspendLayout()
        Me.TargetContrlPnl.SuspendLayout()
        Me.TargPressPnl.SuspendLayout()
        Me.targPnl1.SuspendLayout()
        Me.TolPanel.SuspendLayout()
        Me.WeightStackPnl.SuspendLayout()
        Me.IntrPnl.SuspendLayout()
        Me.pnlResult.SuspendLayout()
        Me.targPnl2.SuspendLayout()
        Me.ResPanel.SuspendLayout()
        Me.resultSubPnl.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.MultiPanel.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.pointsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem2, Me.ManageMenuItem, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem2
        '
        Me.FileToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem1, Me.ExportToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem2.Name = "FileToolStripMenuItem2"
        Me.FileToolStripMenuItem2.Text = "&File"
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CALVETODataFileToolStripMenuItem, Me.CustomUnitsToolStripMenuItem1})
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        Me.ImportToolStripMenuItem1.Text = "&Import"
        '
        'CALVETODataFileToolStripMenuItem
        '
        Me.CALVETODataFileToolStripMenuItem.Name = "CALVETODataFileToolStripMenuItem"
        Me.CALVETODataFileToolStripMenuItem.Text = "Tester Data File..."
        '
        'CustomUnitsToolStripMenuItem1
        '
        Me.CustomUnitsToolStripMenuItem1.Name = "CustomUnitsToolStripMenuItem1"
        Me.CustomUnitsToolStripMenuItem1.Text = "Custom Units..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeadWeightTesterDataToolStripMenuItem, Me.CustomUnitsToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Text = "&Export"
        '
        'DeadWeightTesterDataToolStripMenuItem
        '
        Me.DeadWeightTesterDataToolStripMenuItem.Name = "DeadWeightTesterDataToolStripMenuItem"
        Me.DeadWeightTesterDataToolStripMenuItem.Text = "Tester Data..."
        '
        'CustomUnitsToolStripMenuItem
        '
        Me.CustomUnitsToolStripMenuItem.Name = "CustomUnitsToolStripMenuItem"
        Me.CustomUnitsToolStripMenuItem.Text = "Custom Units..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'ManageMenuItem
        '
        Me.ManageMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeadWeightTesterToolStripMenuItem, Me.UnitsToolStripMenuItem, Me.GravityToolStripMenuItem})
        Me.ManageMenuItem.Name = "ManageMenuItem"
        Me.ManageMenuItem.Text = "&Manage"
        '
        'DeadWeightTesterToolStripMenuItem
        '
        Me.DeadWeightTesterToolStripMenuItem.Name = "DeadWeightTesterToolStripMenuItem"
        Me.DeadWeightTesterToolStripMenuItem.Text = "Dead Weight Testers..."
        '
        'UnitsToolStripMenuItem
        '
        Me.UnitsToolStripMenuItem.Name = "UnitsToolStripMenuItem"
        Me.UnitsToolStripMenuItem.Text = "Units..."
        '
        'GravityToolStripMenuItem
        '
        Me.GravityToolStripMenuItem.Name = "GravityToolStripMenuItem"
        Me.GravityToolStripMenuItem.Text = "Gravity..."
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem2, Me.CalculationDescriptionToolStripMenuItem, Me.HeadToolStripMenuItem, Me.TemperatureToolStripMenuItem, Me.ToolStripSeparator1, Me.LoadDemoToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem2, Me.ContactInformationToolStripMenuItem, Me.AboutMivoLinToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Text = "Help"
        '
        'CalculationDescriptionToolStripMenuItem
        '
        Me.CalculationDescriptionToolStripMenuItem.Name = "CalculationDescriptionToolStripMenuItem"
        Me.CalculationDescriptionToolStripMenuItem.Tag = "Pressure"
        Me.CalculationDescriptionToolStripMenuItem.Text = "Calculation Description"
        '
        'HeadToolStripMenuItem
        '
        Me.HeadToolStripMenuItem.Name = "HeadToolStripMenuItem"
        Me.HeadToolStripMenuItem.Tag = "Head"
        Me.HeadToolStripMenuItem.Text = "Head Correction"
        '
        'TemperatureToolStripMenuItem
        '
        Me.TemperatureToolStripMenuItem.Name = "TemperatureToolStripMenuItem"
        Me.TemperatureToolStripMenuItem.Tag = "Temperature"
        Me.TemperatureToolStripMenuItem.Text = "Temperature Correction"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'LoadDemoToolStripMenuItem
        '
        Me.LoadDemoToolStripMenuItem.Name = "LoadDemoToolStripMenuItem"
        Me.LoadDemoToolStripMenuItem.Text = "Load Demo Testers"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Web Site"
        '
        'ContactInformationToolStripMenuItem
        '
        Me.ContactInformationToolStripMenuItem.Name = "ContactInformationToolStripMenuItem"
        Me.ContactInformationToolStripMenuItem.Text = "Contact Information"
        '
        'AboutMivoLinToolStripMenuItem
        '
        Me.AboutMivoLinToolStripMenuItem.Name = "AboutMivoLinToolStripMenuItem"
        Me.AboutMivoLinToolStripMenuItem.Text = "About"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertPointToolStripMenuItem, Me.DeletePointToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(140, 48)
        '
        'InsertPointToolStripMenuItem
        '
        Me.InsertPointToolStripMenuItem.Name = "InsertPointToolStripMenuItem"
        Me.InsertPointToolStripMenuItem.Text = "Insert Point"
        '
        'DeletePointToolStripMenuItem
        '
        Me.DeletePointToolStripMenuItem.Name = "DeletePointToolStripMenuItem"
        Me.DeletePointToolStripMenuItem.Text = "Delete Point"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlPiston
        '
        Me.pnlPiston.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPiston.Controls.Add(Me.Label1)
        Me.pnlPiston.Controls.Add(Me.cboModelRange)
        Me.pnlPiston.Controls.Add(Me.btnAddDeletePiston)
        Me.pnlPiston.Controls.Add(Me.Button5)
        Me.pnlPiston.Controls.Add(Me.Label2)
        Me.pnlPiston.Controls.Add(Me.cboWeightSet)
        Me.pnlPiston.Controls.Add(Me.hideObs)
        Me.pnlPiston.Controls.Add(Me.TesterInfoPnl)
        Me.pnlPiston.Controls.Add(Me.dgTesterTxt)
        Me.pnlPiston.Controls.Add(Me.dgWSTxt)
        Me.pnlPiston.Location = New System.Drawing.Point(8, 30)
        Me.pnlPiston.Name = "pnlPiston"
        Me.pnlPiston.Size = New System.Drawing.Size(320, 250)
        Me.pnlPiston.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Dead-Weight Tester and Piston"
        '
        'cboModelRange
        '
        Me.cboModelRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModelRange.Location = New System.Drawing.Point(9, 25)
        Me.cboModelRange.Name = "cboModelRange"
        Me.cboModelRange.Size = New System.Drawing.Size(303, 21)
        Me.cboModelRange.TabIndex = 0
        '
        'btnAddDeletePiston
        '
        Me.btnAddDeletePiston.Location = New System.Drawing.Point(255, 1)
        Me.btnAddDeletePiston.Name = "btnAddDeletePiston"
        Me.btnAddDeletePiston.Size = New System.Drawing.Size(30, 23)
        Me.btnAddDeletePiston.TabIndex = 1
        Me.btnAddDeletePiston.Text = "+/-"
        Me.ToolTip1.SetToolTip(Me.btnAddDeletePiston, "Add or remove dead-weight testers")
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(288, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 23)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Button5, "Help on testers and pistons")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Weight set"
        '
        'cboWeightSet
        '
        Me.cboWeightSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWeightSet.Location = New System.Drawing.Point(9, 70)
        Me.cboWeightSet.Name = "cboWeightSet"
        Me.cboWeightSet.Size = New System.Drawing.Size(242, 21)
        Me.cboWeightSet.TabIndex = 3
        '
        'hideObs
        '
        Me.hideObs.AutoSize = True
        Me.hideObs.Location = New System.Drawing.Point(9, 97)
        Me.hideObs.Name = "hideObs"
        Me.hideObs.TabIndex = 4
        Me.hideObs.Text = "Hide obsolete testers"
        Me.hideObs.UseVisualStyleBackColor = True
        '
        'TesterInfoPnl
        '
        Me.TesterInfoPnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TesterInfoPnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TesterInfoPnl.Controls.Add(Me.Label6)
        Me.TesterInfoPnl.Controls.Add(Me.TestSN)
        Me.TesterInfoPnl.Controls.Add(Me.Label14)
        Me.TesterInfoPnl.Controls.Add(Me.CertNo)
        Me.TesterInfoPnl.Controls.Add(Me.Label19)
        Me.TesterInfoPnl.Controls.Add(Me.CertDate)
        Me.TesterInfoPnl.Controls.Add(Me.Label25)
        Me.TesterInfoPnl.Controls.Add(Me.PressRange)
        Me.TesterInfoPnl.Controls.Add(Me.Label34)
        Me.TesterInfoPnl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TesterInfoPnl.Location = New System.Drawing.Point(9, 122)
        Me.TesterInfoPnl.Name = "TesterInfoPnl"
        Me.TesterInfoPnl.Size = New System.Drawing.Size(303, 90)
        Me.TesterInfoPnl.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.TesterInfoPnl, "Click for the tester details")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Tester S/N:"
        '
        'TestSN
        '
        Me.TestSN.AutoSize = True
        Me.TestSN.Location = New System.Drawing.Point(100, 4)
        Me.TestSN.Name = "TestSN"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Certificate:"
        '
        'CertNo
        '
        Me.CertNo.AutoSize = True
        Me.CertNo.Location = New System.Drawing.Point(100, 21)
        Me.CertNo.Name = "CertNo"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Certificate date:"
        '
        'CertDate
        '
        Me.CertDate.AutoSize = True
        Me.CertDate.Location = New System.Drawing.Point(100, 38)
        Me.CertDate.Name = "CertDate"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 55)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Range:"
        '
        'PressRange
        '
        Me.PressRange.AutoSize = True
        Me.PressRange.Location = New System.Drawing.Point(100, 55)
        Me.PressRange.Name = "PressRange"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(4, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Click here for the tester details"
        '
        'dgTesterTxt
        '
        Me.dgTesterTxt.AutoSize = True
        Me.dgTesterTxt.ForeColor = System.Drawing.Color.DarkRed
        Me.dgTesterTxt.Location = New System.Drawing.Point(9, 216)
        Me.dgTesterTxt.Name = "dgTesterTxt"
        Me.dgTesterTxt.Visible = False
        '
        'dgWSTxt
        '
        Me.dgWSTxt.AutoSize = True
        Me.dgWSTxt.ForeColor = System.Drawing.Color.DarkRed
        Me.dgWSTxt.Location = New System.Drawing.Point(9, 231)
        Me.dgWSTxt.Name = "dgWSTxt"
        Me.dgWSTxt.Visible = False
        '
        'pnlEnvironment
        '
        Me.pnlEnvironment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEnvironment.Controls.Add(Me.Label3)
        Me.pnlEnvironment.Controls.Add(Me.Label7)
        Me.pnlEnvironment.Controls.Add(Me.cboFluid)
        Me.pnlEnvironment.Controls.Add(Me.Label8)
        Me.pnlEnvironment.Controls.Add(Me.btnGravity)
        Me.pnlEnvironment.Controls.Add(Me.Button1)
        Me.pnlEnvironment.Controls.Add(Me.Label9)
        Me.pnlEnvironment.Controls.Add(Me.txtTemperature)
        Me.pnlEnvironment.Controls.Add(Me.Label44)
        Me.pnlEnvironment.Controls.Add(Me.txtTemperatureUnc)
        Me.pnlEnvironment.Controls.Add(Me.lblDegC)
        Me.pnlEnvironment.Controls.Add(Me.tmpHlpBtn)
        Me.pnlEnvironment.Controls.Add(Me.Label10)
        Me.pnlEnvironment.Controls.Add(Me.txtHead)
        Me.pnlEnvironment.Controls.Add(Me.Label45)
        Me.pnlEnvironment.Controls.Add(Me.txtHeadUnc)
        Me.pnlEnvironment.Controls.Add(Me.Label15)
        Me.pnlEnvironment.Controls.Add(Me.Button2)
        Me.pnlEnvironment.Controls.Add(Me.Label16)
        Me.pnlEnvironment.Location = New System.Drawing.Point(8, 286)
        Me.pnlEnvironment.Name = "pnlEnvironment"
        Me.pnlEnvironment.Size = New System.Drawing.Size(320, 165)
        Me.pnlEnvironment.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(6, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Test Conditions"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Test fluid"
        '
        'cboFluid
        '
        Me.cboFluid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFluid.Items.AddRange(New Object() {"Mineral Oil", "Sebecate", "Water", "Nitrogen", "Ambient Air"})
        Me.cboFluid.Location = New System.Drawing.Point(100, 27)
        Me.cboFluid.Name = "cboFluid"
        Me.cboFluid.Size = New System.Drawing.Size(150, 21)
        Me.cboFluid.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Gravity"
        '
        'btnGravity
        '
        Me.btnGravity.Location = New System.Drawing.Point(100, 53)
        Me.btnGravity.Name = "btnGravity"
        Me.btnGravity.Size = New System.Drawing.Size(185, 23)
        Me.btnGravity.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnGravity, "Click to change the local gravity")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(288, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Button1, "Help on gravity")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Temperature"
        '
        'txtTemperature
        '
        Me.txtTemperature.Location = New System.Drawing.Point(100, 84)
        Me.txtTemperature.Name = "txtTemperature"
        Me.txtTemperature.Size = New System.Drawing.Size(55, 20)
        Me.txtTemperature.TabIndex = 3
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(158, 87)
        Me.Label44.Name = "Label44"
        '
        'txtTemperatureUnc
        '
        Me.txtTemperatureUnc.Location = New System.Drawing.Point(175, 84)
        Me.txtTemperatureUnc.Name = "txtTemperatureUnc"
        Me.txtTemperatureUnc.Size = New System.Drawing.Size(45, 20)
        Me.txtTemperatureUnc.TabIndex = 4
        '
        'lblDegC
        '
        Me.lblDegC.AutoSize = True
        Me.lblDegC.Location = New System.Drawing.Point(224, 87)
        Me.lblDegC.Name = "lblDegC"
        '
        'tmpHlpBtn
        '
        Me.tmpHlpBtn.Location = New System.Drawing.Point(288, 82)
        Me.tmpHlpBtn.Name = "tmpHlpBtn"
        Me.tmpHlpBtn.Size = New System.Drawing.Size(24, 23)
        Me.tmpHlpBtn.TabIndex = 5
        Me.tmpHlpBtn.Text = "?"
        Me.ToolTip1.SetToolTip(Me.tmpHlpBtn, "Help on temperature")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Head"
        '
        'txtHead
        '
        Me.txtHead.Location = New System.Drawing.Point(100, 113)
        Me.txtHead.Name = "txtHead"
        Me.txtHead.Size = New System.Drawing.Size(55, 20)
        Me.txtHead.TabIndex = 6
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(158, 116)
        Me.Label45.Name = "Label45"
        '
        'txtHeadUnc
        '
        Me.txtHeadUnc.Location = New System.Drawing.Point(175, 113)
        Me.txtHeadUnc.Name = "txtHeadUnc"
        Me.txtHeadUnc.Size = New System.Drawing.Size(45, 20)
        Me.txtHeadUnc.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(224, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "mm"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(288, 111)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Button2, "Help on the head correction")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(6, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Head: height of the gauge above the piston reference"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.cboUnits)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.unitsHlpBtn)
        Me.Panel2.Controls.Add(Me.lblConversion)
        Me.Panel2.Location = New System.Drawing.Point(8, 457)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 60)
        Me.Panel2.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label33.Location = New System.Drawing.Point(6, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Units"
        '
        'cboUnits
        '
        Me.cboUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnits.Location = New System.Drawing.Point(100, 6)
        Me.cboUnits.MaxDropDownItems = 20
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Size = New System.Drawing.Size(120, 21)
        Me.cboUnits.TabIndex = 0
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(224, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(61, 23)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Custom..."
        Me.ToolTip1.SetToolTip(Me.Button7, "Add or remove custom units")
        '
        'unitsHlpBtn
        '
        Me.unitsHlpBtn.Location = New System.Drawing.Point(288, 5)
        Me.unitsHlpBtn.Name = "unitsHlpBtn"
        Me.unitsHlpBtn.Size = New System.Drawing.Size(24, 23)
        Me.unitsHlpBtn.TabIndex = 2
        Me.unitsHlpBtn.Text = "?"
        Me.ToolTip1.SetToolTip(Me.unitsHlpBtn, "Help on units")
        '
        'lblConversion
        '
        Me.lblConversion.Location = New System.Drawing.Point(97, 34)
        Me.lblConversion.Name = "lblConversion"
        Me.lblConversion.Size = New System.Drawing.Size(215, 16)
        '
        'pnlPressure
        '
        Me.pnlPressure.Controls.Add(Me.TargetContrlPnl)
        Me.pnlPressure.Location = New System.Drawing.Point(336, 30)
        Me.pnlPressure.Name = "pnlPressure"
        Me.pnlPressure.Size = New System.Drawing.Size(320, 262)
        Me.pnlPressure.TabIndex = 1
        '
        'TargetContrlPnl
        '
        Me.TargetContrlPnl.Controls.Add(Me.TargPressPnl)
        Me.TargetContrlPnl.Controls.Add(Me.WeightStackPnl)
        Me.TargetContrlPnl.Controls.Add(Me.IntrPnl)
        Me.TargetContrlPnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TargetContrlPnl.Name = "TargetContrlPnl"
        Me.TargetContrlPnl.SelectedIndex = 0
        Me.TargetContrlPnl.TabIndex = 0
        '
        'TargPressPnl
        '
        Me.TargPressPnl.Controls.Add(Me.targPnl1)
        Me.TargPressPnl.Controls.Add(Me.TolPanel)
        Me.TargPressPnl.Name = "TargPressPnl"
        Me.TargPressPnl.TabIndex = 0
        Me.TargPressPnl.Text = "Target Pressure"
        Me.TargPressPnl.UseVisualStyleBackColor = True
        '
        'targPnl1
        '
        Me.targPnl1.Controls.Add(Me.lblTP)
        Me.targPnl1.Controls.Add(Me.txtTarget)
        Me.targPnl1.Controls.Add(Me.btnStepUp)
        Me.targPnl1.Controls.Add(Me.btnStepDown)
        Me.targPnl1.Controls.Add(Me.lblStep)
        Me.targPnl1.Controls.Add(Me.txtStep)
        Me.targPnl1.Controls.Add(Me.Button3)
        Me.targPnl1.Location = New System.Drawing.Point(9, 6)
        Me.targPnl1.Name = "targPnl1"
        Me.targPnl1.Size = New System.Drawing.Size(295, 100)
        Me.targPnl1.TabIndex = 0
        '
        'lblTP
        '
        Me.lblTP.AutoSize = True
        Me.lblTP.Location = New System.Drawing.Point(3, 6)
        Me.lblTP.Name = "lblTP"
        Me.lblTP.Text = "Target pressure"
        '
        'txtTarget
        '
        Me.txtTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtTarget.Location = New System.Drawing.Point(6, 25)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(130, 26)
        Me.txtTarget.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtTarget, "Type the target pressure and press Enter")
        '
        'btnStepUp
        '
        Me.btnStepUp.Location = New System.Drawing.Point(140, 25)
        Me.btnStepUp.Name = "btnStepUp"
        Me.btnStepUp.Size = New System.Drawing.Size(26, 26)
        Me.btnStepUp.TabIndex = 1
        Me.btnStepUp.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnStepUp, "Step the target up")
        '
        'btnStepDown
        '
        Me.btnStepDown.Location = New System.Drawing.Point(168, 25)
        Me.btnStepDown.Name = "btnStepDown"
        Me.btnStepDown.Size = New System.Drawing.Size(26, 26)
        Me.btnStepDown.TabIndex = 2
        Me.btnStepDown.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnStepDown, "Step the target down")
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.Location = New System.Drawing.Point(3, 62)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Text = "Step size"
        Me.lblStep.Visible = False
        '
        'txtStep
        '
        Me.txtStep.Location = New System.Drawing.Point(60, 59)
        Me.txtStep.Name = "txtStep"
        Me.txtStep.Size = New System.Drawing.Size(76, 20)
        Me.txtStep.TabIndex = 3
        Me.txtStep.Visible = False
        Me.ToolTip1.SetToolTip(Me.txtStep, "Set the step size if using the incrementing arrows")
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(266, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Button3, "Help on the target pressure")
        '
        'TolPanel
        '
        Me.TolPanel.Controls.Add(Me.Label4)
        Me.TolPanel.Controls.Add(Me.Label21)
        Me.TolPanel.Controls.Add(Me.txtTolerance)
        Me.TolPanel.Controls.Add(Me.radPercent)
        Me.TolPanel.Controls.Add(Me.radPressureUnits)
        Me.TolPanel.Controls.Add(Me.chkTrimMasses2)
        Me.TolPanel.Location = New System.Drawing.Point(9, 115)
        Me.TolPanel.Name = "TolPanel"
        Me.TolPanel.Size = New System.Drawing.Size(295, 90)
        Me.TolPanel.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Tolerance"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 28)
        Me.Label21.Name = "Label21"
        '
        'txtTolerance
        '
        Me.txtTolerance.Location = New System.Drawing.Point(20, 25)
        Me.txtTolerance.Name = "txtTolerance"
        Me.txtTolerance.Size = New System.Drawing.Size(70, 20)
        Me.txtTolerance.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtTolerance, "Tolerance can be fixed like 5 units or relative like 0.1%.")
        '
        'radPercent
        '
        Me.radPercent.Size = New System.Drawing.Size(45, 20)
        Me.radPercent.Checked = True
        Me.radPercent.Location = New System.Drawing.Point(100, 26)
        Me.radPercent.Name = "radPercent"
        Me.radPercent.TabIndex = 1
        Me.radPercent.TabStop = True
        Me.radPercent.Text = "%"
        Me.radPercent.UseVisualStyleBackColor = True
        '
        'radPressureUnits
        '
        Me.radPressureUnits.Location = New System.Drawing.Point(150, 26)
        Me.radPressureUnits.Size = New System.Drawing.Size(120, 20)
        Me.radPressureUnits.Name = "radPressureUnits"
        Me.radPressureUnits.TabIndex = 2
        Me.radPressureUnits.Text = "kPa"
        Me.radPressureUnits.UseVisualStyleBackColor = True
        '
        'chkTrimMasses2
        '
        Me.chkTrimMasses2.AutoSize = True
        Me.chkTrimMasses2.Location = New System.Drawing.Point(6, 58)
        Me.chkTrimMasses2.Name = "chkTrimMasses2"
        Me.chkTrimMasses2.TabIndex = 3
        Me.chkTrimMasses2.Text = "Trim masses available"
        Me.chkTrimMasses2.UseVisualStyleBackColor = True
        '
        'WeightStackPnl
        '
        Me.WeightStackPnl.Controls.Add(Me.lblWSC)
        Me.WeightStackPnl.Controls.Add(Me.txtCode)
        Me.WeightStackPnl.Controls.Add(Me.lblTrimBox)
        Me.WeightStackPnl.Controls.Add(Me.txtTrimMass)
        Me.WeightStackPnl.Controls.Add(Me.Label5)
        Me.WeightStackPnl.Name = "WeightStackPnl"
        Me.WeightStackPnl.TabIndex = 1
        Me.WeightStackPnl.Text = "Weight Stack"
        Me.WeightStackPnl.UseVisualStyleBackColor = True
        '
        'lblWSC
        '
        Me.lblWSC.AutoSize = True
        Me.lblWSC.Location = New System.Drawing.Point(12, 12)
        Me.lblWSC.Name = "lblWSC"
        Me.lblWSC.Text = "Weights loaded (code)"
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCode.Location = New System.Drawing.Point(15, 31)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(200, 26)
        Me.txtCode.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtCode, "Type the weights loaded, e.g. 1-3,5, and press Enter")
        '
        'lblTrimBox
        '
        Me.lblTrimBox.AutoSize = True
        Me.lblTrimBox.Location = New System.Drawing.Point(12, 68)
        Me.lblTrimBox.Name = "lblTrimBox"
        Me.lblTrimBox.Text = "Trim mass (g)"
        '
        'txtTrimMass
        '
        Me.txtTrimMass.Location = New System.Drawing.Point(15, 87)
        Me.txtTrimMass.Name = "txtTrimMass"
        Me.txtTrimMass.Size = New System.Drawing.Size(100, 20)
        Me.txtTrimMass.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(12, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(285, 30)
        Me.Label5.Text = "Click a weight in the stack to load or unload it."
        '
        'IntrPnl
        '
        Me.IntrPnl.Controls.Add(Me.Label35)
        Me.IntrPnl.Controls.Add(Me.txtTargetGauge)
        Me.IntrPnl.Controls.Add(Me.btnStepUpGauge)
        Me.IntrPnl.Controls.Add(Me.btnStepDownGauge)
        Me.IntrPnl.Controls.Add(Me.lblStepGauge)
        Me.IntrPnl.Controls.Add(Me.txtStepGauge)
        Me.IntrPnl.Controls.Add(Me.Button4)
        Me.IntrPnl.Controls.Add(Me.Label38)
        Me.IntrPnl.Controls.Add(Me.cboGaugeIndicator)
        Me.IntrPnl.Controls.Add(Me.Label39)
        Me.IntrPnl.Controls.Add(Me.txtResolution)
        Me.IntrPnl.Controls.Add(Me.Label40)
        Me.IntrPnl.Controls.Add(Me.txtRepeatability)
        Me.IntrPnl.Controls.Add(Me.Label13)
        Me.IntrPnl.Controls.Add(Me.cboOnOffNominal)
        Me.IntrPnl.Controls.Add(Me.lbltol)
        Me.IntrPnl.Controls.Add(Me.txtOffNominalTolerance)
        Me.IntrPnl.Controls.Add(Me.chkTrimMasses1)
        Me.IntrPnl.Name = "IntrPnl"
        Me.IntrPnl.TabIndex = 2
        Me.IntrPnl.Text = "Gauge"
        Me.IntrPnl.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(12, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Gauge test point"
        '
        'txtTargetGauge
        '
        Me.txtTargetGauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtTargetGauge.Location = New System.Drawing.Point(15, 26)
        Me.txtTargetGauge.Name = "txtTargetGauge"
        Me.txtTargetGauge.Size = New System.Drawing.Size(120, 26)
        Me.txtTargetGauge.TabIndex = 0
        '
        'btnStepUpGauge
        '
        Me.btnStepUpGauge.Location = New System.Drawing.Point(139, 26)
        Me.btnStepUpGauge.Name = "btnStepUpGauge"
        Me.btnStepUpGauge.Size = New System.Drawing.Size(26, 26)
        Me.btnStepUpGauge.TabIndex = 1
        Me.btnStepUpGauge.Text = "+"
        '
        'btnStepDownGauge
        '
        Me.btnStepDownGauge.Location = New System.Drawing.Point(167, 26)
        Me.btnStepDownGauge.Name = "btnStepDownGauge"
        Me.btnStepDownGauge.Size = New System.Drawing.Size(26, 26)
        Me.btnStepDownGauge.TabIndex = 2
        Me.btnStepDownGauge.Text = "-"
        '
        'lblStepGauge
        '
        Me.lblStepGauge.AutoSize = True
        Me.lblStepGauge.Location = New System.Drawing.Point(196, 8)
        Me.lblStepGauge.Name = "lblStepGauge"
        Me.lblStepGauge.Text = "Step size"
        Me.lblStepGauge.Visible = False
        '
        'txtStepGauge
        '
        Me.txtStepGauge.Location = New System.Drawing.Point(199, 29)
        Me.txtStepGauge.Name = "txtStepGauge"
        Me.txtStepGauge.Size = New System.Drawing.Size(60, 20)
        Me.txtStepGauge.TabIndex = 3
        Me.txtStepGauge.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(275, 27)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(24, 23)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Button4, "Help on gauge tests")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(12, 64)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Indicator"
        '
        'cboGaugeIndicator
        '
        Me.cboGaugeIndicator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGaugeIndicator.Items.AddRange(New Object() {"Standard dial gauge", "Electronic gauge"})
        Me.cboGaugeIndicator.Location = New System.Drawing.Point(110, 61)
        Me.cboGaugeIndicator.Name = "cboGaugeIndicator"
        Me.cboGaugeIndicator.Size = New System.Drawing.Size(160, 21)
        Me.cboGaugeIndicator.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 91)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Resolution"
        '
        'txtResolution
        '
        Me.txtResolution.Location = New System.Drawing.Point(110, 88)
        Me.txtResolution.Name = "txtResolution"
        Me.txtResolution.Size = New System.Drawing.Size(80, 20)
        Me.txtResolution.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(12, 117)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Repeatability"
        '
        'txtRepeatability
        '
        Me.txtRepeatability.Location = New System.Drawing.Point(110, 114)
        Me.txtRepeatability.Name = "txtRepeatability"
        Me.txtRepeatability.Size = New System.Drawing.Size(80, 20)
        Me.txtRepeatability.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Test points"
        '
        'cboOnOffNominal
        '
        Me.cboOnOffNominal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOnOffNominal.Items.AddRange(New Object() {"Off-nominal points", "On graduation marks"})
        Me.cboOnOffNominal.Location = New System.Drawing.Point(110, 141)
        Me.cboOnOffNominal.Name = "cboOnOffNominal"
        Me.cboOnOffNominal.Size = New System.Drawing.Size(160, 21)
        Me.cboOnOffNominal.TabIndex = 8
        '
        'lbltol
        '
        Me.lbltol.AutoSize = True
        Me.lbltol.Location = New System.Drawing.Point(12, 171)
        Me.lbltol.Name = "lbltol"
        Me.lbltol.Text = "Tolerance ±"
        '
        'txtOffNominalTolerance
        '
        Me.txtOffNominalTolerance.Location = New System.Drawing.Point(110, 168)
        Me.txtOffNominalTolerance.Name = "txtOffNominalTolerance"
        Me.txtOffNominalTolerance.Size = New System.Drawing.Size(80, 20)
        Me.txtOffNominalTolerance.TabIndex = 9
        '
        'chkTrimMasses1
        '
        Me.chkTrimMasses1.AutoSize = True
        Me.chkTrimMasses1.Location = New System.Drawing.Point(15, 198)
        Me.chkTrimMasses1.Name = "chkTrimMasses1"
        Me.chkTrimMasses1.TabIndex = 10
        Me.chkTrimMasses1.Text = "Trim masses available"
        Me.chkTrimMasses1.UseVisualStyleBackColor = True
        '
        'pnlResult
        '
        Me.pnlResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlResult.Controls.Add(Me.targPnl2)
        Me.pnlResult.Controls.Add(Me.ResPanel)
        Me.pnlResult.Location = New System.Drawing.Point(336, 298)
        Me.pnlResult.Name = "pnlResult"
        Me.pnlResult.Size = New System.Drawing.Size(320, 219)
        Me.pnlResult.TabIndex = 5
        '
        'targPnl2
        '
        Me.targPnl2.Controls.Add(Me.Label24)
        Me.targPnl2.Controls.Add(Me.lblPressure)
        Me.targPnl2.Controls.Add(Me.lblUnits)
        Me.targPnl2.Controls.Add(Me.lblInverted)
        Me.targPnl2.Controls.Add(Me.Label18)
        Me.targPnl2.Controls.Add(Me.lblUnc)
        Me.targPnl2.Controls.Add(Me.Label46)
        Me.targPnl2.Controls.Add(Me.uncHlpBtn)
        Me.targPnl2.Location = New System.Drawing.Point(9, 5)
        Me.targPnl2.Name = "targPnl2"
        Me.targPnl2.Size = New System.Drawing.Size(300, 95)
        Me.targPnl2.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(3, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Calculated Pressure"
        '
        'lblPressure
        '
        Me.lblPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblPressure.Location = New System.Drawing.Point(3, 20)
        Me.lblPressure.Name = "lblPressure"
        Me.lblPressure.Size = New System.Drawing.Size(140, 30)
        Me.lblPressure.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnits
        '
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblUnits.Location = New System.Drawing.Point(146, 26)
        Me.lblUnits.Name = "lblUnits"
        '
        'lblInverted
        '
        Me.lblInverted.AutoSize = True
        Me.lblInverted.ForeColor = System.Drawing.Color.Red
        Me.lblInverted.Location = New System.Drawing.Point(150, 3)
        Me.lblInverted.Name = "lblInverted"
        Me.lblInverted.Text = "Vacuum (piston inverted)"
        Me.lblInverted.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Uncertainty ±"
        '
        'lblUnc
        '
        Me.lblUnc.AutoSize = True
        Me.lblUnc.Location = New System.Drawing.Point(90, 58)
        Me.lblUnc.Name = "lblUnc"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.DimGray
        Me.Label46.Location = New System.Drawing.Point(90, 75)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "95% confidence (k=2)"
        '
        'uncHlpBtn
        '
        Me.uncHlpBtn.Location = New System.Drawing.Point(272, 54)
        Me.uncHlpBtn.Name = "uncHlpBtn"
        Me.uncHlpBtn.Size = New System.Drawing.Size(24, 23)
        Me.uncHlpBtn.TabIndex = 0
        Me.uncHlpBtn.Text = "?"
        Me.ToolTip1.SetToolTip(Me.uncHlpBtn, "Help on the uncertainty")
        '
        'ResPanel
        '
        Me.ResPanel.Controls.Add(Me.lblWarningSign1)
        Me.ResPanel.Controls.Add(Me.lblWarning1)
        Me.ResPanel.Controls.Add(Me.lblWarningSign2)
        Me.ResPanel.Controls.Add(Me.lblWarning2)
        Me.ResPanel.Controls.Add(Me.resultSubPnl)
        Me.ResPanel.Location = New System.Drawing.Point(9, 103)
        Me.ResPanel.Name = "ResPanel"
        Me.ResPanel.Size = New System.Drawing.Size(300, 108)
        Me.ResPanel.TabIndex = 1
        '
        'lblWarningSign1
        '
        Me.lblWarningSign1.BackColor = System.Drawing.Color.Gold
        Me.lblWarningSign1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblWarningSign1.Location = New System.Drawing.Point(3, 3)
        Me.lblWarningSign1.Name = "lblWarningSign1"
        Me.lblWarningSign1.Size = New System.Drawing.Size(16, 16)
        Me.lblWarningSign1.Text = "!"
        Me.lblWarningSign1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarningSign1.Visible = False
        '
        'lblWarning1
        '
        Me.lblWarning1.ForeColor = System.Drawing.Color.Red
        Me.lblWarning1.Location = New System.Drawing.Point(24, 3)
        Me.lblWarning1.Name = "lblWarning1"
        Me.lblWarning1.Size = New System.Drawing.Size(273, 30)
        '
        'lblWarningSign2
        '
        Me.lblWarningSign2.BackColor = System.Drawing.Color.Gold
        Me.lblWarningSign2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblWarningSign2.Location = New System.Drawing.Point(3, 36)
        Me.lblWarningSign2.Name = "lblWarningSign2"
        Me.lblWarningSign2.Size = New System.Drawing.Size(16, 16)
        Me.lblWarningSign2.Text = "!"
        Me.lblWarningSign2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarningSign2.Visible = False
        '
        'lblWarning2
        '
        Me.lblWarning2.ForeColor = System.Drawing.Color.Red
        Me.lblWarning2.Location = New System.Drawing.Point(24, 36)
        Me.lblWarning2.Name = "lblWarning2"
        Me.lblWarning2.Size = New System.Drawing.Size(273, 30)
        '
        'resultSubPnl
        '
        Me.resultSubPnl.Controls.Add(Me.Panel4)
        Me.resultSubPnl.Location = New System.Drawing.Point(0, 68)
        Me.resultSubPnl.Name = "resultSubPnl"
        Me.resultSubPnl.Size = New System.Drawing.Size(300, 40)
        Me.resultSubPnl.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.lblCodeResult)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.lblTrimResult)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Weights to load:"
        '
        'lblCodeResult
        '
        Me.lblCodeResult.AutoSize = True
        Me.lblCodeResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCodeResult.Location = New System.Drawing.Point(100, 3)
        Me.lblCodeResult.Name = "lblCodeResult"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Trim mass (g):"
        '
        'lblTrimResult
        '
        Me.lblTrimResult.AutoSize = True
        Me.lblTrimResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTrimResult.Location = New System.Drawing.Point(100, 21)
        Me.lblTrimResult.Name = "lblTrimResult"
        '
        'WeightsPanel
        '
        Me.WeightsPanel.BackColor = System.Drawing.Color.White
        Me.WeightsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WeightsPanel.Location = New System.Drawing.Point(664, 30)
        Me.WeightsPanel.Name = "WeightsPanel"
        Me.WeightsPanel.Size = New System.Drawing.Size(312, 487)
        Me.WeightsPanel.TabIndex = 6
        '
        'MultiPanel
        '
        Me.MultiPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiPanel.Controls.Add(Me.startLbl)
        Me.MultiPanel.Controls.Add(Me.Label11)
        Me.MultiPanel.Controls.Add(Me.minP)
        Me.MultiPanel.Controls.Add(Me.Label12)
        Me.MultiPanel.Controls.Add(Me.maxP)
        Me.MultiPanel.Controls.Add(Me.Label20)
        Me.MultiPanel.Controls.Add(Me.incrP)
        Me.MultiPanel.Controls.Add(Me.Panel5)
        Me.MultiPanel.Controls.Add(Me.Generate)
        Me.MultiPanel.Controls.Add(Me.Reset)
        Me.MultiPanel.Controls.Add(Me.Panel6)
        Me.MultiPanel.Controls.Add(Me.Label26)
        Me.MultiPanel.Controls.Add(Me.Button10)
        Me.MultiPanel.Enabled = False
        Me.MultiPanel.Location = New System.Drawing.Point(664, 30)
        Me.MultiPanel.Name = "MultiPanel"
        Me.MultiPanel.Size = New System.Drawing.Size(312, 487)
        Me.MultiPanel.TabIndex = 7
        Me.MultiPanel.Visible = False
        '
        'startLbl
        '
        Me.startLbl.AutoSize = True
        Me.startLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.startLbl.Location = New System.Drawing.Point(6, 6)
        Me.startLbl.Name = "startLbl"
        Me.startLbl.Text = "MultiPoint Test List"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Minimum"
        '
        'minP
        '
        Me.minP.Location = New System.Drawing.Point(80, 29)
        Me.minP.Name = "minP"
        Me.minP.Size = New System.Drawing.Size(80, 20)
        Me.minP.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Maximum"
        '
        'maxP
        '
        Me.maxP.Location = New System.Drawing.Point(80, 55)
        Me.maxP.Name = "maxP"
        Me.maxP.Size = New System.Drawing.Size(80, 20)
        Me.maxP.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 84)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Increment"
        '
        'incrP
        '
        Me.incrP.Location = New System.Drawing.Point(80, 81)
        Me.incrP.Name = "incrP"
        Me.incrP.Size = New System.Drawing.Size(80, 20)
        Me.incrP.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RisingRadio)
        Me.Panel5.Controls.Add(Me.FallingRadio)
        Me.Panel5.Controls.Add(Me.RiseFallRadio)
        Me.Panel5.Location = New System.Drawing.Point(175, 27)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(130, 76)
        Me.Panel5.TabIndex = 3
        '
        'RisingRadio
        '
        Me.RisingRadio.AutoSize = True
        Me.RisingRadio.Checked = True
        Me.RisingRadio.Location = New System.Drawing.Point(3, 3)
        Me.RisingRadio.Name = "RisingRadio"
        Me.RisingRadio.TabIndex = 0
        Me.RisingRadio.TabStop = True
        Me.RisingRadio.Text = "Rising"
        Me.RisingRadio.UseVisualStyleBackColor = True
        '
        'FallingRadio
        '
        Me.FallingRadio.AutoSize = True
        Me.FallingRadio.Location = New System.Drawing.Point(3, 27)
        Me.FallingRadio.Name = "FallingRadio"
        Me.FallingRadio.TabIndex = 1
        Me.FallingRadio.Text = "Falling"
        Me.FallingRadio.UseVisualStyleBackColor = True
        '
        'RiseFallRadio
        '
        Me.RiseFallRadio.AutoSize = True
        Me.RiseFallRadio.Location = New System.Drawing.Point(3, 51)
        Me.RiseFallRadio.Name = "RiseFallRadio"
        Me.RiseFallRadio.TabIndex = 2
        Me.RiseFallRadio.Text = "Rising && falling"
        Me.RiseFallRadio.UseVisualStyleBackColor = True
        '
        'Generate
        '
        Me.Generate.Location = New System.Drawing.Point(9, 112)
        Me.Generate.Name = "Generate"
        Me.Generate.Size = New System.Drawing.Size(100, 25)
        Me.Generate.TabIndex = 4
        Me.Generate.Text = "Generate"
        '
        'Reset
        '
        Me.Reset.Location = New System.Drawing.Point(115, 112)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(100, 25)
        Me.Reset.TabIndex = 5
        Me.Reset.Text = "Clear List"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.pointsList)
        Me.Panel6.Location = New System.Drawing.Point(9, 145)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(292, 270)
        Me.Panel6.TabIndex = 6
        '
        'pointsList
        '
        Me.pointsList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.pointsList.BackgroundColor = System.Drawing.Color.White
        Me.pointsList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.pointsList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.targetPoint})
        Me.pointsList.ContextMenuStrip = Me.ContextMenuStrip1
        Me.pointsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pointsList.Name = "pointsList"
        Me.pointsList.TabIndex = 0
        '
        'targetPoint
        '
        Me.targetPoint.HeaderText = "Target Pressure"
        Me.targetPoint.Name = "targetPoint"
        Me.targetPoint.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(6, 420)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(298, 28)
        Me.Label26.Text = "Right-click a point to insert or delete one."
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(9, 450)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(200, 27)
        Me.Button10.TabIndex = 7
        Me.Button10.Text = "Add Points to Test Builder"
        '
        'tbPanel
        '
        Me.tbPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPanel.Controls.Add(Me.Label37)
        Me.tbPanel.Controls.Add(Me.TBmemoryLbl)
        Me.tbPanel.Controls.Add(Me.AddPoint)
        Me.tbPanel.Controls.Add(Me.ShowTable)
        Me.tbPanel.Controls.Add(Me.ResetTB)
        Me.tbPanel.Controls.Add(Me.snglmultiBtn)
        Me.tbPanel.Controls.Add(Me.linklbl)
        Me.tbPanel.Controls.Add(Me.TBhlpBtn)
        Me.tbPanel.Location = New System.Drawing.Point(8, 523)
        Me.tbPanel.Name = "tbPanel"
        Me.tbPanel.Size = New System.Drawing.Size(968, 40)
        Me.tbPanel.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(6, 12)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Test Builder:"
        '
        'TBmemoryLbl
        '
        Me.TBmemoryLbl.AutoSize = True
        Me.TBmemoryLbl.Location = New System.Drawing.Point(92, 12)
        Me.TBmemoryLbl.Name = "TBmemoryLbl"
        Me.TBmemoryLbl.Text = "Empty"
        Me.ToolTip1.SetToolTip(Me.TBmemoryLbl, "Points in the Test Builder")
        '
        'AddPoint
        '
        Me.AddPoint.Location = New System.Drawing.Point(140, 6)
        Me.AddPoint.Name = "AddPoint"
        Me.AddPoint.Size = New System.Drawing.Size(140, 27)
        Me.AddPoint.TabIndex = 0
        Me.AddPoint.Text = "Add Point (Ctrl+A)"
        '
        'ShowTable
        '
        Me.ShowTable.Location = New System.Drawing.Point(286, 6)
        Me.ShowTable.Name = "ShowTable"
        Me.ShowTable.Size = New System.Drawing.Size(130, 27)
        Me.ShowTable.TabIndex = 1
        Me.ShowTable.Text = "Show Test Builder"
        '
        'ResetTB
        '
        Me.ResetTB.Location = New System.Drawing.Point(422, 6)
        Me.ResetTB.Name = "ResetTB"
        Me.ResetTB.Size = New System.Drawing.Size(130, 27)
        Me.ResetTB.TabIndex = 2
        Me.ResetTB.Text = "Clear Test Builder"
        '
        'snglmultiBtn
        '
        Me.snglmultiBtn.Location = New System.Drawing.Point(655, 6)
        Me.snglmultiBtn.Name = "snglmultiBtn"
        Me.snglmultiBtn.Size = New System.Drawing.Size(190, 27)
        Me.snglmultiBtn.TabIndex = 3
        Me.snglmultiBtn.Text = "Switch to MultiPoint Mode"
        '
        'linklbl
        '
        Me.linklbl.AutoSize = True
        Me.linklbl.Location = New System.Drawing.Point(851, 12)
        Me.linklbl.Name = "linklbl"
        Me.linklbl.TabIndex = 4
        Me.linklbl.TabStop = True
        Me.linklbl.Text = "Switch mode"
        '
        'TBhlpBtn
        '
        Me.TBhlpBtn.Location = New System.Drawing.Point(936, 6)
        Me.TBhlpBtn.Name = "TBhlpBtn"
        Me.TBhlpBtn.Size = New System.Drawing.Size(24, 27)
        Me.TBhlpBtn.TabIndex = 5
        Me.TBhlpBtn.Text = "?"
        Me.ToolTip1.SetToolTip(Me.TBhlpBtn, "Help on the Test Builder")
        '
        'PressureForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(984, 571)
        Me.Controls.Add(Me.MultiPanel)
        Me.Controls.Add(Me.WeightsPanel)
        Me.Controls.Add(Me.pnlPressure)
        Me.Controls.Add(Me.pnlResult)
        Me.Controls.Add(Me.pnlPiston)
        Me.Controls.Add(Me.pnlEnvironment)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "PressureForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlPiston.ResumeLayout(False)
        Me.pnlPiston.PerformLayout()
        Me.TesterInfoPnl.ResumeLayout(False)
        Me.TesterInfoPnl.PerformLayout()
        Me.pnlEnvironment.ResumeLayout(False)
        Me.pnlEnvironment.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlPressure.ResumeLayout(False)
        Me.TargetContrlPnl.ResumeLayout(False)
        Me.TargPressPnl.ResumeLayout(False)
        Me.targPnl1.ResumeLayout(False)
        Me.targPnl1.PerformLayout()
        Me.TolPanel.ResumeLayout(False)
        Me.TolPanel.PerformLayout()
        Me.WeightStackPnl.ResumeLayout(False)
        Me.WeightStackPnl.PerformLayout()
        Me.IntrPnl.ResumeLayout(False)
        Me.IntrPnl.PerformLayout()
        Me.pnlResult.ResumeLayout(False)
        Me.targPnl2.ResumeLayout(False)
        Me.targPnl2.PerformLayout()
        Me.ResPanel.ResumeLayout(False)
        Me.resultSubPnl.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.MultiPanel.ResumeLayout(False)
        Me.MultiPanel.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.pointsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPanel.ResumeLayout(False)
        Me.tbPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
