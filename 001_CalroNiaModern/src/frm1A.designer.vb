Partial Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim GroupDescriptor1 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GroupDescriptor2 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GroupDescriptor3 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GroupDescriptor4 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frm1A))
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdAcct1A = New DevComponents.DotNetBar.ButtonX()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAcct1 = New DevComponents.DotNetBar.ButtonX()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.grdCrop = New Telerik.WinControls.UI.RadGridView()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.btnDel = New Telerik.WinControls.UI.RadButton()
        Me.btnRef = New Telerik.WinControls.UI.RadButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grdIrr = New Telerik.WinControls.UI.RadGridView()
        Me.grdAbs = New Telerik.WinControls.UI.RadGridView()
        Me.cboSet = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btnRefresh = New DevComponents.DotNetBar.ButtonX()
        Me.grdSumm = New Telerik.WinControls.UI.RadGridView()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cboMon = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.pnlTitle2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExp = New Telerik.WinControls.UI.RadButton()
        Me.pnlBottom.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.grdCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrop.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle.SuspendLayout()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdIrr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdIrr.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAbs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAbs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSumm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSumm.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle2.SuspendLayout()
        CType(Me.btnExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdAcct1A)
        Me.pnlBottom.Controls.Add(Me.lblStatus)
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdAcct1)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 501)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1041, 49)
        Me.pnlBottom.TabIndex = 10
        '
        'cmdAcct1A
        '
        Me.cmdAcct1A.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAcct1A.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAcct1A.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdAcct1A.Location = New System.Drawing.Point(574, 10)
        Me.cmdAcct1A.Name = "cmdAcct1A"
        Me.cmdAcct1A.Size = New System.Drawing.Size(135, 27)
        Me.cmdAcct1A.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdAcct1A.TabIndex = 11
        Me.cmdAcct1A.Text = "fzf;F vz;: 1V"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Yellow
        Me.lblStatus.Location = New System.Drawing.Point(17, 10)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(90, 19)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = " Please Wait"
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(926, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdAcct1
        '
        Me.cmdAcct1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAcct1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAcct1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdAcct1.Location = New System.Drawing.Point(750, 10)
        Me.cmdAcct1.Name = "cmdAcct1"
        Me.cmdAcct1.Size = New System.Drawing.Size(135, 27)
        Me.cmdAcct1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdAcct1.TabIndex = 8
        Me.cmdAcct1.Text = "fzf;F vz;: 1"
        '
        'RadPanel1
        '
        Me.RadPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel1.Controls.Add(Me.grdCrop)
        Me.RadPanel1.Controls.Add(Me.pnlTitle)
        Me.RadPanel1.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPanel1.Location = New System.Drawing.Point(0, 3)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(503, 492)
        Me.RadPanel1.TabIndex = 0
        '
        'grdCrop
        '
        Me.grdCrop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCrop.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCrop.Location = New System.Drawing.Point(3, 36)
        '
        '
        '
        Me.grdCrop.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdCrop.MasterTemplate.AllowAddNewRow = False
        Me.grdCrop.MasterTemplate.AllowEditRow = False
        Me.grdCrop.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdCrop.MasterTemplate.EnableFiltering = True
        Me.grdCrop.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor1})
        Me.grdCrop.MasterTemplate.MultiSelect = True
        Me.grdCrop.MasterTemplate.ShowGroupedColumns = True
        Me.grdCrop.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdCrop.Name = "grdCrop"
        Me.grdCrop.ReadOnly = True
        Me.grdCrop.Size = New System.Drawing.Size(497, 453)
        Me.grdCrop.TabIndex = 11
        '
        'pnlTitle
        '
        Me.pnlTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTitle.Controls.Add(Me.btnExp)
        Me.pnlTitle.Controls.Add(Me.btnDel)
        Me.pnlTitle.Controls.Add(Me.btnRef)
        Me.pnlTitle.Controls.Add(Me.Label1)
        Me.pnlTitle.Location = New System.Drawing.Point(3, 3)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(496, 32)
        Me.pnlTitle.TabIndex = 10
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Enabled = False
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(401, 3)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(26, 26)
        Me.btnDel.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnDel, "Delete Entry ( Del )")
        '
        'btnRef
        '
        Me.btnRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRef.Image = CType(resources.GetObject("btnRef.Image"), System.Drawing.Image)
        Me.btnRef.Location = New System.Drawing.Point(432, 3)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(26, 26)
        Me.btnRef.TabIndex = 7
        Me.btnRef.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnRef, "Refresh")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "gapu; tptuA;fs;"
        '
        'RadPanel2
        '
        Me.RadPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel2.Controls.Add(Me.SplitContainer1)
        Me.RadPanel2.Controls.Add(Me.cboSet)
        Me.RadPanel2.Controls.Add(Me.btnRefresh)
        Me.RadPanel2.Controls.Add(Me.grdSumm)
        Me.RadPanel2.Controls.Add(Me.LabelX1)
        Me.RadPanel2.Controls.Add(Me.cboMon)
        Me.RadPanel2.Controls.Add(Me.pnlTitle2)
        Me.RadPanel2.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPanel2.Location = New System.Drawing.Point(506, 3)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(534, 492)
        Me.RadPanel2.TabIndex = 11
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(271, 70)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdIrr)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdAbs)
        Me.SplitContainer1.Size = New System.Drawing.Size(259, 418)
        Me.SplitContainer1.SplitterDistance = 268
        Me.SplitContainer1.TabIndex = 174
        '
        'grdIrr
        '
        Me.grdIrr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdIrr.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdIrr.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.grdIrr.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdIrr.MasterTemplate.AllowAddNewRow = False
        Me.grdIrr.MasterTemplate.AllowEditRow = False
        Me.grdIrr.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdIrr.MasterTemplate.EnableFiltering = True
        Me.grdIrr.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor2})
        Me.grdIrr.MasterTemplate.ShowGroupedColumns = True
        Me.grdIrr.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdIrr.Name = "grdIrr"
        Me.grdIrr.ReadOnly = True
        Me.grdIrr.Size = New System.Drawing.Size(259, 268)
        Me.grdIrr.TabIndex = 142
        Me.ToolTip1.SetToolTip(Me.grdIrr, "Irrigated Crop Details Only")
        '
        'grdAbs
        '
        Me.grdAbs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAbs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAbs.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.grdAbs.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdAbs.MasterTemplate.AllowAddNewRow = False
        Me.grdAbs.MasterTemplate.AllowEditRow = False
        Me.grdAbs.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdAbs.MasterTemplate.EnableFiltering = True
        Me.grdAbs.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor3})
        Me.grdAbs.MasterTemplate.ShowGroupedColumns = True
        Me.grdAbs.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.grdAbs.Name = "grdAbs"
        Me.grdAbs.ReadOnly = True
        Me.grdAbs.Size = New System.Drawing.Size(259, 146)
        Me.grdAbs.TabIndex = 142
        '
        'cboSet
        '
        Me.cboSet.DisplayMember = "Text"
        Me.cboSet.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSet.FocusHighlightEnabled = True
        Me.cboSet.FormattingEnabled = True
        Me.cboSet.ItemHeight = 14
        Me.cboSet.Location = New System.Drawing.Point(319, 41)
        Me.cboSet.Name = "cboSet"
        Me.cboSet.Size = New System.Drawing.Size(86, 20)
        Me.cboSet.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboSet.TabIndex = 173
        '
        'btnRefresh
        '
        Me.btnRefresh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRefresh.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(411, 39)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(22, 22)
        Me.btnRefresh.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnRefresh.TabIndex = 172
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Tooltip = "Refresh"
        '
        'grdSumm
        '
        Me.grdSumm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSumm.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSumm.Location = New System.Drawing.Point(4, 70)
        '
        '
        '
        Me.grdSumm.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdSumm.MasterTemplate.AllowAddNewRow = False
        Me.grdSumm.MasterTemplate.AllowEditRow = False
        Me.grdSumm.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdSumm.MasterTemplate.EnableFiltering = True
        Me.grdSumm.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor4})
        Me.grdSumm.MasterTemplate.ShowGroupedColumns = True
        Me.grdSumm.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.grdSumm.Name = "grdSumm"
        Me.grdSumm.ReadOnly = True
        Me.grdSumm.Size = New System.Drawing.Size(260, 419)
        Me.grdSumm.TabIndex = 141
        Me.ToolTip1.SetToolTip(Me.grdSumm, "Crop Details Irrigated and Non-Irrigated")
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(21, 41)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 23)
        Me.LabelX1.TabIndex = 138
        Me.LabelX1.Text = "khjk;"
        '
        'cboMon
        '
        Me.cboMon.DisplayMember = "Text"
        Me.cboMon.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMon.FocusHighlightEnabled = True
        Me.cboMon.FormattingEnabled = True
        Me.cboMon.ItemHeight = 14
        Me.cboMon.Location = New System.Drawing.Point(96, 41)
        Me.cboMon.Name = "cboMon"
        Me.cboMon.Size = New System.Drawing.Size(218, 20)
        Me.cboMon.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboMon.TabIndex = 137
        '
        'pnlTitle2
        '
        Me.pnlTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTitle2.Controls.Add(Me.Label2)
        Me.pnlTitle2.Location = New System.Drawing.Point(3, 3)
        Me.pnlTitle2.Name = "pnlTitle2"
        Me.pnlTitle2.Size = New System.Drawing.Size(528, 32)
        Me.pnlTitle2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(14, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "gapu; rhFgo bjhFg;g[ tptuk;"
        '
        'btnExp
        '
        Me.btnExp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExp.Image = CType(resources.GetObject("btnExp.Image"), System.Drawing.Image)
        Me.btnExp.Location = New System.Drawing.Point(463, 2)
        Me.btnExp.Name = "btnExp"
        Me.btnExp.Size = New System.Drawing.Size(26, 26)
        Me.btnExp.TabIndex = 12
        Me.btnExp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnExp, "Export Data to Excel")
        '
        'frm1A
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(1041, 550)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm1A"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "gapu; rhFgo tptuA;fs;"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.grdCrop.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdIrr.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdIrr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAbs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAbs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSumm.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSumm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle2.ResumeLayout(False)
        Me.pnlTitle2.PerformLayout()
        CType(Me.btnExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
