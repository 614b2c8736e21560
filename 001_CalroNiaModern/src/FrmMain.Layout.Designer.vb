Partial Class FrmMain
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.SBLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator23 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblFasli = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator15 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblVill = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator16 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblTaluk = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblDist = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator13 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblAppMode = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator24 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblVillE = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator25 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblTalukE = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator26 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblDistE = New Telerik.WinControls.UI.RadLabelElement()
        Me.MainCmd = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.TB1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.btnMasterr = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.mnuIrrClass = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem3 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuPoromClass = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem4 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuCrops = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem5 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuBuild = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem10 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuStruct = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem11 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuDates = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem12 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuVill = New Telerik.WinControls.UI.RadMenuItem()
        Me.CommandBarSeparator11 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnExtractor = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator22 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnImports = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.mnuImportA = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuImportARegLand = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem7 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuImportARegNatham = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem6 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuImportC = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuImportLandChitta = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem8 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuImportNathamChitta = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem9 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuAdangalImport = New Telerik.WinControls.UI.RadMenuItem()
        Me.sepImp = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnAReg = New Telerik.WinControls.UI.CommandBarButton()
        Me.btnAdangall = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.mnuNewAdangal = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem13 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuAdangalList = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem14 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuAbs = New Telerik.WinControls.UI.RadMenuItem()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnPreview = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnAdangal = New Telerik.WinControls.UI.CommandBarButton()
        Me.btnExport = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.mnuPunchai = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuPunchaii = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuNanchaiPorom = New Telerik.WinControls.UI.RadMenuItem()
        Me.sepExport = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnChitta = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btn1A = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnRain = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.mnuRainEntry = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem2 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuRainRep = New Telerik.WinControls.UI.RadMenuItem()
        Me.CommandBarSeparator18 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnBMemo = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnBills = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator27 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnThandal = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator21 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnAcct14 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btn10Part2 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator9 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnAbs = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnBackup = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator10 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnSettings = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnAbout = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnCerts = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator20 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnCalc = New Telerik.WinControls.UI.CommandBarButton()
        Me.TB2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.btnVillage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator12 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnUpd = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator14 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnWeb = New Telerik.WinControls.UI.CommandBarButton()
        Me.btnAdang = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarButton1 = New Telerik.WinControls.UI.CommandBarButton()
        Me.BG1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VillageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CertificatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtractorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.IrrigationSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LandClassificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CropsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StructuresInLandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncroachmentTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IrusalDatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HamletVillagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ARegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RuralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NathamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChittaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RuralToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NathamToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdangalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ARegToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChittaAcct101ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdangalAcct2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.AbstractToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CultivationAcct1And1AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RainAcct20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RainReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EncroachmentAcct71ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Acct102ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThandalAcct13ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Acct14ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ApplicationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotepadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.LicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.WebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalroNiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainCmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.SBLabel, Me.CommandBarSeparator23, Me.lblFasli, Me.CommandBarSeparator15, Me.lblVill, Me.CommandBarSeparator16, Me.lblTaluk, Me.CommandBarSeparator17, Me.lblDist, Me.CommandBarSeparator13, Me.lblAppMode, Me.CommandBarSeparator24, Me.lblVillE, Me.CommandBarSeparator25, Me.lblTalukE, Me.CommandBarSeparator26, Me.lblDistE})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 474)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1370, 28)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 7
        '
        'SBLabel
        '
        Me.SBLabel.AutoSize = False
        Me.SBLabel.Bounds = New System.Drawing.Rectangle(0, 0, 550, 18)
        Me.SBLabel.Name = "SBLabel"
        Me.RadStatusStrip1.SetSpring(Me.SBLabel, False)
        Me.SBLabel.Text = " Status ..."
        Me.SBLabel.TextWrap = True
        '
        'CommandBarSeparator23
        '
        Me.CommandBarSeparator23.Name = "CommandBarSeparator23"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator23, False)
        Me.CommandBarSeparator23.VisibleInOverflowMenu = False
        '
        'lblFasli
        '
        Me.lblFasli.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFasli.Name = "lblFasli"
        Me.RadStatusStrip1.SetSpring(Me.lblFasli, False)
        Me.lblFasli.Text = ""
        Me.lblFasli.TextWrap = True
        Me.lblFasli.ToolTipText = "gryp : 1431"
        '
        'CommandBarSeparator15
        '
        Me.CommandBarSeparator15.Name = "CommandBarSeparator15"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator15, False)
        Me.CommandBarSeparator15.VisibleInOverflowMenu = False
        '
        'lblVill
        '
        Me.lblVill.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVill.Name = "lblVill"
        Me.RadStatusStrip1.SetSpring(Me.lblVill, False)
        Me.lblVill.Text = "fpuhkk;"
        Me.lblVill.TextWrap = True
        Me.lblVill.ToolTipText = "Village"
        '
        'CommandBarSeparator16
        '
        Me.CommandBarSeparator16.Name = "CommandBarSeparator16"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator16, False)
        Me.CommandBarSeparator16.VisibleInOverflowMenu = False
        '
        'lblTaluk
        '
        Me.lblTaluk.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaluk.Name = "lblTaluk"
        Me.RadStatusStrip1.SetSpring(Me.lblTaluk, False)
        Me.lblTaluk.Text = "tl;lk;"
        Me.lblTaluk.TextWrap = True
        Me.lblTaluk.ToolTipText = "Taluk"
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator17, False)
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'lblDist
        '
        Me.lblDist.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist.Name = "lblDist"
        Me.RadStatusStrip1.SetSpring(Me.lblDist, False)
        Me.lblDist.Text = "khtl;lk;"
        Me.lblDist.TextWrap = True
        Me.lblDist.ToolTipText = "District"
        '
        'CommandBarSeparator13
        '
        Me.CommandBarSeparator13.Name = "CommandBarSeparator13"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator13, False)
        Me.CommandBarSeparator13.VisibleInOverflowMenu = False
        '
        'lblAppMode
        '
        Me.lblAppMode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppMode.Name = "lblAppMode"
        Me.RadStatusStrip1.SetSpring(Me.lblAppMode, False)
        Me.lblAppMode.Text = "AppMode"
        Me.lblAppMode.TextWrap = True
        Me.lblAppMode.ToolTipText = "Application Mode"
        '
        'CommandBarSeparator24
        '
        Me.CommandBarSeparator24.Name = "CommandBarSeparator24"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator24, False)
        Me.CommandBarSeparator24.VisibleInOverflowMenu = False
        '
        'lblVillE
        '
        Me.lblVillE.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVillE.Name = "lblVillE"
        Me.RadStatusStrip1.SetSpring(Me.lblVillE, False)
        Me.lblVillE.Text = "Village"
        Me.lblVillE.TextWrap = True
        '
        'CommandBarSeparator25
        '
        Me.CommandBarSeparator25.Name = "CommandBarSeparator25"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator25, False)
        Me.CommandBarSeparator25.VisibleInOverflowMenu = False
        '
        'lblTalukE
        '
        Me.lblTalukE.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTalukE.Name = "lblTalukE"
        Me.RadStatusStrip1.SetSpring(Me.lblTalukE, False)
        Me.lblTalukE.Text = "Taluk"
        Me.lblTalukE.TextWrap = True
        '
        'CommandBarSeparator26
        '
        Me.CommandBarSeparator26.Name = "CommandBarSeparator26"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator26, False)
        Me.CommandBarSeparator26.VisibleInOverflowMenu = False
        '
        'lblDistE
        '
        Me.lblDistE.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistE.Name = "lblDistE"
        Me.RadStatusStrip1.SetSpring(Me.lblDistE, False)
        Me.lblDistE.Text = "District"
        Me.lblDistE.TextWrap = True
        '
        'MainCmd
        '
        Me.MainCmd.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainCmd.Location = New System.Drawing.Point(0, 24)
        Me.MainCmd.Name = "MainCmd"
        Me.MainCmd.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.MainCmd.Size = New System.Drawing.Size(1370, 57)
        Me.MainCmd.TabIndex = 9
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.TB1, Me.TB2})
        '
        'TB1
        '
        Me.TB1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.TB1.DisplayName = "CommandBarStripElement1"
        Me.TB1.Enabled = False
        Me.TB1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.btnMasterr, Me.CommandBarSeparator11, Me.btnExtractor, Me.CommandBarSeparator22, Me.btnImports, Me.sepImp, Me.btnAReg, Me.btnAdangall, Me.CommandBarSeparator1, Me.btnPreview, Me.CommandBarSeparator2, Me.btnAdangal, Me.btnExport, Me.sepExport, Me.btnChitta, Me.CommandBarSeparator3, Me.btn1A, Me.CommandBarSeparator4, Me.btnRain, Me.CommandBarSeparator18, Me.btnBMemo, Me.CommandBarSeparator5, Me.btnBills, Me.CommandBarSeparator27, Me.btnThandal, Me.CommandBarSeparator21, Me.btnAcct14, Me.CommandBarSeparator8, Me.btn10Part2, Me.CommandBarSeparator9, Me.btnAbs, Me.CommandBarSeparator19, Me.btnBackup, Me.CommandBarSeparator10, Me.btnSettings, Me.CommandBarSeparator6, Me.btnAbout, Me.CommandBarSeparator7, Me.btnCerts, Me.CommandBarSeparator20, Me.btnCalc})
        Me.TB1.Name = "TB1"
        Me.TB1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.TB1.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'btnMasterr
        '
        Me.btnMasterr.ClipText = False
        Me.btnMasterr.DisplayName = "CommandBarDropDownButton1"
        Me.btnMasterr.DrawText = True
        Me.btnMasterr.Image = CType(resources.GetObject("btnMasterr.Image"), System.Drawing.Image)
        Me.btnMasterr.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuIrrClass, Me.RadMenuSeparatorItem3, Me.mnuPoromClass, Me.RadMenuSeparatorItem4, Me.mnuCrops, Me.RadMenuSeparatorItem5, Me.mnuBuild, Me.RadMenuSeparatorItem10, Me.mnuStruct, Me.RadMenuSeparatorItem11, Me.mnuDates, Me.RadMenuSeparatorItem12, Me.mnuVill})
        Me.btnMasterr.Name = "btnMasterr"
        Me.btnMasterr.Text = "Master"
        Me.btnMasterr.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMasterr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMasterr.TextOrientation = System.Windows.Forms.Orientation.Horizontal
        Me.btnMasterr.ToolTipText = "Master Records"
        '
        'mnuIrrClass
        '
        Me.mnuIrrClass.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuIrrClass.Name = "mnuIrrClass"
        Me.mnuIrrClass.Text = "ghrdk; tifghL"
        '
        'RadMenuSeparatorItem3
        '
        Me.RadMenuSeparatorItem3.Name = "RadMenuSeparatorItem3"
        Me.RadMenuSeparatorItem3.Text = "RadMenuSeparatorItem3"
        Me.RadMenuSeparatorItem3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuPoromClass
        '
        Me.mnuPoromClass.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPoromClass.Name = "mnuPoromClass"
        Me.mnuPoromClass.Text = "g[wk;Bghf;F jd;ik"
        '
        'RadMenuSeparatorItem4
        '
        Me.RadMenuSeparatorItem4.Name = "RadMenuSeparatorItem4"
        Me.RadMenuSeparatorItem4.Text = "RadMenuSeparatorItem4"
        Me.RadMenuSeparatorItem4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuCrops
        '
        Me.mnuCrops.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCrops.Name = "mnuCrops"
        Me.mnuCrops.Text = "gapu;fs;"
        '
        'RadMenuSeparatorItem5
        '
        Me.RadMenuSeparatorItem5.Name = "RadMenuSeparatorItem5"
        Me.RadMenuSeparatorItem5.Text = "RadMenuSeparatorItem5"
        Me.RadMenuSeparatorItem5.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuBuild
        '
        Me.mnuBuild.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuBuild.Name = "mnuBuild"
        Me.mnuBuild.Text = "Mf;fukz tif"
        '
        'RadMenuSeparatorItem10
        '
        Me.RadMenuSeparatorItem10.Name = "RadMenuSeparatorItem10"
        Me.RadMenuSeparatorItem10.Text = "RadMenuSeparatorItem10"
        Me.RadMenuSeparatorItem10.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuStruct
        '
        Me.mnuStruct.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuStruct.Name = "mnuStruct"
        Me.mnuStruct.Text = "epyj;jpYs;s mikg;g[fs;"
        '
        'RadMenuSeparatorItem11
        '
        Me.RadMenuSeparatorItem11.Name = "RadMenuSeparatorItem11"
        Me.RadMenuSeparatorItem11.Text = "RadMenuSeparatorItem11"
        Me.RadMenuSeparatorItem11.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuDates
        '
        Me.mnuDates.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDates.Name = "mnuDates"
        Me.mnuDates.Text = "nUrhy; Bjjpfs;"
        '
        'RadMenuSeparatorItem12
        '
        Me.RadMenuSeparatorItem12.Name = "RadMenuSeparatorItem12"
        Me.RadMenuSeparatorItem12.Text = "RadMenuSeparatorItem12"
        Me.RadMenuSeparatorItem12.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuVill
        '
        Me.mnuVill.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVill.Name = "mnuVill"
        Me.mnuVill.Text = "Ff;fpuhkA;fs;"
        '
        'CommandBarSeparator11
        '
        Me.CommandBarSeparator11.DisplayName = "CommandBarSeparator11"
        Me.CommandBarSeparator11.Name = "CommandBarSeparator11"
        Me.CommandBarSeparator11.VisibleInOverflowMenu = False
        '
        'btnExtractor
        '
        Me.btnExtractor.DisplayName = "CommandBarButton2"
        Me.btnExtractor.DrawText = True
        Me.btnExtractor.Image = CType(resources.GetObject("btnExtractor.Image"), System.Drawing.Image)
        Me.btnExtractor.ImageAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.btnExtractor.Name = "btnExtractor"
        Me.btnExtractor.Text = "Extractor"
        Me.btnExtractor.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExtractor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExtractor.ToolTipText = "Data Extractor"
        '
        'CommandBarSeparator22
        '
        Me.CommandBarSeparator22.DisplayName = "CommandBarSeparator22"
        Me.CommandBarSeparator22.Name = "CommandBarSeparator22"
        Me.CommandBarSeparator22.VisibleInOverflowMenu = False
        '
        'btnImports
        '
        Me.btnImports.DisplayName = "CommandBarDropDownButton1"
        Me.btnImports.DrawImage = True
        Me.btnImports.DrawText = True
        Me.btnImports.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImports.Image = CType(resources.GetObject("btnImports.Image"), System.Drawing.Image)
        Me.btnImports.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuImportA, Me.RadMenuSeparatorItem6, Me.mnuImportC, Me.RadMenuSeparatorItem9, Me.mnuAdangalImport})
        Me.btnImports.Name = "btnImports"
        Me.btnImports.Text = "Import"
        Me.btnImports.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImports.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImports.TextOrientation = System.Windows.Forms.Orientation.Horizontal
        Me.btnImports.ToolTipText = "Import DVAO Files"
        '
        'mnuImportA
        '
        Me.mnuImportA.DescriptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.mnuImportA.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuImportA.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuImportARegLand, Me.RadMenuSeparatorItem7, Me.mnuImportARegNatham})
        Me.mnuImportA.Name = "mnuImportA"
        Me.mnuImportA.Text = "'m'-gjpBtL"
        '
        'mnuImportARegLand
        '
        Me.mnuImportARegLand.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuImportARegLand.Name = "mnuImportARegLand"
        Me.mnuImportARegLand.Text = "epyk;"
        '
        'RadMenuSeparatorItem7
        '
        Me.RadMenuSeparatorItem7.Name = "RadMenuSeparatorItem7"
        Me.RadMenuSeparatorItem7.Text = "RadMenuSeparatorItem7"
        Me.RadMenuSeparatorItem7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuImportARegNatham
        '
        Me.mnuImportARegNatham.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuImportARegNatham.Name = "mnuImportARegNatham"
        Me.mnuImportARegNatham.Text = "ej;jk;"
        '
        'RadMenuSeparatorItem6
        '
        Me.RadMenuSeparatorItem6.Name = "RadMenuSeparatorItem6"
        Me.RadMenuSeparatorItem6.Text = "RadMenuSeparatorItem6"
        Me.RadMenuSeparatorItem6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuImportC
        '
        Me.mnuImportC.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuImportC.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuImportLandChitta, Me.RadMenuSeparatorItem8, Me.mnuImportNathamChitta})
        Me.mnuImportC.Name = "mnuImportC"
        Me.mnuImportC.Text = "rpl;lh"
        '
        'mnuImportLandChitta
        '
        Me.mnuImportLandChitta.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuImportLandChitta.Name = "mnuImportLandChitta"
        Me.mnuImportLandChitta.Text = "epyk;"
        '
        'RadMenuSeparatorItem8
        '
        Me.RadMenuSeparatorItem8.Name = "RadMenuSeparatorItem8"
        Me.RadMenuSeparatorItem8.Text = "RadMenuSeparatorItem8"
        Me.RadMenuSeparatorItem8.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuImportNathamChitta
        '
        Me.mnuImportNathamChitta.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuImportNathamChitta.Name = "mnuImportNathamChitta"
        Me.mnuImportNathamChitta.Text = "ej;jk;"
        '
        'RadMenuSeparatorItem9
        '
        Me.RadMenuSeparatorItem9.Name = "RadMenuSeparatorItem9"
        Me.RadMenuSeparatorItem9.Text = "RadMenuSeparatorItem9"
        Me.RadMenuSeparatorItem9.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuAdangalImport
        '
        Me.mnuAdangalImport.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAdangalImport.Name = "mnuAdangalImport"
        Me.mnuAdangalImport.Text = "mlA;fy;"
        Me.mnuAdangalImport.ToolTipText = "Import AReg for Adangal"
        '
        'sepImp
        '
        Me.sepImp.DisplayName = "CommandBarSeparator8"
        Me.sepImp.Name = "sepImp"
        Me.sepImp.VisibleInOverflowMenu = False
        '
        'btnAReg
        '
        Me.btnAReg.DisplayName = "CommandBarButton2"
        Me.btnAReg.DrawText = True
        Me.btnAReg.Image = CType(resources.GetObject("btnAReg.Image"), System.Drawing.Image)
        Me.btnAReg.Name = "btnAReg"
        Me.btnAReg.Text = "A-Register"
        Me.btnAReg.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAReg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAReg.ToolTipText = "Village A-Register"
        '
        'btnAdangall
        '
        Me.btnAdangall.DisplayName = "CommandBarDropDownButton1"
        Me.btnAdangall.DrawText = True
        Me.btnAdangall.Image = My.Resources.Resources.Bible
        Me.btnAdangall.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuNewAdangal, Me.RadMenuSeparatorItem13, Me.mnuAdangalList, Me.RadMenuSeparatorItem14, Me.mnuAbs})
        Me.btnAdangall.Name = "btnAdangall"
        Me.btnAdangall.Text = "Adangal"
        Me.btnAdangall.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdangall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdangall.ToolTipText = "Adangal"
        '
        'mnuNewAdangal
        '
        Me.mnuNewAdangal.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuNewAdangal.Name = "mnuNewAdangal"
        Me.mnuNewAdangal.Text = "g[jpa mlA;fy;"
        '
        'RadMenuSeparatorItem13
        '
        Me.RadMenuSeparatorItem13.Name = "RadMenuSeparatorItem13"
        Me.RadMenuSeparatorItem13.Text = "RadMenuSeparatorItem13"
        Me.RadMenuSeparatorItem13.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuAdangalList
        '
        Me.mnuAdangalList.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAdangalList.Name = "mnuAdangalList"
        Me.mnuAdangalList.Text = "mlA;fy; tptuk;"
        '
        'RadMenuSeparatorItem14
        '
        Me.RadMenuSeparatorItem14.Name = "RadMenuSeparatorItem14"
        Me.RadMenuSeparatorItem14.Text = "RadMenuSeparatorItem14"
        Me.RadMenuSeparatorItem14.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuAbs
        '
        Me.mnuAbs.Font = New System.Drawing.Font("Diamond", 9.75!)
        Me.mnuAbs.Name = "mnuAbs"
        Me.mnuAbs.Text = "bjhFg;g["
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.AccessibleDescription = "CommandBarSeparator1"
        Me.CommandBarSeparator1.AccessibleName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'btnPreview
        '
        Me.btnPreview.DisplayName = "CommandBarButton2"
        Me.btnPreview.DrawText = True
        Me.btnPreview.Image = My.Resources.Resources.Groups1
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPreview.ToolTipText = "Adangal Preview"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.AccessibleDescription = "CommandBarSeparator2"
        Me.CommandBarSeparator2.AccessibleName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'btnAdangal
        '
        Me.btnAdangal.DisplayName = "CommandBarButton1"
        Me.btnAdangal.DrawText = True
        Me.btnAdangal.Image = My.Resources.Resources.Power___Switch_User
        Me.btnAdangal.Name = "btnAdangal"
        Me.btnAdangal.Text = "Export"
        Me.btnAdangal.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdangal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdangal.ToolTipText = "Export Adangal"
        '
        'btnExport
        '
        Me.btnExport.DisplayName = "CommandBarDropDownButton1"
        Me.btnExport.DrawText = True
        Me.btnExport.Image = My.Resources.Resources.Power___Switch_User
        Me.btnExport.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuPunchai, Me.RadMenuSeparatorItem1, Me.mnuPunchaii, Me.mnuSep, Me.mnuNanchaiPorom})
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Text = "Export"
        Me.btnExport.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExport.ToolTipText = "Export Adangal"
        Me.btnExport.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'mnuPunchai
        '
        Me.mnuPunchai.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPunchai.Name = "mnuPunchai"
        Me.mnuPunchai.Text = "g[d;bra; mlA;fy;"
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuPunchaii
        '
        Me.mnuPunchaii.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPunchaii.Name = "mnuPunchaii"
        Me.mnuPunchaii.Text = "g[d;bra; mlA;fy;"
        Me.mnuPunchaii.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'mnuSep
        '
        Me.mnuSep.Name = "mnuSep"
        Me.mnuSep.Text = "RadMenuSeparatorItem3"
        Me.mnuSep.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuSep.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'mnuNanchaiPorom
        '
        Me.mnuNanchaiPorom.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuNanchaiPorom.Name = "mnuNanchaiPorom"
        Me.mnuNanchaiPorom.Text = "ed;ir mlA;fy; kw;Wk; g[wk;Bghf;F mlA;fy;"
        '
        'sepExport
        '
        Me.sepExport.AccessibleDescription = "CommandBarSeparator9"
        Me.sepExport.AccessibleName = "CommandBarSeparator9"
        Me.sepExport.DisplayName = "CommandBarSeparator9"
        Me.sepExport.Name = "sepExport"
        Me.sepExport.VisibleInOverflowMenu = False
        '
        'btnChitta
        '
        Me.btnChitta.DisplayName = "CommandBarButton3"
        Me.btnChitta.DrawText = True
        Me.btnChitta.Image = My.Resources.Resources.Documents_Library
        Me.btnChitta.Name = "btnChitta"
        Me.btnChitta.Text = "Chitta"
        Me.btnChitta.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnChitta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnChitta.ToolTipText = "Chitta"
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.AccessibleDescription = "CommandBarSeparator3"
        Me.CommandBarSeparator3.AccessibleName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'btn1A
        '
        Me.btn1A.DisplayName = "CommandBarButton4"
        Me.btn1A.DrawText = True
        Me.btn1A.Image = My.Resources.Resources.My_Apps
        Me.btn1A.Name = "btn1A"
        Me.btn1A.Text = "1 & 1A"
        Me.btn1A.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btn1A.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn1A.ToolTipText = "Vill Acct. 1 & 1A"
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.AccessibleDescription = "CommandBarSeparator4"
        Me.CommandBarSeparator4.AccessibleName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'btnRain
        '
        Me.btnRain.DisplayName = "CommandBarDropDownButton1"
        Me.btnRain.DrawText = True
        Me.btnRain.Image = CType(resources.GetObject("btnRain.Image"), System.Drawing.Image)
        Me.btnRain.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuRainEntry, Me.RadMenuSeparatorItem2, Me.mnuRainRep})
        Me.btnRain.Name = "btnRain"
        Me.btnRain.Text = "Rain"
        Me.btnRain.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRain.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRain.ToolTipText = "Rain Accts"
        '
        'mnuRainEntry
        '
        Me.mnuRainEntry.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRainEntry.Name = "mnuRainEntry"
        Me.mnuRainEntry.Text = "kiH gjpt["
        '
        'RadMenuSeparatorItem2
        '
        Me.RadMenuSeparatorItem2.Name = "RadMenuSeparatorItem2"
        Me.RadMenuSeparatorItem2.Text = "RadMenuSeparatorItem2"
        Me.RadMenuSeparatorItem2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuRainRep
        '
        Me.mnuRainRep.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRainRep.Name = "mnuRainRep"
        Me.mnuRainRep.Text = "kiH mwpf;if"
        '
        'CommandBarSeparator18
        '
        Me.CommandBarSeparator18.DisplayName = "CommandBarSeparator18"
        Me.CommandBarSeparator18.Name = "CommandBarSeparator18"
        Me.CommandBarSeparator18.VisibleInOverflowMenu = False
        '
        'btnBMemo
        '
        Me.btnBMemo.DisplayName = "CommandBarButton5"
        Me.btnBMemo.DrawText = True
        Me.btnBMemo.Image = My.Resources.Resources.User_Accounts_alt1
        Me.btnBMemo.Name = "btnBMemo"
        Me.btnBMemo.Text = "7 Part 1"
        Me.btnBMemo.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBMemo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBMemo.ToolTipText = "Vill Acct. 7"
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.AccessibleDescription = "CommandBarSeparator5"
        Me.CommandBarSeparator5.AccessibleName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'btnBills
        '
        Me.btnBills.DisplayName = "Bills"
        Me.btnBills.DrawText = True
        Me.btnBills.Image = My.Resources.Resources.Recent_Items
        Me.btnBills.ImageAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.btnBills.Name = "btnBills"
        Me.btnBills.Text = "Bills"
        Me.btnBills.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBills.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBills.ToolTipText = "Bills / Receipt"
        '
        'CommandBarSeparator27
        '
        Me.CommandBarSeparator27.DisplayName = "CommandBarSeparator27"
        Me.CommandBarSeparator27.Name = "CommandBarSeparator27"
        Me.CommandBarSeparator27.VisibleInOverflowMenu = False
        '
        'btnThandal
        '
        Me.btnThandal.DisplayName = "CommandBarButton2"
        Me.btnThandal.DrawText = True
        Me.btnThandal.Image = CType(resources.GetObject("btnThandal.Image"), System.Drawing.Image)
        Me.btnThandal.Name = "btnThandal"
        Me.btnThandal.Text = "Thandal"
        Me.btnThandal.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnThandal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnThandal.ToolTipText = "Thandal"
        '
        'CommandBarSeparator21
        '
        Me.CommandBarSeparator21.DisplayName = "CommandBarSeparator21"
        Me.CommandBarSeparator21.Name = "CommandBarSeparator21"
        Me.CommandBarSeparator21.VisibleInOverflowMenu = False
        '
        'btnAcct14
        '
        Me.btnAcct14.DisplayName = "CommandBarButton2"
        Me.btnAcct14.DrawText = True
        Me.btnAcct14.Image = CType(resources.GetObject("btnAcct14.Image"), System.Drawing.Image)
        Me.btnAcct14.Name = "btnAcct14"
        Me.btnAcct14.Text = "Accts 14"
        Me.btnAcct14.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcct14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAcct14.ToolTipText = "Vill Accts. 14"
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator8"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'btn10Part2
        '
        Me.btn10Part2.DisplayName = "Thandal"
        Me.btn10Part2.DrawText = True
        Me.btn10Part2.Image = My.Resources.Resources.Recent_Items
        Me.btn10Part2.Name = "btn10Part2"
        Me.btn10Part2.Text = "10 Part 2"
        Me.btn10Part2.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btn10Part2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn10Part2.ToolTipText = "10 Part 2"
        '
        'CommandBarSeparator9
        '
        Me.CommandBarSeparator9.AccessibleDescription = "CommandBarSeparator9"
        Me.CommandBarSeparator9.AccessibleName = "CommandBarSeparator9"
        Me.CommandBarSeparator9.DisplayName = "CommandBarSeparator9"
        Me.CommandBarSeparator9.Name = "CommandBarSeparator9"
        Me.CommandBarSeparator9.VisibleInOverflowMenu = False
        '
        'btnAbs
        '
        Me.btnAbs.DisplayName = "Abstract"
        Me.btnAbs.DrawText = True
        Me.btnAbs.Image = CType(resources.GetObject("btnAbs.Image"), System.Drawing.Image)
        Me.btnAbs.Name = "btnAbs"
        Me.btnAbs.Text = "Abstract"
        Me.btnAbs.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAbs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbs.ToolTipText = "Adangal Abstract"
        Me.btnAbs.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        '
        'btnBackup
        '
        Me.btnBackup.DisplayName = "CommandBarButton1"
        Me.btnBackup.DrawText = True
        Me.btnBackup.Image = CType(resources.GetObject("btnBackup.Image"), System.Drawing.Image)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Text = "Backup"
        Me.btnBackup.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBackup.ToolTipText = "Backup Database"
        '
        'CommandBarSeparator10
        '
        Me.CommandBarSeparator10.DisplayName = "CommandBarSeparator10"
        Me.CommandBarSeparator10.Name = "CommandBarSeparator10"
        Me.CommandBarSeparator10.VisibleInOverflowMenu = False
        '
        'btnSettings
        '
        Me.btnSettings.DisplayName = "CommandBarButton2"
        Me.btnSettings.DrawText = True
        Me.btnSettings.Image = My.Resources.Resources.Configure_alt_3
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSettings.ToolTipText = "Preferences"
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'btnAbout
        '
        Me.btnAbout.DisplayName = "CommandBarButton2"
        Me.btnAbout.DrawText = True
        Me.btnAbout.Image = My.Resources.Resources.D_Logo2
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Text = "License"
        Me.btnAbout.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbout.ToolTipText = "About CalroNia Software"
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.AccessibleDescription = "CommandBarSeparator7"
        Me.CommandBarSeparator7.AccessibleName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'btnCerts
        '
        Me.btnCerts.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.btnCerts.DrawText = True
        Me.btnCerts.Image = CType(resources.GetObject("btnCerts.Image"), System.Drawing.Image)
        Me.btnCerts.Name = "btnCerts"
        Me.btnCerts.Text = "Certs"
        Me.btnCerts.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCerts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCerts.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.btnCerts.ToolTipText = "Certificates"
        '
        'CommandBarSeparator20
        '
        Me.CommandBarSeparator20.DisplayName = "CommandBarSeparator20"
        Me.CommandBarSeparator20.Name = "CommandBarSeparator20"
        Me.CommandBarSeparator20.VisibleInOverflowMenu = False
        '
        'btnCalc
        '
        Me.btnCalc.DisplayName = "CommandBarButton7"
        Me.btnCalc.DrawText = True
        Me.btnCalc.Image = My.Resources.Resources.Calculator_alt
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Text = "Calculator"
        Me.btnCalc.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCalc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCalc.ToolTipText = "Calculator"
        '
        'TB2
        '
        Me.TB2.DisplayName = "CommandBarStripElement2"
        Me.TB2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.btnVillage, Me.CommandBarSeparator12, Me.btnUpd, Me.CommandBarSeparator14, Me.btnWeb})
        Me.TB2.Name = "TB2"
        '
        'btnVillage
        '
        Me.btnVillage.DisplayName = "CommandBarButton2"
        Me.btnVillage.DrawText = True
        Me.btnVillage.Image = My.Resources.Resources.Full_Screen
        Me.btnVillage.Name = "btnVillage"
        Me.btnVillage.Text = "Village(s)"
        Me.btnVillage.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVillage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVillage.ToolTipText = "Select Village"
        '
        'CommandBarSeparator12
        '
        Me.CommandBarSeparator12.DisplayName = "CommandBarSeparator12"
        Me.CommandBarSeparator12.Name = "CommandBarSeparator12"
        Me.CommandBarSeparator12.VisibleInOverflowMenu = False
        '
        'btnUpd
        '
        Me.btnUpd.DisplayName = "CommandBarButton2"
        Me.btnUpd.DrawText = True
        Me.btnUpd.Image = My.Resources.Resources.Downloads_Library
        Me.btnUpd.Name = "btnUpd"
        Me.btnUpd.Text = "Update"
        Me.btnUpd.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUpd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnUpd.ToolTipText = "New Update"
        '
        'CommandBarSeparator14
        '
        Me.CommandBarSeparator14.DisplayName = "CommandBarSeparator14"
        Me.CommandBarSeparator14.Name = "CommandBarSeparator14"
        Me.CommandBarSeparator14.VisibleInOverflowMenu = False
        '
        'btnWeb
        '
        Me.btnWeb.DisplayName = "CommandBarButton2"
        Me.btnWeb.DrawText = True
        Me.btnWeb.Image = CType(resources.GetObject("btnWeb.Image"), System.Drawing.Image)
        Me.btnWeb.Name = "btnWeb"
        Me.btnWeb.Text = "Web"
        Me.btnWeb.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWeb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnWeb.ToolTipText = "CalroNia Website"
        '
        'btnAdang
        '
        Me.btnAdang.DisplayName = "CommandBarButton1"
        Me.btnAdang.Image = My.Resources.Resources.Power___Switch_User
        Me.btnAdang.Name = "btnAdang"
        Me.btnAdang.Text = "Export Adangal"
        Me.btnAdang.ToolTipText = "Export Adangal"
        Me.btnAdang.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarButton1
        '
        Me.CommandBarButton1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarButton1.DisplayName = "CommandBarButton1"
        Me.CommandBarButton1.Image = My.Resources.Resources.Full_Screen
        Me.CommandBarButton1.Name = "CommandBarButton1"
        Me.CommandBarButton1.Text = "Village"
        Me.CommandBarButton1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarButton1.ToolTipText = "Select Village"
        '
        'BG1
        '
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'MainMenu
        '
        Me.MainMenu.Enabled = False
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.DataToolStripMenuItem, Me.ImportToolStripMenuItem, Me.AccountsToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1370, 24)
        Me.MainMenu.TabIndex = 11
        Me.MainMenu.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VillageToolStripMenuItem, Me.ToolStripSeparator4, Me.CertificatesToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'VillageToolStripMenuItem
        '
        Me.VillageToolStripMenuItem.Image = CType(resources.GetObject("VillageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VillageToolStripMenuItem.Name = "VillageToolStripMenuItem"
        Me.VillageToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.VillageToolStripMenuItem.Text = "&Village"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(130, 6)
        '
        'CertificatesToolStripMenuItem
        '
        Me.CertificatesToolStripMenuItem.Image = CType(resources.GetObject("CertificatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CertificatesToolStripMenuItem.Name = "CertificatesToolStripMenuItem"
        Me.CertificatesToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.CertificatesToolStripMenuItem.Text = "&Certificates"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(130, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtractorToolStripMenuItem, Me.ToolStripSeparator1, Me.IrrigationSourceToolStripMenuItem, Me.LandClassificationToolStripMenuItem, Me.CropsToolStripMenuItem, Me.StructuresInLandToolStripMenuItem, Me.EncroachmentTypesToolStripMenuItem, Me.IrusalDatesToolStripMenuItem, Me.ToolStripSeparator2, Me.HamletVillagesToolStripMenuItem})
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.DataToolStripMenuItem.Text = "&Data"
        '
        'ExtractorToolStripMenuItem
        '
        Me.ExtractorToolStripMenuItem.Image = My.Resources.Resources.Star
        Me.ExtractorToolStripMenuItem.Name = "ExtractorToolStripMenuItem"
        Me.ExtractorToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ExtractorToolStripMenuItem.Text = "&Record Extractor"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(180, 6)
        '
        'IrrigationSourceToolStripMenuItem
        '
        Me.IrrigationSourceToolStripMenuItem.Name = "IrrigationSourceToolStripMenuItem"
        Me.IrrigationSourceToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.IrrigationSourceToolStripMenuItem.Text = "Irrigation &Source"
        '
        'LandClassificationToolStripMenuItem
        '
        Me.LandClassificationToolStripMenuItem.Name = "LandClassificationToolStripMenuItem"
        Me.LandClassificationToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.LandClassificationToolStripMenuItem.Text = "Land &Classification"
        '
        'CropsToolStripMenuItem
        '
        Me.CropsToolStripMenuItem.Name = "CropsToolStripMenuItem"
        Me.CropsToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CropsToolStripMenuItem.Text = "&Crops"
        '
        'StructuresInLandToolStripMenuItem
        '
        Me.StructuresInLandToolStripMenuItem.Name = "StructuresInLandToolStripMenuItem"
        Me.StructuresInLandToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.StructuresInLandToolStripMenuItem.Text = "Structures in &Land"
        '
        'EncroachmentTypesToolStripMenuItem
        '
        Me.EncroachmentTypesToolStripMenuItem.Name = "EncroachmentTypesToolStripMenuItem"
        Me.EncroachmentTypesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.EncroachmentTypesToolStripMenuItem.Text = "&Encroachment Types"
        '
        'IrusalDatesToolStripMenuItem
        '
        Me.IrusalDatesToolStripMenuItem.Name = "IrusalDatesToolStripMenuItem"
        Me.IrusalDatesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.IrusalDatesToolStripMenuItem.Text = "Irusal &Dates"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(180, 6)
        '
        'HamletVillagesToolStripMenuItem
        '
        Me.HamletVillagesToolStripMenuItem.Name = "HamletVillagesToolStripMenuItem"
        Me.HamletVillagesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.HamletVillagesToolStripMenuItem.Text = "&Hamlet Villages"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ARegisterToolStripMenuItem, Me.ChittaToolStripMenuItem, Me.ToolStripSeparator5, Me.AdangalToolStripMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ImportToolStripMenuItem.Text = "&Import"
        '
        'ARegisterToolStripMenuItem
        '
        Me.ARegisterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RuralToolStripMenuItem, Me.NathamToolStripMenuItem})
        Me.ARegisterToolStripMenuItem.Name = "ARegisterToolStripMenuItem"
        Me.ARegisterToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ARegisterToolStripMenuItem.Text = "A-&Register"
        '
        'RuralToolStripMenuItem
        '
        Me.RuralToolStripMenuItem.Name = "RuralToolStripMenuItem"
        Me.RuralToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RuralToolStripMenuItem.Text = "&Rural"
        '
        'NathamToolStripMenuItem
        '
        Me.NathamToolStripMenuItem.Name = "NathamToolStripMenuItem"
        Me.NathamToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.NathamToolStripMenuItem.Text = "&Natham"
        '
        'ChittaToolStripMenuItem
        '
        Me.ChittaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RuralToolStripMenuItem1, Me.NathamToolStripMenuItem1})
        Me.ChittaToolStripMenuItem.Name = "ChittaToolStripMenuItem"
        Me.ChittaToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ChittaToolStripMenuItem.Text = "&Chitta"
        '
        'RuralToolStripMenuItem1
        '
        Me.RuralToolStripMenuItem1.Name = "RuralToolStripMenuItem1"
        Me.RuralToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.RuralToolStripMenuItem1.Text = "&Rural"
        '
        'NathamToolStripMenuItem1
        '
        Me.NathamToolStripMenuItem1.Name = "NathamToolStripMenuItem1"
        Me.NathamToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.NathamToolStripMenuItem1.Text = "&Natham"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(126, 6)
        '
        'AdangalToolStripMenuItem
        '
        Me.AdangalToolStripMenuItem.Image = My.Resources.Resources.Bible
        Me.AdangalToolStripMenuItem.Name = "AdangalToolStripMenuItem"
        Me.AdangalToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.AdangalToolStripMenuItem.Text = "&Adangal"
        '
        'AccountsToolStripMenuItem
        '
        Me.AccountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ARegToolStripMenuItem, Me.ChittaAcct101ToolStripMenuItem, Me.ToolStripSeparator6, Me.AdangalAcct2ToolStripMenuItem, Me.CultivationAcct1And1AToolStripMenuItem, Me.RainAcct20ToolStripMenuItem, Me.ToolStripSeparator7, Me.EncroachmentAcct71ToolStripMenuItem, Me.ToolStripSeparator8, Me.Acct102ToolStripMenuItem, Me.ToolStripSeparator9, Me.BillsToolStripMenuItem, Me.ThandalAcct13ToolStripMenuItem, Me.Acct14ToolStripMenuItem})
        Me.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem"
        Me.AccountsToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.AccountsToolStripMenuItem.Text = "A&ccounts"
        '
        'ARegToolStripMenuItem
        '
        Me.ARegToolStripMenuItem.Image = CType(resources.GetObject("ARegToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ARegToolStripMenuItem.Name = "ARegToolStripMenuItem"
        Me.ARegToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ARegToolStripMenuItem.Text = "A-&Register"
        '
        'ChittaAcct101ToolStripMenuItem
        '
        Me.ChittaAcct101ToolStripMenuItem.Image = My.Resources.Resources.Documents_Library
        Me.ChittaAcct101ToolStripMenuItem.Name = "ChittaAcct101ToolStripMenuItem"
        Me.ChittaAcct101ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ChittaAcct101ToolStripMenuItem.Text = "&Chitta - Acct #10(1)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(220, 6)
        '
        'AdangalAcct2ToolStripMenuItem
        '
        Me.AdangalAcct2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewEditToolStripMenuItem, Me.ExportToolStripMenuItem, Me.PreviewPDFToolStripMenuItem, Me.ToolStripSeparator16, Me.AbstractToolStripMenuItem, Me.ToolStripSeparator15, Me.NewEntryToolStripMenuItem})
        Me.AdangalAcct2ToolStripMenuItem.Image = My.Resources.Resources.Bible
        Me.AdangalAcct2ToolStripMenuItem.Name = "AdangalAcct2ToolStripMenuItem"
        Me.AdangalAcct2ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.AdangalAcct2ToolStripMenuItem.Text = "&Adangal - Acct #2"
        '
        'ViewEditToolStripMenuItem
        '
        Me.ViewEditToolStripMenuItem.Name = "ViewEditToolStripMenuItem"
        Me.ViewEditToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ViewEditToolStripMenuItem.Text = "&View / Edit"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Image = My.Resources.Resources.Power___Switch_User
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ExportToolStripMenuItem.Text = "&Export"
        '
        'PreviewPDFToolStripMenuItem
        '
        Me.PreviewPDFToolStripMenuItem.Image = My.Resources.Resources.Groups1
        Me.PreviewPDFToolStripMenuItem.Name = "PreviewPDFToolStripMenuItem"
        Me.PreviewPDFToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.PreviewPDFToolStripMenuItem.Text = "Preview PDF"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(136, 6)
        '
        'AbstractToolStripMenuItem
        '
        Me.AbstractToolStripMenuItem.Image = CType(resources.GetObject("AbstractToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AbstractToolStripMenuItem.Name = "AbstractToolStripMenuItem"
        Me.AbstractToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AbstractToolStripMenuItem.Text = "A&bstract"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(136, 6)
        '
        'NewEntryToolStripMenuItem
        '
        Me.NewEntryToolStripMenuItem.Image = CType(resources.GetObject("NewEntryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewEntryToolStripMenuItem.Name = "NewEntryToolStripMenuItem"
        Me.NewEntryToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.NewEntryToolStripMenuItem.Text = "&New Entry"
        '
        'CultivationAcct1And1AToolStripMenuItem
        '
        Me.CultivationAcct1And1AToolStripMenuItem.Image = CType(resources.GetObject("CultivationAcct1And1AToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CultivationAcct1And1AToolStripMenuItem.Name = "CultivationAcct1And1AToolStripMenuItem"
        Me.CultivationAcct1And1AToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CultivationAcct1And1AToolStripMenuItem.Text = "Culti&vation - Acct #1 and 1A"
        '
        'RainAcct20ToolStripMenuItem
        '
        Me.RainAcct20ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem, Me.RainReportToolStripMenuItem})
        Me.RainAcct20ToolStripMenuItem.Image = CType(resources.GetObject("RainAcct20ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RainAcct20ToolStripMenuItem.Name = "RainAcct20ToolStripMenuItem"
        Me.RainAcct20ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.RainAcct20ToolStripMenuItem.Text = "&Rain - Acct #20"
        '
        'EntryToolStripMenuItem
        '
        Me.EntryToolStripMenuItem.Name = "EntryToolStripMenuItem"
        Me.EntryToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.EntryToolStripMenuItem.Text = "&New Entry"
        '
        'RainReportToolStripMenuItem
        '
        Me.RainReportToolStripMenuItem.Name = "RainReportToolStripMenuItem"
        Me.RainReportToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.RainReportToolStripMenuItem.Text = "&Rain Report"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(220, 6)
        '
        'EncroachmentAcct71ToolStripMenuItem
        '
        Me.EncroachmentAcct71ToolStripMenuItem.Image = My.Resources.Resources.User_Accounts_alt1
        Me.EncroachmentAcct71ToolStripMenuItem.Name = "EncroachmentAcct71ToolStripMenuItem"
        Me.EncroachmentAcct71ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.EncroachmentAcct71ToolStripMenuItem.Text = "&Encroachment - Acct #7(1)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(220, 6)
        '
        'Acct102ToolStripMenuItem
        '
        Me.Acct102ToolStripMenuItem.Image = My.Resources.Resources.Recent_Items
        Me.Acct102ToolStripMenuItem.Name = "Acct102ToolStripMenuItem"
        Me.Acct102ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.Acct102ToolStripMenuItem.Text = "Acct #10(2)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(220, 6)
        '
        'BillsToolStripMenuItem
        '
        Me.BillsToolStripMenuItem.Image = CType(resources.GetObject("BillsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BillsToolStripMenuItem.Name = "BillsToolStripMenuItem"
        Me.BillsToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.BillsToolStripMenuItem.Text = "&Bills "
        '
        'ThandalAcct13ToolStripMenuItem
        '
        Me.ThandalAcct13ToolStripMenuItem.Image = My.Resources.Resources.lines_24px
        Me.ThandalAcct13ToolStripMenuItem.Name = "ThandalAcct13ToolStripMenuItem"
        Me.ThandalAcct13ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ThandalAcct13ToolStripMenuItem.Text = "Thandal - Acct #13"
        '
        'Acct14ToolStripMenuItem
        '
        Me.Acct14ToolStripMenuItem.Image = CType(resources.GetObject("Acct14ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Acct14ToolStripMenuItem.Name = "Acct14ToolStripMenuItem"
        Me.Acct14ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.Acct14ToolStripMenuItem.Text = "Acct #14"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ToolStripSeparator10, Me.BackupToolStripMenuItem, Me.ToolStripSeparator11, Me.ApplicationsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = My.Resources.Resources.Configure_alt_3
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(137, 6)
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.Image = CType(resources.GetObject("BackupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.BackupToolStripMenuItem.Text = "&Backup"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(137, 6)
        '
        'ApplicationsToolStripMenuItem
        '
        Me.ApplicationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculatorToolStripMenuItem, Me.NotepadToolStripMenuItem})
        Me.ApplicationsToolStripMenuItem.Name = "ApplicationsToolStripMenuItem"
        Me.ApplicationsToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.ApplicationsToolStripMenuItem.Text = "Applications"
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.Image = CType(resources.GetObject("CalculatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.CalculatorToolStripMenuItem.Text = "&Calculator"
        '
        'NotepadToolStripMenuItem
        '
        Me.NotepadToolStripMenuItem.Image = CType(resources.GetObject("NotepadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NotepadToolStripMenuItem.Name = "NotepadToolStripMenuItem"
        Me.NotepadToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.NotepadToolStripMenuItem.Text = "&Notepad"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdateToolStripMenuItem, Me.ToolStripSeparator13, Me.LicenseToolStripMenuItem, Me.ToolStripSeparator14, Me.WebsiteToolStripMenuItem, Me.ToolStripSeparator12, Me.CalroNiaToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Image = My.Resources.Resources.Downloads_Library
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "&Check for Update"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(163, 6)
        '
        'LicenseToolStripMenuItem
        '
        Me.LicenseToolStripMenuItem.Image = CType(resources.GetObject("LicenseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LicenseToolStripMenuItem.Name = "LicenseToolStripMenuItem"
        Me.LicenseToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.LicenseToolStripMenuItem.Text = "&License"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(163, 6)
        '
        'WebsiteToolStripMenuItem
        '
        Me.WebsiteToolStripMenuItem.Image = CType(resources.GetObject("WebsiteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebsiteToolStripMenuItem.Name = "WebsiteToolStripMenuItem"
        Me.WebsiteToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.WebsiteToolStripMenuItem.Text = "&Website"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(163, 6)
        '
        'CalroNiaToolStripMenuItem
        '
        Me.CalroNiaToolStripMenuItem.Image = My.Resources.Resources.D_Logo2
        Me.CalroNiaToolStripMenuItem.Name = "CalroNiaToolStripMenuItem"
        Me.CalroNiaToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CalroNiaToolStripMenuItem.Text = "&CalroNia"
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 502)
        Me.Controls.Add(Me.MainCmd)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.MainMenu)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CalroNia Software Modern Version - Software for VAO to Maintain Village Rec" &
    "ords"
        Me.TopRightCornerSize = 10
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainCmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
