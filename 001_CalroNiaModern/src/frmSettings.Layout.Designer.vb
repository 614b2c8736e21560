Partial Class frmSettings
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn3 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnClosePDF = New DevComponents.DotNetBar.ButtonX()
        Me.btnCloseExcel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.btnLoadAddIn = New DevComponents.DotNetBar.ButtonX()
        Me.btnAddIn = New DevComponents.DotNetBar.ButtonX()
        Me.chkAuto = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkRefresh = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnPref = New DevComponents.DotNetBar.ButtonX()
        Me.txtPref = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btnLoc = New DevComponents.DotNetBar.ButtonX()
        Me.txtLoc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.lblLast = New DevComponents.DotNetBar.LabelX()
        Me.txtLast = New DevComponents.Editors.IntegerInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNos = New DevComponents.Editors.IntegerInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.fLoc = New System.Windows.Forms.FolderBrowserDialog()
        Me.Settings = New Telerik.WinControls.UI.RadPageView()
        Me.pgAdangal = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Page1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.chkPagewise = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtRowHeight = New DevComponents.Editors.IntegerInput()
        Me.txtNoofLines = New DevComponents.Editors.IntegerInput()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txtBlank = New DevComponents.Editors.IntegerInput()
        Me.chkPunchai = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPorom = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkNanchai = New Telerik.WinControls.UI.RadCheckBox()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chkTot = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPageBreak = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtPages = New DevComponents.Editors.IntegerInput()
        Me.chkClassTitle = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkStruct = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkCrop = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkSource = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnUp = New DevComponents.DotNetBar.ButtonX()
        Me.btnDown = New DevComponents.DotNetBar.ButtonX()
        Me.grdRec = New Telerik.WinControls.UI.RadGridView()
        Me.chkNames = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblBlank = New DevComponents.DotNetBar.LabelX()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.chkAll = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtNNos = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtNLast = New DevComponents.Editors.IntegerInput()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.pgAccts1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.cboMonthh = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.grdUsed = New Telerik.WinControls.UI.RadGridView()
        Me.grdDet = New Telerik.WinControls.UI.RadGridView()
        Me.grdMonth = New Telerik.WinControls.UI.RadGridView()
        Me.pgBackup = New Telerik.WinControls.UI.RadPageViewPage()
        Me.chkShow = New Telerik.WinControls.UI.RadCheckBox()
        Me.pgBMemo = New Telerik.WinControls.UI.RadPageViewPage()
        Me.txtFine = New DevComponents.Editors.IntegerInput()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.chkExec = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtBMP = New DevComponents.Editors.IntegerInput()
        Me.txtBMA = New DevComponents.Editors.IntegerInput()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.pgPrefer = New Telerik.WinControls.UI.RadPageViewPage()
        Me.chkOldPref = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkOnline = New Telerik.WinControls.UI.RadCheckBox()
        Me.cmdPref = New DevComponents.DotNetBar.ButtonX()
        Me.cmdRun = New DevComponents.DotNetBar.ButtonX()
        Me.btnUnicode = New DevComponents.DotNetBar.ButtonX()
        Me.pgReset = New Telerik.WinControls.UI.RadPageViewPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.txtConfirmPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkShowPass = New Telerik.WinControls.UI.RadCheckBox()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.txtUserName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.txtUserID = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnPass = New DevComponents.DotNetBar.ButtonX()
        Me.chkSrcReset = New Telerik.WinControls.UI.RadCheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkStanding = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkReg = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPorMem = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkRain = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnReset = New DevComponents.DotNetBar.ButtonX()
        Me.chkThandal = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPorSt = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPatta = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPor = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.BG1 = New System.ComponentModel.BackgroundWorker()
        Me.pnlBottom.SuspendLayout()
        CType(Me.chkAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Settings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Settings.SuspendLayout()
        Me.pgAdangal.SuspendLayout()
        CType(Me.Page1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page1.SuspendLayout()
        Me.RadPageViewPage2.SuspendLayout()
        CType(Me.chkPagewise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRowHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoofLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPunchai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPorom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNanchai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPageBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.chkPageBreak.SuspendLayout()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClassTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRec.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage1.SuspendLayout()
        CType(Me.chkAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNNos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNLast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgAccts1.SuspendLayout()
        CType(Me.grdUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdUsed.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMonth.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgBackup.SuspendLayout()
        CType(Me.chkShow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgBMemo.SuspendLayout()
        CType(Me.txtFine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBMA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgPrefer.SuspendLayout()
        CType(Me.chkOldPref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgReset.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.chkShowPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSrcReset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.chkStanding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPorMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThandal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPorSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPatta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.btnClosePDF)
        Me.pnlBottom.Controls.Add(Me.btnCloseExcel)
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdOK)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 555)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(874, 48)
        Me.pnlBottom.TabIndex = 10
        '
        'btnClosePDF
        '
        Me.btnClosePDF.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClosePDF.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClosePDF.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClosePDF.Image = CType(resources.GetObject("btnClosePDF.Image"), System.Drawing.Image)
        Me.btnClosePDF.Location = New System.Drawing.Point(156, 12)
        Me.btnClosePDF.Name = "btnClosePDF"
        Me.btnClosePDF.Size = New System.Drawing.Size(128, 29)
        Me.btnClosePDF.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnClosePDF.TabIndex = 34
        Me.btnClosePDF.TabStop = False
        Me.btnClosePDF.Text = "Close &PDF"
        Me.btnClosePDF.Tooltip = "Close Excel Running in System Memory"
        Me.btnClosePDF.Visible = False
        '
        'btnCloseExcel
        '
        Me.btnCloseExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCloseExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCloseExcel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseExcel.Image = CType(resources.GetObject("btnCloseExcel.Image"), System.Drawing.Image)
        Me.btnCloseExcel.Location = New System.Drawing.Point(12, 12)
        Me.btnCloseExcel.Name = "btnCloseExcel"
        Me.btnCloseExcel.Size = New System.Drawing.Size(128, 29)
        Me.btnCloseExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCloseExcel.TabIndex = 33
        Me.btnCloseExcel.TabStop = False
        Me.btnCloseExcel.Text = "Close &Excel"
        Me.btnCloseExcel.Tooltip = "Close Excel Running in System Memory"
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(769, 12)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdCancel.TabIndex = 32
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOK.Location = New System.Drawing.Point(661, 12)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(93, 27)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdOK.TabIndex = 31
        Me.cmdOK.Text = "rup"
        '
        'btnLoadAddIn
        '
        Me.btnLoadAddIn.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLoadAddIn.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLoadAddIn.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadAddIn.Image = CType(resources.GetObject("btnLoadAddIn.Image"), System.Drawing.Image)
        Me.btnLoadAddIn.Location = New System.Drawing.Point(189, 158)
        Me.btnLoadAddIn.Name = "btnLoadAddIn"
        Me.btnLoadAddIn.Size = New System.Drawing.Size(144, 39)
        Me.btnLoadAddIn.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnLoadAddIn.TabIndex = 35
        Me.btnLoadAddIn.TabStop = False
        Me.btnLoadAddIn.Text = "CalroNia Add-In"
        Me.btnLoadAddIn.Tooltip = "Enable CalroNia Tab in Excel"
        Me.btnLoadAddIn.Visible = False
        '
        'btnAddIn
        '
        Me.btnAddIn.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAddIn.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAddIn.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddIn.Image = CType(resources.GetObject("btnAddIn.Image"), System.Drawing.Image)
        Me.btnAddIn.Location = New System.Drawing.Point(39, 158)
        Me.btnAddIn.Name = "btnAddIn"
        Me.btnAddIn.Size = New System.Drawing.Size(144, 39)
        Me.btnAddIn.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAddIn.TabIndex = 34
        Me.btnAddIn.TabStop = False
        Me.btnAddIn.Text = "CalroNia &Tab"
        Me.btnAddIn.Tooltip = "Enable CalroNia Tab in Excel"
        Me.btnAddIn.Visible = False
        '
        'chkAuto
        '
        Me.chkAuto.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto.Location = New System.Drawing.Point(42, 105)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(233, 19)
        Me.chkAuto.TabIndex = 12
        Me.chkAuto.Text = "Automatic &Backup while Exiting"
        '
        'chkRefresh
        '
        Me.chkRefresh.AutoSize = False
        Me.chkRefresh.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRefresh.Location = New System.Drawing.Point(40, 241)
        Me.chkRefresh.Name = "chkRefresh"
        Me.chkRefresh.Size = New System.Drawing.Size(456, 23)
        Me.chkRefresh.TabIndex = 7
        Me.chkRefresh.Text = "&Refresh automatically after Adangal Add / Edit"
        Me.chkRefresh.TextWrap = True
        '
        'btnPref
        '
        Me.btnPref.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPref.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPref.Image = CType(resources.GetObject("btnPref.Image"), System.Drawing.Image)
        Me.btnPref.Location = New System.Drawing.Point(455, 72)
        Me.btnPref.Name = "btnPref"
        Me.btnPref.Size = New System.Drawing.Size(22, 23)
        Me.btnPref.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnPref.TabIndex = 22
        Me.btnPref.TabStop = False
        Me.btnPref.Tooltip = "Select Preference File"
        '
        'txtPref
        '
        '
        '
        '
        Me.txtPref.Border.Class = "TextBoxBorder"
        Me.txtPref.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPref.FocusHighlightEnabled = True
        Me.txtPref.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPref.Location = New System.Drawing.Point(39, 72)
        Me.txtPref.MaxLength = 250
        Me.txtPref.Name = "txtPref"
        Me.txtPref.ReadOnly = True
        Me.txtPref.Size = New System.Drawing.Size(410, 23)
        Me.txtPref.TabIndex = 21
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.Location = New System.Drawing.Point(39, 43)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(143, 18)
        Me.LabelX5.TabIndex = 145
        Me.LabelX5.Text = "Select Preference File"
        '
        'btnLoc
        '
        Me.btnLoc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLoc.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLoc.Image = CType(resources.GetObject("btnLoc.Image"), System.Drawing.Image)
        Me.btnLoc.Location = New System.Drawing.Point(403, 76)
        Me.btnLoc.Name = "btnLoc"
        Me.btnLoc.Size = New System.Drawing.Size(22, 23)
        Me.btnLoc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnLoc.TabIndex = 11
        Me.btnLoc.TabStop = False
        '
        'txtLoc
        '
        '
        '
        '
        Me.txtLoc.Border.Class = "TextBoxBorder"
        Me.txtLoc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoc.FocusHighlightEnabled = True
        Me.txtLoc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoc.Location = New System.Drawing.Point(42, 76)
        Me.txtLoc.MaxLength = 250
        Me.txtLoc.Name = "txtLoc"
        Me.txtLoc.ReadOnly = True
        Me.txtLoc.Size = New System.Drawing.Size(355, 23)
        Me.txtLoc.TabIndex = 10
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(42, 47)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(109, 18)
        Me.LabelX4.TabIndex = 142
        Me.LabelX4.Text = "Backup Location"
        '
        'lblLast
        '
        '
        '
        '
        Me.lblLast.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblLast.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLast.Location = New System.Drawing.Point(196, 97)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(148, 23)
        Me.lblLast.TabIndex = 141
        Me.lblLast.Text = "( 150 - 300 )"
        Me.lblLast.Visible = False
        '
        'txtLast
        '
        '
        '
        '
        Me.txtLast.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLast.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLast.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtLast.Enabled = False
        Me.txtLast.FocusHighlightEnabled = True
        Me.txtLast.Location = New System.Drawing.Point(357, 78)
        Me.txtLast.MaxValue = 300
        Me.txtLast.MinValue = 150
        Me.txtLast.Name = "txtLast"
        Me.txtLast.ShowUpDown = True
        Me.txtLast.Size = New System.Drawing.Size(61, 23)
        Me.txtLast.TabIndex = 3
        Me.txtLast.Value = 150
        Me.txtLast.Visible = False
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(107, 77)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(235, 23)
        Me.LabelX2.TabIndex = 139
        Me.LabelX2.Text = "Kjy; bjhFg;gpd; filrp ru;Bt vz;"
        Me.LabelX2.Visible = False
        '
        'txtNos
        '
        '
        '
        '
        Me.txtNos.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtNos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNos.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtNos.FocusHighlightEnabled = True
        Me.txtNos.Location = New System.Drawing.Point(357, 49)
        Me.txtNos.MaxValue = 2
        Me.txtNos.MinValue = 1
        Me.txtNos.Name = "txtNos"
        Me.txtNos.ShowUpDown = True
        Me.txtNos.Size = New System.Drawing.Size(61, 23)
        Me.txtNos.TabIndex = 2
        Me.txtNos.Value = 1
        Me.txtNos.Visible = False
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(86, 48)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(256, 23)
        Me.LabelX1.TabIndex = 137
        Me.LabelX1.Text = "g[d;ir mlA;fy; vj;jid bjhFg;g[(fs;)"
        Me.LabelX1.Visible = False
        '
        'fLoc
        '
        Me.fLoc.Description = "Select Location for Backup"
        '
        'Settings
        '
        Me.Settings.Controls.Add(Me.pgAdangal)
        Me.Settings.Controls.Add(Me.pgAccts1)
        Me.Settings.Controls.Add(Me.pgBackup)
        Me.Settings.Controls.Add(Me.pgBMemo)
        Me.Settings.Controls.Add(Me.pgPrefer)
        Me.Settings.Controls.Add(Me.pgReset)
        Me.Settings.DefaultPage = Me.pgAdangal
        Me.Settings.Location = New System.Drawing.Point(0, -2)
        Me.Settings.Name = "Settings"
        Me.Settings.SelectedPage = Me.pgAdangal
        Me.Settings.Size = New System.Drawing.Size(874, 551)
        Me.Settings.TabIndex = 0
        Me.Settings.ViewMode = Telerik.WinControls.UI.PageViewMode.Backstage
        '
        'pgAdangal
        '
        Me.pgAdangal.Controls.Add(Me.Page1)
        Me.pgAdangal.ItemSize = New System.Drawing.SizeF(78.0!, 45.0!)
        Me.pgAdangal.Location = New System.Drawing.Point(305, 4)
        Me.pgAdangal.Name = "pgAdangal"
        Me.pgAdangal.Size = New System.Drawing.Size(565, 543)
        Me.pgAdangal.TabStop = True
        Me.pgAdangal.Text = "Adangal"
        Me.pgAdangal.ToolTipText = "Adangal Settings"
        '
        'Page1
        '
        Me.Page1.Controls.Add(Me.RadPageViewPage2)
        Me.Page1.Controls.Add(Me.RadPageViewPage1)
        Me.Page1.Font = New System.Drawing.Font("Diamond", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page1.Location = New System.Drawing.Point(3, 10)
        Me.Page1.Name = "Page1"
        Me.Page1.SelectedPage = Me.RadPageViewPage2
        Me.Page1.Size = New System.Drawing.Size(566, 533)
        Me.Page1.TabIndex = 151
        Me.Page1.ThemeName = "Fluent"
        CType(Me.Page1.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemPinButton = False
        CType(Me.Page1.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.All
        CType(Me.Page1.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemCloseButton = False
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.Controls.Add(Me.chkPagewise)
        Me.RadPageViewPage2.Controls.Add(Me.txtRowHeight)
        Me.RadPageViewPage2.Controls.Add(Me.txtNoofLines)
        Me.RadPageViewPage2.Controls.Add(Me.LabelX14)
        Me.RadPageViewPage2.Controls.Add(Me.LabelX13)
        Me.RadPageViewPage2.Controls.Add(Me.txtBlank)
        Me.RadPageViewPage2.Controls.Add(Me.chkPunchai)
        Me.RadPageViewPage2.Controls.Add(Me.chkPorom)
        Me.RadPageViewPage2.Controls.Add(Me.chkNanchai)
        Me.RadPageViewPage2.Controls.Add(Me.LabelX6)
        Me.RadPageViewPage2.Controls.Add(Me.chkTot)
        Me.RadPageViewPage2.Controls.Add(Me.chkPageBreak)
        Me.RadPageViewPage2.Controls.Add(Me.chkClassTitle)
        Me.RadPageViewPage2.Controls.Add(Me.chkStruct)
        Me.RadPageViewPage2.Controls.Add(Me.chkCrop)
        Me.RadPageViewPage2.Controls.Add(Me.chkSource)
        Me.RadPageViewPage2.Controls.Add(Me.btnUp)
        Me.RadPageViewPage2.Controls.Add(Me.btnDown)
        Me.RadPageViewPage2.Controls.Add(Me.chkRefresh)
        Me.RadPageViewPage2.Controls.Add(Me.grdRec)
        Me.RadPageViewPage2.Controls.Add(Me.chkNames)
        Me.RadPageViewPage2.Controls.Add(Me.lblBlank)
        Me.RadPageViewPage2.Font = New System.Drawing.Font("Diamond", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(70.0!, 29.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(6, 35)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(554, 492)
        Me.RadPageViewPage2.Text = "mr;rpLjy;"
        '
        'chkPagewise
        '
        Me.chkPagewise.AutoSize = False
        Me.chkPagewise.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPagewise.Location = New System.Drawing.Point(248, 425)
        Me.chkPagewise.Name = "chkPagewise"
        Me.chkPagewise.Size = New System.Drawing.Size(278, 23)
        Me.chkPagewise.TabIndex = 168
        Me.chkPagewise.Text = "&Pagewise Total in Seperate Excel File"
        Me.chkPagewise.TextWrap = True
        '
        'txtRowHeight
        '
        '
        '
        '
        Me.txtRowHeight.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtRowHeight.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRowHeight.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtRowHeight.FocusHighlightEnabled = True
        Me.txtRowHeight.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRowHeight.Location = New System.Drawing.Point(189, 425)
        Me.txtRowHeight.MaxValue = 30
        Me.txtRowHeight.MinValue = 20
        Me.txtRowHeight.Name = "txtRowHeight"
        Me.txtRowHeight.ShowUpDown = True
        Me.txtRowHeight.Size = New System.Drawing.Size(44, 24)
        Me.txtRowHeight.TabIndex = 167
        Me.txtRowHeight.Value = 20
        '
        'txtNoofLines
        '
        '
        '
        '
        Me.txtNoofLines.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtNoofLines.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoofLines.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtNoofLines.FocusHighlightEnabled = True
        Me.txtNoofLines.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoofLines.Location = New System.Drawing.Point(189, 395)
        Me.txtNoofLines.MaxValue = 30
        Me.txtNoofLines.MinValue = 20
        Me.txtNoofLines.Name = "txtNoofLines"
        Me.txtNoofLines.ShowUpDown = True
        Me.txtNoofLines.Size = New System.Drawing.Size(44, 24)
        Me.txtNoofLines.TabIndex = 166
        Me.txtNoofLines.Value = 20
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.Location = New System.Drawing.Point(40, 419)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(77, 18)
        Me.LabelX14.TabIndex = 165
        Me.LabelX14.Text = "Row Height"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX13.Location = New System.Drawing.Point(40, 395)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(137, 18)
        Me.LabelX13.TabIndex = 164
        Me.LabelX13.Text = "No of Lines per Page"
        '
        'txtBlank
        '
        '
        '
        '
        Me.txtBlank.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtBlank.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBlank.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtBlank.FocusHighlightEnabled = True
        Me.txtBlank.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlank.Location = New System.Drawing.Point(259, 185)
        Me.txtBlank.MaxValue = 10
        Me.txtBlank.MinValue = 1
        Me.txtBlank.Name = "txtBlank"
        Me.txtBlank.ShowUpDown = True
        Me.txtBlank.Size = New System.Drawing.Size(44, 24)
        Me.txtBlank.TabIndex = 158
        Me.txtBlank.Value = 5
        '
        'chkPunchai
        '
        Me.chkPunchai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPunchai.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPunchai.Location = New System.Drawing.Point(432, 299)
        Me.chkPunchai.Name = "chkPunchai"
        Me.chkPunchai.Size = New System.Drawing.Size(64, 22)
        Me.chkPunchai.TabIndex = 160
        Me.chkPunchai.Text = "g[d;ir"
        Me.chkPunchai.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPorom
        '
        Me.chkPorom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorom.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorom.Location = New System.Drawing.Point(432, 349)
        Me.chkPorom.Name = "chkPorom"
        Me.chkPorom.Size = New System.Drawing.Size(94, 22)
        Me.chkPorom.TabIndex = 162
        Me.chkPorom.Text = "g[wk;Bghf;F"
        Me.chkPorom.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkNanchai
        '
        Me.chkNanchai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNanchai.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNanchai.Location = New System.Drawing.Point(432, 324)
        Me.chkNanchai.Name = "chkNanchai"
        Me.chkNanchai.Size = New System.Drawing.Size(62, 22)
        Me.chkNanchai.TabIndex = 161
        Me.chkNanchai.Text = "ed;ir"
        Me.chkNanchai.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.Location = New System.Drawing.Point(259, 299)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(167, 81)
        Me.LabelX6.TabIndex = 159
        Me.LabelX6.Text = "ve;bje;j mlA;fy;fspy; ""tUtha; Ma;thsu;"" ghh;itaplg;gl;lJ" &
    " vd;W mr;rhf Btz;Lk; ?"
        Me.LabelX6.WordWrap = True
        '
        'chkTot
        '
        Me.chkTot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTot.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTot.Location = New System.Drawing.Point(40, 158)
        Me.chkTot.Name = "chkTot"
        Me.chkTot.Size = New System.Drawing.Size(409, 22)
        Me.chkTot.TabIndex = 158
        Me.chkTot.Text = "mlA;fypy; gf;f thupahf Tl;Lj;bjhif mr;rhf Btz;Lk;"
        Me.chkTot.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPageBreak
        '
        Me.chkPageBreak.Controls.Add(Me.txtPages)
        Me.chkPageBreak.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPageBreak.Location = New System.Drawing.Point(40, 128)
        Me.chkPageBreak.Name = "chkPageBreak"
        Me.chkPageBreak.Size = New System.Drawing.Size(484, 22)
        Me.chkPageBreak.TabIndex = 157
        Me.chkPageBreak.Text = "Kf;fpa g[wk;Bghf;F tifghLfSf;F       gf;f nilbtsp Btz;L" &
    "k; "
        '
        'txtPages
        '
        '
        '
        '
        Me.txtPages.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPages.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPages.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPages.FocusHighlightEnabled = True
        Me.txtPages.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPages.Location = New System.Drawing.Point(249, -2)
        Me.txtPages.MaxValue = 4
        Me.txtPages.MinValue = 0
        Me.txtPages.Name = "txtPages"
        Me.txtPages.ShowUpDown = True
        Me.txtPages.Size = New System.Drawing.Size(44, 24)
        Me.txtPages.TabIndex = 158
        '
        'chkClassTitle
        '
        Me.chkClassTitle.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClassTitle.Location = New System.Drawing.Point(40, 100)
        Me.chkClassTitle.Name = "chkClassTitle"
        Me.chkClassTitle.Size = New System.Drawing.Size(431, 22)
        Me.chkClassTitle.TabIndex = 156
        Me.chkClassTitle.Text = "epiyahd g[wk;Bghf;F jd;ik jiyg;gpy; kl;LBk tu Btz;Lk;"
        '
        'chkStruct
        '
        Me.chkStruct.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStruct.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStruct.Location = New System.Drawing.Point(40, 72)
        Me.chkStruct.Name = "chkStruct"
        Me.chkStruct.Size = New System.Drawing.Size(479, 22)
        Me.chkStruct.TabIndex = 155
        Me.chkStruct.Text = "g[wk;Bghf;F mlA;fypy; nju Mf;ukzA;fs; tptuk; mr;rhf Btz" &
    ";Lk;"
        Me.chkStruct.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkCrop
        '
        Me.chkCrop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCrop.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCrop.Location = New System.Drawing.Point(40, 44)
        Me.chkCrop.Name = "chkCrop"
        Me.chkCrop.Size = New System.Drawing.Size(493, 22)
        Me.chkCrop.TabIndex = 154
        Me.chkCrop.Text = "g[wk;Bghf;F mlA;fypy; rhFgo Mf;ukzA;fs; tptuk; mr;rhf B" &
    "tz;Lk;"
        Me.chkCrop.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkSource
        '
        Me.chkSource.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSource.Location = New System.Drawing.Point(40, 215)
        Me.chkSource.Name = "chkSource"
        Me.chkSource.Size = New System.Drawing.Size(419, 22)
        Me.chkSource.TabIndex = 153
        Me.chkSource.Text = "ed;ir mlA;fypy; ghrd tifghL tptuk; mr;rhf Btz;Lk;"
        '
        'btnUp
        '
        Me.btnUp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUp.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(239, 270)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(22, 21)
        Me.btnUp.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnUp.TabIndex = 151
        Me.btnUp.TabStop = False
        Me.btnUp.Tooltip = "Move Up"
        '
        'btnDown
        '
        Me.btnDown.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDown.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(267, 270)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(22, 21)
        Me.btnDown.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnDown.TabIndex = 152
        Me.btnDown.TabStop = False
        Me.btnDown.Tooltip = "Move Down"
        '
        'grdRec
        '
        Me.grdRec.EnableCustomGrouping = True
        Me.grdRec.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdRec.Location = New System.Drawing.Point(40, 270)
        '
        '
        '
        Me.grdRec.MasterTemplate.AllowAddNewRow = False
        Me.grdRec.MasterTemplate.AllowDeleteRow = False
        Me.grdRec.MasterTemplate.AllowDragToGroup = False
        Me.grdRec.MasterTemplate.AllowEditRow = False
        Me.grdRec.MasterTemplate.AllowRowReorder = True
        GridViewTextBoxColumn1.HeaderText = "epy tifghL"
        GridViewTextBoxColumn1.Name = "colLand"
        GridViewTextBoxColumn1.Width = 150
        GridViewDecimalColumn2.DecimalPlaces = 0
        GridViewDecimalColumn2.HeaderText = "vz;"
        GridViewDecimalColumn2.IsVisible = False
        GridViewDecimalColumn2.Name = "colID"
        Me.grdRec.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDecimalColumn2})
        Me.grdRec.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdRec.MasterTemplate.EnableCustomGrouping = True
        Me.grdRec.MasterTemplate.EnableFiltering = True
        Me.grdRec.MasterTemplate.ShowFilteringRow = False
        Me.grdRec.MasterTemplate.ShowGroupedColumns = True
        Me.grdRec.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdRec.Name = "grdRec"
        Me.grdRec.ReadOnly = True
        Me.grdRec.ShowGroupPanel = False
        Me.grdRec.Size = New System.Drawing.Size(193, 110)
        Me.grdRec.TabIndex = 146
        '
        'chkNames
        '
        Me.chkNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNames.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNames.Location = New System.Drawing.Point(40, 16)
        Me.chkNames.Name = "chkNames"
        Me.chkNames.Size = New System.Drawing.Size(460, 22)
        Me.chkNames.TabIndex = 145
        Me.chkNames.Text = "g[wk;Bghf;F mlA;fypy; Mf;ukzjhuh;fs; bgau; mr;rhf Btz;Lk;"
        Me.chkNames.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'lblBlank
        '
        '
        '
        '
        Me.lblBlank.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBlank.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlank.Location = New System.Drawing.Point(40, 186)
        Me.lblBlank.Name = "lblBlank"
        Me.lblBlank.Size = New System.Drawing.Size(479, 23)
        Me.lblBlank.TabIndex = 163
        Me.lblBlank.Text = "xt;bthU tifghLfSf;F Kotpy;       gf;f nilbtsp Btz;Lk;"
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.Controls.Add(Me.chkAll)
        Me.RadPageViewPage1.Controls.Add(Me.txtNNos)
        Me.RadPageViewPage1.Controls.Add(Me.lblLast)
        Me.RadPageViewPage1.Controls.Add(Me.LabelX3)
        Me.RadPageViewPage1.Controls.Add(Me.txtLast)
        Me.RadPageViewPage1.Controls.Add(Me.LabelX7)
        Me.RadPageViewPage1.Controls.Add(Me.LabelX2)
        Me.RadPageViewPage1.Controls.Add(Me.txtNLast)
        Me.RadPageViewPage1.Controls.Add(Me.LabelX1)
        Me.RadPageViewPage1.Controls.Add(Me.LabelX8)
        Me.RadPageViewPage1.Controls.Add(Me.txtNos)
        Me.RadPageViewPage1.Enabled = False
        Me.RadPageViewPage1.Font = New System.Drawing.Font("Diamond", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(61.0!, 29.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(6, 36)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(548, 491)
        Me.RadPageViewPage1.Text = "bjhFg;g["
        '
        'chkAll
        '
        Me.chkAll.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAll.Location = New System.Drawing.Point(34, 21)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(366, 20)
        Me.chkAll.TabIndex = 1
        Me.chkAll.Text = "ed;ir, g[d;ir, g[wk;Bghf;F xBu mlA;fy; bjhFg;g["
        Me.chkAll.Visible = False
        '
        'txtNNos
        '
        '
        '
        '
        Me.txtNNos.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtNNos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNNos.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtNNos.FocusHighlightEnabled = True
        Me.txtNNos.Location = New System.Drawing.Point(357, 127)
        Me.txtNNos.MaxValue = 2
        Me.txtNNos.MinValue = 1
        Me.txtNNos.Name = "txtNNos"
        Me.txtNNos.ShowUpDown = True
        Me.txtNNos.Size = New System.Drawing.Size(61, 23)
        Me.txtNNos.TabIndex = 146
        Me.txtNNos.Value = 1
        Me.txtNNos.Visible = False
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(86, 126)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(256, 23)
        Me.LabelX3.TabIndex = 148
        Me.LabelX3.Text = "ed;ir mlA;fy; vj;jid bjhFg;g[(fs;)"
        Me.LabelX3.Visible = False
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.Location = New System.Drawing.Point(107, 155)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(235, 23)
        Me.LabelX7.TabIndex = 149
        Me.LabelX7.Text = "Kjy; bjhFg;gpd; filrp ru;Bt vz;"
        Me.LabelX7.Visible = False
        '
        'txtNLast
        '
        '
        '
        '
        Me.txtNLast.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtNLast.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNLast.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtNLast.Enabled = False
        Me.txtNLast.FocusHighlightEnabled = True
        Me.txtNLast.Location = New System.Drawing.Point(357, 155)
        Me.txtNLast.MaxValue = 300
        Me.txtNLast.MinValue = 150
        Me.txtNLast.Name = "txtNLast"
        Me.txtNLast.ShowUpDown = True
        Me.txtNLast.Size = New System.Drawing.Size(61, 23)
        Me.txtNLast.TabIndex = 147
        Me.txtNLast.Value = 150
        Me.txtNLast.Visible = False
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.Location = New System.Drawing.Point(196, 175)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(148, 23)
        Me.LabelX8.TabIndex = 150
        Me.LabelX8.Text = "( 150 - 300 )"
        Me.LabelX8.Visible = False
        '
        'pgAccts1
        '
        Me.pgAccts1.Controls.Add(Me.LabelX12)
        Me.pgAccts1.Controls.Add(Me.cboMonthh)
        Me.pgAccts1.Controls.Add(Me.grdUsed)
        Me.pgAccts1.Controls.Add(Me.grdDet)
        Me.pgAccts1.Controls.Add(Me.grdMonth)
        Me.pgAccts1.ItemSize = New System.Drawing.SizeF(78.0!, 45.0!)
        Me.pgAccts1.Location = New System.Drawing.Point(305, 4)
        Me.pgAccts1.Name = "pgAccts1"
        Me.pgAccts1.Size = New System.Drawing.Size(565, 543)
        Me.pgAccts1.Text = "Vill Accts. 1"
        '
        'LabelX12
        '
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX12.Location = New System.Drawing.Point(183, 3)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(256, 23)
        Me.LabelX12.TabIndex = 158
        Me.LabelX12.Text = "khjj;jpypUe;J rhFgo mr;rhf Btz;Lk;"
        '
        'cboMonthh
        '
        Me.cboMonthh.DisplayMember = "Text"
        Me.cboMonthh.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboMonthh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthh.FocusHighlightEnabled = True
        Me.cboMonthh.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonthh.FormattingEnabled = True
        Me.cboMonthh.ItemHeight = 18
        Me.cboMonthh.Location = New System.Drawing.Point(3, 3)
        Me.cboMonthh.Name = "cboMonthh"
        Me.cboMonthh.Size = New System.Drawing.Size(177, 24)
        Me.cboMonthh.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboMonthh.TabIndex = 157
        '
        'grdUsed
        '
        Me.grdUsed.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdUsed.Location = New System.Drawing.Point(183, 38)
        '
        '
        '
        Me.grdUsed.MasterTemplate.AllowAddNewRow = False
        Me.grdUsed.MasterTemplate.AllowDragToGroup = False
        Me.grdUsed.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdUsed.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.grdUsed.MasterTemplate.ShowFilteringRow = False
        Me.grdUsed.MasterTemplate.ShowGroupedColumns = True
        Me.grdUsed.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdUsed.Name = "grdUsed"
        Me.grdUsed.ShowGroupPanel = False
        Me.grdUsed.Size = New System.Drawing.Size(188, 404)
        Me.grdUsed.TabIndex = 16
        Me.grdUsed.ThemeName = "ControlDefault"
        '
        'grdDet
        '
        Me.grdDet.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdDet.Location = New System.Drawing.Point(377, 38)
        '
        '
        '
        Me.grdDet.MasterTemplate.AllowAddNewRow = False
        Me.grdDet.MasterTemplate.AllowDragToGroup = False
        GridViewCheckBoxColumn3.Checked = Telerik.WinControls.Enumerations.ToggleState.[On]
        GridViewCheckBoxColumn3.EnableHeaderCheckBox = True
        GridViewCheckBoxColumn3.HeaderText = ""
        GridViewCheckBoxColumn3.Name = "colSel"
        GridViewCheckBoxColumn3.Width = 20
        GridViewTextBoxColumn4.HeaderText = "gapu;fs;"
        GridViewTextBoxColumn4.Name = "colCrop"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 130
        GridViewTextBoxColumn5.HeaderText = "colCode"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "colCode"
        GridViewTextBoxColumn5.ReadOnly = True
        Me.grdDet.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5})
        Me.grdDet.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdDet.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.grdDet.MasterTemplate.ShowFilteringRow = False
        Me.grdDet.MasterTemplate.ShowGroupedColumns = True
        Me.grdDet.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ShowGroupPanel = False
        Me.grdDet.Size = New System.Drawing.Size(188, 404)
        Me.grdDet.TabIndex = 15
        Me.grdDet.ThemeName = "ControlDefault"
        '
        'grdMonth
        '
        Me.grdMonth.EnableCustomGrouping = True
        Me.grdMonth.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMonth.Location = New System.Drawing.Point(3, 38)
        '
        '
        '
        Me.grdMonth.MasterTemplate.AllowAddNewRow = False
        Me.grdMonth.MasterTemplate.AllowDragToGroup = False
        Me.grdMonth.MasterTemplate.AllowEditRow = False
        GridViewTextBoxColumn6.HeaderText = "khjA;fs;"
        GridViewTextBoxColumn6.Name = "colMon"
        GridViewTextBoxColumn6.Width = 140
        GridViewTextBoxColumn7.HeaderText = "column1"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "colValue"
        Me.grdMonth.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.grdMonth.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdMonth.MasterTemplate.EnableCustomGrouping = True
        Me.grdMonth.MasterTemplate.EnableFiltering = True
        Me.grdMonth.MasterTemplate.ShowFilteringRow = False
        Me.grdMonth.MasterTemplate.ShowGroupedColumns = True
        Me.grdMonth.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.grdMonth.Name = "grdMonth"
        Me.grdMonth.ReadOnly = True
        Me.grdMonth.ShowGroupPanel = False
        Me.grdMonth.Size = New System.Drawing.Size(177, 404)
        Me.grdMonth.TabIndex = 13
        Me.grdMonth.ThemeName = "ControlDefault"
        '
        'pgBackup
        '
        Me.pgBackup.Controls.Add(Me.chkAuto)
        Me.pgBackup.Controls.Add(Me.chkShow)
        Me.pgBackup.Controls.Add(Me.LabelX4)
        Me.pgBackup.Controls.Add(Me.txtLoc)
        Me.pgBackup.Controls.Add(Me.btnLoc)
        Me.pgBackup.ItemSize = New System.Drawing.SizeF(78.0!, 45.0!)
        Me.pgBackup.Location = New System.Drawing.Point(305, 4)
        Me.pgBackup.Name = "pgBackup"
        Me.pgBackup.Size = New System.Drawing.Size(565, 543)
        Me.pgBackup.Text = "Backup"
        Me.pgBackup.ToolTipText = "Backup Settings"
        '
        'chkShow
        '
        Me.chkShow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShow.Location = New System.Drawing.Point(42, 130)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Size = New System.Drawing.Size(262, 19)
        Me.chkShow.TabIndex = 13
        Me.chkShow.Text = "Show Backup Location after Backup"
        '
        'pgBMemo
        '
        Me.pgBMemo.Controls.Add(Me.txtFine)
        Me.pgBMemo.Controls.Add(Me.LabelX11)
        Me.pgBMemo.Controls.Add(Me.chkExec)
        Me.pgBMemo.Controls.Add(Me.txtBMP)
        Me.pgBMemo.Controls.Add(Me.txtBMA)
        Me.pgBMemo.Controls.Add(Me.LabelX10)
        Me.pgBMemo.Controls.Add(Me.LabelX9)
        Me.pgBMemo.ItemSize = New System.Drawing.SizeF(78.0!, 45.0!)
        Me.pgBMemo.Location = New System.Drawing.Point(305, 4)
        Me.pgBMemo.Name = "pgBMemo"
        Me.pgBMemo.Size = New System.Drawing.Size(565, 543)
        Me.pgBMemo.Text = "B-Memo"
        '
        'txtFine
        '
        '
        '
        '
        Me.txtFine.AllowEmptyState = False
        Me.txtFine.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtFine.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFine.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtFine.FocusHighlightEnabled = True
        Me.txtFine.Increment = 5
        Me.txtFine.Location = New System.Drawing.Point(223, 216)
        Me.txtFine.MaxValue = 1000
        Me.txtFine.MinValue = 10
        Me.txtFine.Name = "txtFine"
        Me.txtFine.ShowUpDown = True
        Me.txtFine.Size = New System.Drawing.Size(82, 22)
        Me.txtFine.TabIndex = 149
        Me.txtFine.Value = 10
        '
        'LabelX11
        '
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.Location = New System.Drawing.Point(80, 215)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(127, 23)
        Me.LabelX11.TabIndex = 148
        Me.LabelX11.Text = "mguhjk; U}."
        '
        'chkExec
        '
        Me.chkExec.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExec.Location = New System.Drawing.Point(311, 162)
        Me.chkExec.Name = "chkExec"
        Me.chkExec.Size = New System.Drawing.Size(137, 19)
        Me.chkExec.TabIndex = 147
        Me.chkExec.Text = "&Execute this First"
        '
        'txtBMP
        '
        '
        '
        '
        Me.txtBMP.AllowEmptyState = False
        Me.txtBMP.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtBMP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBMP.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtBMP.FocusHighlightEnabled = True
        Me.txtBMP.Location = New System.Drawing.Point(223, 159)
        Me.txtBMP.MaxValue = 10000
        Me.txtBMP.MinValue = 0
        Me.txtBMP.Name = "txtBMP"
        Me.txtBMP.ShowUpDown = True
        Me.txtBMP.Size = New System.Drawing.Size(82, 22)
        Me.txtBMP.TabIndex = 146
        '
        'txtBMA
        '
        '
        '
        '
        Me.txtBMA.AllowEmptyState = False
        Me.txtBMA.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtBMA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBMA.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtBMA.FocusHighlightEnabled = True
        Me.txtBMA.Location = New System.Drawing.Point(223, 117)
        Me.txtBMA.MaxValue = 10000
        Me.txtBMA.MinValue = 0
        Me.txtBMA.Name = "txtBMA"
        Me.txtBMA.ShowUpDown = True
        Me.txtBMA.Size = New System.Drawing.Size(82, 22)
        Me.txtBMA.TabIndex = 145
        '
        'LabelX10
        '
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.Location = New System.Drawing.Point(80, 158)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(127, 23)
        Me.LabelX10.TabIndex = 144
        Me.LabelX10.Text = "BMP Starting No"
        '
        'LabelX9
        '
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX9.Location = New System.Drawing.Point(80, 116)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(127, 23)
        Me.LabelX9.TabIndex = 143
        Me.LabelX9.Text = "BMA Starting No"
        '
        'pgPrefer
        '
        Me.pgPrefer.Controls.Add(Me.chkOldPref)
        Me.pgPrefer.Controls.Add(Me.chkOnline)
        Me.pgPrefer.Controls.Add(Me.btnLoadAddIn)
        Me.pgPrefer.Controls.Add(Me.btnPref)
        Me.pgPrefer.Controls.Add(Me.btnAddIn)
        Me.pgPrefer.Controls.Add(Me.cmdPref)
        Me.pgPrefer.Controls.Add(Me.cmdRun)
        Me.pgPrefer.Controls.Add(Me.txtPref)
        Me.pgPrefer.Controls.Add(Me.LabelX5)
        Me.pgPrefer.Controls.Add(Me.btnUnicode)
        Me.pgPrefer.ItemSize = New System.Drawing.SizeF(78.0!, 45.0!)
        Me.pgPrefer.Location = New System.Drawing.Point(305, 4)
        Me.pgPrefer.Name = "pgPrefer"
        Me.pgPrefer.Size = New System.Drawing.Size(565, 543)
        Me.pgPrefer.Text = "Preferences"
        Me.pgPrefer.ToolTipText = "Preference Setting"
        '
        'chkOldPref
        '
        Me.chkOldPref.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldPref.Location = New System.Drawing.Point(311, 10)
        Me.chkOldPref.Name = "chkOldPref"
        Me.chkOldPref.Size = New System.Drawing.Size(182, 19)
        Me.chkOldPref.TabIndex = 152
        Me.chkOldPref.Text = "Run &Old Preference also"
        '
        'chkOnline
        '
        Me.chkOnline.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOnline.Location = New System.Drawing.Point(39, 10)
        Me.chkOnline.Name = "chkOnline"
        Me.chkOnline.Size = New System.Drawing.Size(231, 19)
        Me.chkOnline.TabIndex = 151
        Me.chkOnline.Text = "This &Village has Online Records"
        '
        'cmdPref
        '
        Me.cmdPref.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdPref.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdPref.Image = CType(resources.GetObject("cmdPref.Image"), System.Drawing.Image)
        Me.cmdPref.Location = New System.Drawing.Point(39, 101)
        Me.cmdPref.Name = "cmdPref"
        Me.cmdPref.Size = New System.Drawing.Size(144, 39)
        Me.cmdPref.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdPref.TabIndex = 22
        Me.cmdPref.TabStop = False
        Me.cmdPref.Text = "&Run Prefer"
        Me.cmdPref.Tooltip = "Unicode"
        '
        'cmdRun
        '
        Me.cmdRun.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdRun.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdRun.Image = CType(resources.GetObject("cmdRun.Image"), System.Drawing.Image)
        Me.cmdRun.Location = New System.Drawing.Point(189, 101)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(144, 39)
        Me.cmdRun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdRun.TabIndex = 23
        Me.cmdRun.Text = "&Run Prefer File"
        Me.cmdRun.Tooltip = "Select Preference File"
        '
        'btnUnicode
        '
        Me.btnUnicode.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUnicode.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUnicode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnicode.Image = CType(resources.GetObject("btnUnicode.Image"), System.Drawing.Image)
        Me.btnUnicode.Location = New System.Drawing.Point(339, 101)
        Me.btnUnicode.Name = "btnUnicode"
        Me.btnUnicode.Size = New System.Drawing.Size(138, 39)
        Me.btnUnicode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnUnicode.TabIndex = 8
        Me.btnUnicode.TabStop = False
        Me.btnUnicode.Text = "&Update Unicode Fonts"
        Me.btnUnicode.Tooltip = "Unicode"
        '
        'pgReset
        '
        Me.pgReset.Controls.Add(Me.GroupBox2)
        Me.pgReset.Controls.Add(Me.chkSrcReset)
        Me.pgReset.Controls.Add(Me.GroupBox1)
        Me.pgReset.Controls.Add(Me.lblUser)
        Me.pgReset.ItemSize = New System.Drawing.SizeF(78.0!, 45.0!)
        Me.pgReset.Location = New System.Drawing.Point(305, 4)
        Me.pgReset.Name = "pgReset"
        Me.pgReset.Size = New System.Drawing.Size(565, 543)
        Me.pgReset.Text = "Reset"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelX18)
        Me.GroupBox2.Controls.Add(Me.txtConfirmPassword)
        Me.GroupBox2.Controls.Add(Me.chkShowPass)
        Me.GroupBox2.Controls.Add(Me.LabelX17)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Controls.Add(Me.LabelX16)
        Me.GroupBox2.Controls.Add(Me.txtUserName)
        Me.GroupBox2.Controls.Add(Me.LabelX15)
        Me.GroupBox2.Controls.Add(Me.txtUserID)
        Me.GroupBox2.Controls.Add(Me.btnPass)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 335)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(543, 200)
        Me.GroupBox2.TabIndex = 158
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User Credentials"
        '
        'LabelX18
        '
        Me.LabelX18.AutoSize = True
        '
        '
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX18.Location = New System.Drawing.Point(20, 129)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(120, 18)
        Me.LabelX18.TabIndex = 162
        Me.LabelX18.Text = "Confirm Password"
        '
        'txtConfirmPassword
        '
        '
        '
        '
        Me.txtConfirmPassword.Border.Class = "TextBoxBorder"
        Me.txtConfirmPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtConfirmPassword.FocusHighlightEnabled = True
        Me.txtConfirmPassword.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirmPassword.Location = New System.Drawing.Point(157, 129)
        Me.txtConfirmPassword.MaxLength = 250
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(238, 23)
        Me.txtConfirmPassword.TabIndex = 161
        '
        'chkShowPass
        '
        Me.chkShowPass.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.chkShowPass.Location = New System.Drawing.Point(157, 158)
        Me.chkShowPass.Name = "chkShowPass"
        Me.chkShowPass.Size = New System.Drawing.Size(106, 19)
        Me.chkShowPass.TabIndex = 160
        Me.chkShowPass.Text = "Show Password"
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        '
        '
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX17.Location = New System.Drawing.Point(20, 100)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(64, 18)
        Me.LabelX17.TabIndex = 159
        Me.LabelX17.Text = "Password"
        '
        'txtPassword
        '
        '
        '
        '
        Me.txtPassword.Border.Class = "TextBoxBorder"
        Me.txtPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassword.FocusHighlightEnabled = True
        Me.txtPassword.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(157, 100)
        Me.txtPassword.MaxLength = 250
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(238, 23)
        Me.txtPassword.TabIndex = 158
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        '
        '
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX16.Location = New System.Drawing.Point(20, 71)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(75, 18)
        Me.LabelX16.TabIndex = 157
        Me.LabelX16.Text = "User Name"
        '
        'txtUserName
        '
        '
        '
        '
        Me.txtUserName.Border.Class = "TextBoxBorder"
        Me.txtUserName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserName.FocusHighlightEnabled = True
        Me.txtUserName.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(157, 71)
        Me.txtUserName.MaxLength = 250
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(238, 23)
        Me.txtUserName.TabIndex = 156
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX15.Location = New System.Drawing.Point(20, 42)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(52, 18)
        Me.LabelX15.TabIndex = 155
        Me.LabelX15.Text = "User ID"
        '
        'txtUserID
        '
        '
        '
        '
        Me.txtUserID.Border.Class = "TextBoxBorder"
        Me.txtUserID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserID.FocusHighlightEnabled = True
        Me.txtUserID.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserID.Location = New System.Drawing.Point(157, 42)
        Me.txtUserID.MaxLength = 250
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(238, 23)
        Me.txtUserID.TabIndex = 154
        '
        'btnPass
        '
        Me.btnPass.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPass.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPass.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Image = CType(resources.GetObject("btnPass.Image"), System.Drawing.Image)
        Me.btnPass.Location = New System.Drawing.Point(440, 139)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(88, 37)
        Me.btnPass.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnPass.TabIndex = 153
        Me.btnPass.TabStop = False
        Me.btnPass.Text = "Update"
        Me.btnPass.Tooltip = "Change User Credentials"
        '
        'chkSrcReset
        '
        Me.chkSrcReset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSrcReset.Location = New System.Drawing.Point(293, 310)
        Me.chkSrcReset.Name = "chkSrcReset"
        Me.chkSrcReset.Size = New System.Drawing.Size(264, 19)
        Me.chkSrcReset.TabIndex = 157
        Me.chkSrcReset.Text = "Reset Source Name while Importing"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkStanding)
        Me.GroupBox1.Controls.Add(Me.chkReg)
        Me.GroupBox1.Controls.Add(Me.chkPorMem)
        Me.GroupBox1.Controls.Add(Me.chkRain)
        Me.GroupBox1.Controls.Add(Me.btnReset)
        Me.GroupBox1.Controls.Add(Me.chkThandal)
        Me.GroupBox1.Controls.Add(Me.chkPorSt)
        Me.GroupBox1.Controls.Add(Me.chkPatta)
        Me.GroupBox1.Controls.Add(Me.chkPor)
        Me.GroupBox1.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(543, 294)
        Me.GroupBox1.TabIndex = 156
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vw;fdBt gjpthfpa[s;s fPH;fz;l tptuA;fis ePf;Ff"
        '
        'chkStanding
        '
        Me.chkStanding.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStanding.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStanding.Location = New System.Drawing.Point(53, 62)
        Me.chkStanding.Name = "chkStanding"
        Me.chkStanding.Size = New System.Drawing.Size(268, 22)
        Me.chkStanding.TabIndex = 161
        Me.chkStanding.Text = "epiyahd gapu;fisa[k; ePf;f Btz;Lk;"
        Me.chkStanding.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkReg
        '
        Me.chkReg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReg.Location = New System.Drawing.Point(23, 255)
        Me.chkReg.Name = "chkReg"
        Me.chkReg.Size = New System.Drawing.Size(313, 19)
        Me.chkReg.TabIndex = 160
        Me.chkReg.Text = "Reset Registry any Adangal Settings, if any"
        Me.chkReg.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPorMem
        '
        Me.chkPorMem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorMem.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorMem.Location = New System.Drawing.Point(23, 102)
        Me.chkPorMem.Name = "chkPorMem"
        Me.chkPorMem.Size = New System.Drawing.Size(369, 22)
        Me.chkPorMem.TabIndex = 159
        Me.chkPorMem.Text = "g[wk;Bghf;F epyj;jpYs;s Mf;ukzjhuh;fs; bgau;fs;"
        Me.chkPorMem.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkRain
        '
        Me.chkRain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRain.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRain.Location = New System.Drawing.Point(23, 219)
        Me.chkRain.Name = "chkRain"
        Me.chkRain.Size = New System.Drawing.Size(248, 22)
        Me.chkRain.TabIndex = 158
        Me.chkRain.Text = "kiH (fzf;F vz;. 20) gjpt[fs; "
        Me.chkRain.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'btnReset
        '
        Me.btnReset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnReset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnReset.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.Location = New System.Drawing.Point(440, 240)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(88, 37)
        Me.btnReset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnReset.TabIndex = 152
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "&Reset"
        Me.btnReset.Tooltip = "Reset Crops from Accts.1 & 1A"
        '
        'chkThandal
        '
        Me.chkThandal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThandal.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThandal.Location = New System.Drawing.Point(23, 194)
        Me.chkThandal.Name = "chkThandal"
        Me.chkThandal.Size = New System.Drawing.Size(264, 22)
        Me.chkThandal.TabIndex = 157
        Me.chkThandal.Text = "jz;ly; (fzf;F vz;. 13) gjpt[fs; "
        Me.chkThandal.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPorSt
        '
        Me.chkPorSt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorSt.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorSt.Location = New System.Drawing.Point(23, 154)
        Me.chkPorSt.Name = "chkPorSt"
        Me.chkPorSt.Size = New System.Drawing.Size(319, 22)
        Me.chkPorSt.TabIndex = 156
        Me.chkPorSt.Text = "g[wk;Bghf;F epyj;jpYs;s nju Mf;ukzA;fs;"
        Me.chkPorSt.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPatta
        '
        Me.chkPatta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPatta.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPatta.Location = New System.Drawing.Point(23, 34)
        Me.chkPatta.Name = "chkPatta"
        Me.chkPatta.Size = New System.Drawing.Size(262, 22)
        Me.chkPatta.TabIndex = 154
        Me.chkPatta.Text = "gl;lh epyj;jpYs;s rhFgo tptuA;fs;"
        Me.chkPatta.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPor
        '
        Me.chkPor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPor.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPor.Location = New System.Drawing.Point(23, 128)
        Me.chkPor.Name = "chkPor"
        Me.chkPor.Size = New System.Drawing.Size(299, 22)
        Me.chkPor.TabIndex = 155
        Me.chkPor.Text = "g[wk;Bghf;F epyj;jpYs;s rhFgo tptuA;fs;"
        Me.chkPor.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.25!)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Location = New System.Drawing.Point(21, 335)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(78, 16)
        Me.lblUser.TabIndex = 0
        Me.lblUser.Text = "User Name"
        '
        'frmSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(874, 603)
        Me.Controls.Add(Me.Settings)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "mikg;g["
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.chkAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Settings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Settings.ResumeLayout(False)
        Me.pgAdangal.ResumeLayout(False)
        CType(Me.Page1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page1.ResumeLayout(False)
        Me.RadPageViewPage2.ResumeLayout(False)
        Me.RadPageViewPage2.PerformLayout()
        CType(Me.chkPagewise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRowHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoofLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPunchai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPorom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNanchai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPageBreak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.chkPageBreak.ResumeLayout(False)
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClassTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStruct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRec.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage1.ResumeLayout(False)
        Me.RadPageViewPage1.PerformLayout()
        CType(Me.chkAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNNos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNLast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgAccts1.ResumeLayout(False)
        CType(Me.grdUsed.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMonth.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgBackup.ResumeLayout(False)
        Me.pgBackup.PerformLayout()
        CType(Me.chkShow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgBMemo.ResumeLayout(False)
        Me.pgBMemo.PerformLayout()
        CType(Me.txtFine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBMA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgPrefer.ResumeLayout(False)
        Me.pgPrefer.PerformLayout()
        CType(Me.chkOldPref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgReset.ResumeLayout(False)
        Me.pgReset.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.chkShowPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSrcReset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.chkStanding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPorMem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThandal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPorSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPatta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
