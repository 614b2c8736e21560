Partial Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdangalEdit))
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnDel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdNew = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.panelRight = New System.Windows.Forms.Panel()
        Me.cboVillName = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.pageAdangal = New Telerik.WinControls.UI.RadPageView()
        Me.pgOwner = New Telerik.WinControls.UI.RadPageViewPage()
        Me.grdCrops = New Telerik.WinControls.UI.RadGridView()
        Me.grdMem = New Telerik.WinControls.UI.RadGridView()
        Me.pgOrder = New Telerik.WinControls.UI.RadPageViewPage()
        Me.grdOrder = New Telerik.WinControls.UI.RadGridView()
        Me.pnlOrd = New System.Windows.Forms.Panel()
        Me.btnUp = New DevComponents.DotNetBar.ButtonX()
        Me.btnDown = New DevComponents.DotNetBar.ButtonX()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.lblOthers = New System.Windows.Forms.Label()
        Me.txtWaterAres = New DevComponents.Editors.DoubleInput()
        Me.btnSrch = New DevComponents.DotNetBar.ButtonX()
        Me.txtWaterRes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnLType = New DevComponents.DotNetBar.ButtonX()
        Me.txtSFNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtPatta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblBogam = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cboClass = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtSubDiv = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtValue = New DevComponents.Editors.DoubleInput()
        Me.cboUOM = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cboLType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRem = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.panelLeft = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtExt = New DevComponents.Editors.DoubleInput()
        Me.grdStruct = New Telerik.WinControls.UI.RadGridView()
        Me.lblSource = New DevComponents.DotNetBar.LabelX()
        Me.cboStruct = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtNos = New DevComponents.Editors.IntegerInput()
        Me.lblNos = New DevComponents.DotNetBar.LabelX()
        Me.btnChitta = New DevComponents.DotNetBar.ButtonX()
        Me.txtBogam = New DevComponents.Editors.IntegerInput()
        Me.cboSource = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btnNameKeys = New DevComponents.DotNetBar.ButtonX()
        Me.btnRemKeys = New DevComponents.DotNetBar.ButtonX()
        Me.cboAgri = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.chkDontDel = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraPanel = New System.Windows.Forms.Panel()
        Me.chkNameUni = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkRemUni = New Telerik.WinControls.UI.RadCheckBox()
        Me.pnlBottom.SuspendLayout()
        Me.panelRight.SuspendLayout()
        CType(Me.pageAdangal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdangal.SuspendLayout()
        Me.pgOwner.SuspendLayout()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMem.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgOrder.SuspendLayout()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOrder.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOrd.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        CType(Me.txtWaterAres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLeft.SuspendLayout()
        CType(Me.txtExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStruct.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBogam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDontDel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPanel.SuspendLayout()
        CType(Me.chkNameUni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemUni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.btnDel)
        Me.pnlBottom.Controls.Add(Me.cmdNew)
        Me.pnlBottom.Controls.Add(Me.cmdExit)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 650)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1102, 45)
        Me.pnlBottom.TabIndex = 31
        '
        'btnDel
        '
        Me.btnDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDel.Location = New System.Drawing.Point(298, 8)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(93, 27)
        Me.btnDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDel.TabIndex = 23
        Me.btnDel.Text = "ePf;F"
        Me.btnDel.Tooltip = "Delete"
        Me.btnDel.Visible = False
        '
        'cmdNew
        '
        Me.cmdNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdNew.Location = New System.Drawing.Point(307, 8)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(93, 27)
        Me.cmdNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdNew.TabIndex = 22
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "g[jpJ"
        Me.cmdNew.Tooltip = "New"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Location = New System.Drawing.Point(723, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(93, 27)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.TabIndex = 25
        Me.cmdExit.Text = "btspBaW"
        Me.cmdExit.Tooltip = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSave.Location = New System.Drawing.Point(602, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSave.TabIndex = 24
        Me.cmdSave.Text = "gjpt[ bra;"
        Me.cmdSave.Tooltip = "Save"
        '
        'panelRight
        '
        Me.panelRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panelRight.AutoScroll = True
        Me.panelRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelRight.Controls.Add(Me.cboVillName)
        Me.panelRight.Controls.Add(Me.pageAdangal)
        Me.panelRight.Controls.Add(Me.pnlRight)
        Me.panelRight.Location = New System.Drawing.Point(555, 3)
        Me.panelRight.Margin = New System.Windows.Forms.Padding(4)
        Me.panelRight.Name = "panelRight"
        Me.panelRight.Size = New System.Drawing.Size(545, 644)
        Me.panelRight.TabIndex = 20
        Me.panelRight.TabStop = True
        '
        'cboVillName
        '
        Me.cboVillName.DisplayMember = "Text"
        Me.cboVillName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboVillName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVillName.FocusHighlightEnabled = True
        Me.cboVillName.FormattingEnabled = True
        Me.cboVillName.ItemHeight = 14
        Me.cboVillName.Location = New System.Drawing.Point(16, 581)
        Me.cboVillName.Name = "cboVillName"
        Me.cboVillName.Size = New System.Drawing.Size(510, 20)
        Me.cboVillName.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboVillName.TabIndex = 32
        '
        'pageAdangal
        '
        Me.pageAdangal.Controls.Add(Me.pgOwner)
        Me.pageAdangal.Controls.Add(Me.pgOrder)
        Me.pageAdangal.DefaultPage = Me.pgOwner
        Me.pageAdangal.Font = New System.Drawing.Font("Diamond", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pageAdangal.Location = New System.Drawing.Point(3, 41)
        Me.pageAdangal.Name = "pageAdangal"
        Me.pageAdangal.SelectedPage = Me.pgOwner
        Me.pageAdangal.Size = New System.Drawing.Size(537, 534)
        Me.pageAdangal.TabIndex = 21
        Me.pageAdangal.TabStop = False
        Me.pageAdangal.ThemeName = "Fluent"
        CType(Me.pageAdangal.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        '
        'pgOwner
        '
        Me.pgOwner.Controls.Add(Me.grdCrops)
        Me.pgOwner.Controls.Add(Me.grdMem)
        Me.pgOwner.ItemSize = New System.Drawing.SizeF(83.0!, 29.0!)
        Me.pgOwner.Location = New System.Drawing.Point(6, 35)
        Me.pgOwner.Name = "pgOwner"
        Me.pgOwner.Size = New System.Drawing.Size(525, 493)
        Me.pgOwner.Text = "cupikahsu; "
        '
        'grdCrops
        '
        Me.grdCrops.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCrops.Location = New System.Drawing.Point(3, 3)
        '
        'grdCrops.MasterTemplate
        '
        Me.grdCrops.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdCrops.MasterTemplate.AllowDragToGroup = False
        Me.grdCrops.MasterTemplate.AllowRowReorder = True
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.HeaderText = "Bogam"
        GridViewDecimalColumn1.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn1.Name = "colBog"
        GridViewDecimalColumn2.DecimalPlaces = 0
        GridViewDecimalColumn2.HeaderText = "Mon"
        GridViewDecimalColumn2.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        GridViewDecimalColumn2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        GridViewDecimalColumn2.Name = "colMon"
        GridViewDecimalColumn2.Width = 80
        GridViewComboBoxColumn1.HeaderText = "Src"
        GridViewComboBoxColumn1.Name = "colSrc"
        GridViewComboBoxColumn2.HeaderText = "Crop"
        GridViewComboBoxColumn2.Name = "colCrops"
        GridViewComboBoxColumn2.Width = 135
        GridViewDecimalColumn3.DecimalPlaces = 3
        GridViewDecimalColumn3.FormatString = "{0:N3}"
        GridViewDecimalColumn3.HeaderText = "Ares"
        GridViewDecimalColumn3.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn3.Name = "colAres"
        GridViewDecimalColumn3.ShowUpDownButtons = False
        GridViewDecimalColumn3.Width = 60
        GridViewDecimalColumn4.DecimalPlaces = 0
        GridViewDecimalColumn4.HeaderText = "Cult.Mon"
        GridViewDecimalColumn4.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        GridViewDecimalColumn4.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn4.Name = "colCult"
        GridViewDecimalColumn4.ShowUpDownButtons = False
        GridViewDecimalColumn4.Width = 80
        Me.grdCrops.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewComboBoxColumn1, GridViewComboBoxColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4})
        Me.grdCrops.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdCrops.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdCrops.MasterTemplate.ShowFilteringRow = False
        Me.grdCrops.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.grdCrops.Name = "grdCrops"
        Me.grdCrops.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToLastAddedRow
        Me.grdCrops.ShowGroupPanel = False
        Me.grdCrops.Size = New System.Drawing.Size(510, 479)
        Me.grdCrops.TabIndex = 22
        '
        'grdMem
        '
        Me.grdMem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMem.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMem.Location = New System.Drawing.Point(3, 3)
        '
        'grdMem.MasterTemplate
        '
        Me.grdMem.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdMem.MasterTemplate.AllowDragToGroup = False
        GridViewTextBoxColumn1.HeaderText = "Mf;ukzjhuh; bgau;"
        GridViewTextBoxColumn1.MaxLength = 250
        GridViewTextBoxColumn1.Name = "colName"
        GridViewTextBoxColumn1.Width = 400
        GridViewCommandColumn1.HeaderText = "+"
        GridViewCommandColumn1.Image = CType(resources.GetObject("GridViewCommandColumn1.Image"), System.Drawing.Image)
        GridViewCommandColumn1.Name = "colSrch"
        GridViewCommandColumn1.Width = 25
        GridViewCommandColumn2.HeaderText = ".."
        GridViewCommandColumn2.Image = CType(resources.GetObject("GridViewCommandColumn2.Image"), System.Drawing.Image)
        GridViewCommandColumn2.Name = "cmdEnc"
        GridViewCommandColumn2.Width = 25
        Me.grdMem.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.grdMem.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdMem.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdMem.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.grdMem.Name = "grdMem"
        Me.grdMem.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToLastAddedRow
        Me.grdMem.ShowGroupPanel = False
        Me.grdMem.Size = New System.Drawing.Size(519, 487)
        Me.grdMem.TabIndex = 23
        '
        'pgOrder
        '
        Me.pgOrder.Controls.Add(Me.grdOrder)
        Me.pgOrder.Controls.Add(Me.pnlOrd)
        Me.pgOrder.ItemSize = New System.Drawing.SizeF(87.0!, 29.0!)
        Me.pgOrder.Location = New System.Drawing.Point(6, 35)
        Me.pgOrder.Name = "pgOrder"
        Me.pgOrder.Size = New System.Drawing.Size(525, 493)
        Me.pgOrder.Text = "tupir fpukk;"
        '
        'grdOrder
        '
        Me.grdOrder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOrder.AutoScroll = True
        Me.grdOrder.EnableCustomGrouping = True
        Me.grdOrder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdOrder.Location = New System.Drawing.Point(3, 38)
        '
        'grdOrder.MasterTemplate
        '
        Me.grdOrder.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdOrder.MasterTemplate.AllowAddNewRow = False
        Me.grdOrder.MasterTemplate.AllowColumnReorder = False
        Me.grdOrder.MasterTemplate.AllowDeleteRow = False
        Me.grdOrder.MasterTemplate.AllowDragToGroup = False
        Me.grdOrder.MasterTemplate.AllowRowReorder = True
        GridViewDecimalColumn5.DecimalPlaces = 0
        GridViewDecimalColumn5.HeaderText = "OrdNo"
        GridViewDecimalColumn5.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        GridViewDecimalColumn5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        GridViewDecimalColumn5.Name = "ColOrdNo"
        GridViewDecimalColumn5.ShowUpDownButtons = False
        GridViewDecimalColumn5.Width = 70
        GridViewTextBoxColumn2.HeaderText = "SF_No"
        GridViewTextBoxColumn2.Name = "colSFNo"
        GridViewTextBoxColumn2.Width = 80
        GridViewTextBoxColumn3.HeaderText = "LTName"
        GridViewTextBoxColumn3.Name = "colLTName"
        GridViewTextBoxColumn3.Width = 90
        GridViewTextBoxColumn4.HeaderText = "ClassName"
        GridViewTextBoxColumn4.Name = "colClassName"
        GridViewTextBoxColumn4.Width = 100
        Me.grdOrder.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn5, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.grdOrder.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdOrder.MasterTemplate.EnableCustomGrouping = True
        Me.grdOrder.MasterTemplate.EnableFiltering = True
        Me.grdOrder.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdOrder.MasterTemplate.ShowGroupedColumns = True
        Me.grdOrder.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.grdOrder.Name = "grdOrder"
        Me.grdOrder.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.None
        Me.grdOrder.ShowGroupPanel = False
        Me.grdOrder.Size = New System.Drawing.Size(518, 452)
        Me.grdOrder.TabIndex = 30
        '
        'pnlOrd
        '
        Me.pnlOrd.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlOrd.Controls.Add(Me.btnUp)
        Me.pnlOrd.Controls.Add(Me.btnDown)
        Me.pnlOrd.Location = New System.Drawing.Point(0, 0)
        Me.pnlOrd.Name = "pnlOrd"
        Me.pnlOrd.Size = New System.Drawing.Size(512, 32)
        Me.pnlOrd.TabIndex = 24
        '
        'btnUp
        '
        Me.btnUp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUp.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(298, 3)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(22, 21)
        Me.btnUp.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnUp.TabIndex = 25
        Me.btnUp.TabStop = False
        Me.btnUp.Tooltip = "Move Up"
        '
        'btnDown
        '
        Me.btnDown.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDown.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(326, 3)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(22, 21)
        Me.btnDown.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnDown.TabIndex = 26
        Me.btnDown.TabStop = False
        Me.btnDown.Tooltip = "Move Down"
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlRight.Controls.Add(Me.lblOthers)
        Me.pnlRight.Location = New System.Drawing.Point(3, 3)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(539, 32)
        Me.pnlRight.TabIndex = 10
        '
        'lblOthers
        '
        Me.lblOthers.AutoSize = True
        Me.lblOthers.BackColor = System.Drawing.Color.Transparent
        Me.lblOthers.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOthers.ForeColor = System.Drawing.Color.Yellow
        Me.lblOthers.Location = New System.Drawing.Point(14, 9)
        Me.lblOthers.Name = "lblOthers"
        Me.lblOthers.Size = New System.Drawing.Size(115, 19)
        Me.lblOthers.TabIndex = 0
        Me.lblOthers.Text = "nju tptuA;fs;"
        '
        'txtWaterAres
        '
        Me.txtWaterAres.AllowEmptyState = False
        '
        '
        '
        Me.txtWaterAres.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtWaterAres.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWaterAres.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtWaterAres.DisplayFormat = "0.000"
        Me.txtWaterAres.FocusHighlightEnabled = True
        Me.txtWaterAres.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaterAres.Increment = 1.0R
        Me.txtWaterAres.Location = New System.Drawing.Point(444, 82)
        Me.txtWaterAres.MinValue = 0.0R
        Me.txtWaterAres.Name = "txtWaterAres"
        Me.txtWaterAres.Size = New System.Drawing.Size(49, 25)
        Me.txtWaterAres.TabIndex = 12
        Me.txtWaterAres.Visible = False
        '
        'btnSrch
        '
        Me.btnSrch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSrch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSrch.Image = CType(resources.GetObject("btnSrch.Image"), System.Drawing.Image)
        Me.btnSrch.Location = New System.Drawing.Point(290, 50)
        Me.btnSrch.Name = "btnSrch"
        Me.btnSrch.Size = New System.Drawing.Size(21, 22)
        Me.btnSrch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSrch.TabIndex = 1
        Me.btnSrch.TabStop = False
        Me.btnSrch.Visible = False
        '
        'txtWaterRes
        '
        '
        '
        '
        Me.txtWaterRes.Border.Class = "TextBoxBorder"
        Me.txtWaterRes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWaterRes.FocusHighlightEnabled = True
        Me.txtWaterRes.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaterRes.Location = New System.Drawing.Point(449, 310)
        Me.txtWaterRes.Name = "txtWaterRes"
        Me.txtWaterRes.Size = New System.Drawing.Size(63, 26)
        Me.txtWaterRes.TabIndex = 170
        Me.txtWaterRes.Visible = False
        '
        'btnLType
        '
        Me.btnLType.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLType.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLType.Image = CType(resources.GetObject("btnLType.Image"), System.Drawing.Image)
        Me.btnLType.Location = New System.Drawing.Point(515, 123)
        Me.btnLType.Name = "btnLType"
        Me.btnLType.Size = New System.Drawing.Size(21, 21)
        Me.btnLType.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLType.TabIndex = 171
        Me.btnLType.TabStop = False
        Me.btnLType.Visible = False
        '
        'txtSFNo
        '
        Me.txtSFNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSFNo.Border.Class = "TextBoxBorder"
        Me.txtSFNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSFNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSFNo.FocusHighlightEnabled = True
        Me.txtSFNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSFNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSFNo.Location = New System.Drawing.Point(143, 48)
        Me.txtSFNo.Name = "txtSFNo"
        Me.txtSFNo.Size = New System.Drawing.Size(141, 25)
        Me.txtSFNo.TabIndex = 0
        '
        'LabelX15
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(21, 197)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(58, 23)
        Me.LabelX15.TabIndex = 160
        Me.LabelX15.Text = "gug;g["
        '
        'LabelX16
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Location = New System.Drawing.Point(21, 236)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(47, 23)
        Me.LabelX16.TabIndex = 161
        Me.LabelX16.Text = "jPh;it"
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(21, 315)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(75, 23)
        Me.LabelX10.TabIndex = 159
        Me.LabelX10.Text = "gl;lh vz;"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(21, 82)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 23)
        Me.LabelX2.TabIndex = 138
        Me.LabelX2.Text = "cl;gphpt["
        '
        'txtPatta
        '
        Me.txtPatta.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPatta.Border.Class = "TextBoxBorder"
        Me.txtPatta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPatta.FocusHighlightEnabled = True
        Me.txtPatta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPatta.Location = New System.Drawing.Point(143, 311)
        Me.txtPatta.Name = "txtPatta"
        Me.txtPatta.Size = New System.Drawing.Size(141, 25)
        Me.txtPatta.TabIndex = 11
        '
        'lblBogam
        '
        Me.lblBogam.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBogam.Location = New System.Drawing.Point(268, 236)
        Me.lblBogam.Name = "lblBogam"
        Me.lblBogam.Size = New System.Drawing.Size(53, 23)
        Me.lblBogam.TabIndex = 163
        Me.lblBogam.Text = "Bghfk;"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(21, 121)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(101, 23)
        Me.LabelX3.TabIndex = 140
        Me.LabelX3.Text = "epyj;jpd; tif"
        '
        'cboClass
        '
        Me.cboClass.DisplayMember = "Text"
        Me.cboClass.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.Enabled = False
        Me.cboClass.FocusHighlightEnabled = True
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.ItemHeight = 14
        Me.cboClass.Location = New System.Drawing.Point(143, 160)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(369, 20)
        Me.cboClass.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboClass.TabIndex = 4
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(21, 436)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(75, 23)
        Me.LabelX8.TabIndex = 144
        Me.LabelX8.Text = "Fwpg;g["
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(21, 160)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(60, 23)
        Me.LabelX7.TabIndex = 164
        Me.LabelX7.Text = "jd;ik"
        '
        'txtSubDiv
        '
        Me.txtSubDiv.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSubDiv.Border.Class = "TextBoxBorder"
        Me.txtSubDiv.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubDiv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSubDiv.FocusHighlightEnabled = True
        Me.txtSubDiv.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubDiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSubDiv.Location = New System.Drawing.Point(143, 82)
        Me.txtSubDiv.Name = "txtSubDiv"
        Me.txtSubDiv.Size = New System.Drawing.Size(141, 25)
        Me.txtSubDiv.TabIndex = 2
        '
        'txtValue
        '
        Me.txtValue.AllowEmptyState = False
        '
        '
        '
        Me.txtValue.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtValue.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValue.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtValue.FocusHighlightEnabled = True
        Me.txtValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Increment = 1.0R
        Me.txtValue.Location = New System.Drawing.Point(143, 234)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(103, 25)
        Me.txtValue.TabIndex = 8
        '
        'cboUOM
        '
        Me.cboUOM.DisplayMember = "Text"
        Me.cboUOM.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUOM.FocusHighlightEnabled = True
        Me.cboUOM.FormattingEnabled = True
        Me.cboUOM.ItemHeight = 14
        Me.cboUOM.Location = New System.Drawing.Point(143, 197)
        Me.cboUOM.Name = "cboUOM"
        Me.cboUOM.Size = New System.Drawing.Size(141, 20)
        Me.cboUOM.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboUOM.TabIndex = 6
        '
        'cboLType
        '
        Me.cboLType.DisplayMember = "Text"
        Me.cboLType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboLType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLType.FocusHighlightEnabled = True
        Me.cboLType.FormattingEnabled = True
        Me.cboLType.ItemHeight = 14
        Me.cboLType.Location = New System.Drawing.Point(143, 123)
        Me.cboLType.Name = "cboLType"
        Me.cboLType.Size = New System.Drawing.Size(369, 20)
        Me.cboLType.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboLType.TabIndex = 3
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(21, 50)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 135
        Me.LabelX1.Text = "rh;Bt vz;"
        '
        'txtName
        '
        Me.txtName.Border.Class = "TextBoxBorder"
        Me.txtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtName.FocusHighlightEnabled = True
        Me.txtName.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(143, 351)
        Me.txtName.MaxLength = 250
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(341, 26)
        Me.txtName.TabIndex = 12
        '
        'txtRem
        '
        Me.txtRem.Border.Class = "TextBoxBorder"
        Me.txtRem.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRem.FocusHighlightEnabled = True
        Me.txtRem.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRem.Location = New System.Drawing.Point(143, 433)
        Me.txtRem.MaxLength = 250
        Me.txtRem.Name = "txtRem"
        Me.txtRem.Size = New System.Drawing.Size(341, 26)
        Me.txtRem.TabIndex = 14
        '
        'panelLeft
        '
        Me.panelLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.panelLeft.Controls.Add(Me.lblTitle)
        Me.panelLeft.Location = New System.Drawing.Point(3, 3)
        Me.panelLeft.Name = "panelLeft"
        Me.panelLeft.Size = New System.Drawing.Size(544, 32)
        Me.panelLeft.TabIndex = 9
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(14, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(119, 19)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "epyj;jpd; tptuk;"
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(21, 353)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(117, 23)
        Me.LabelX6.TabIndex = 168
        Me.LabelX6.Text = "gl;lhjhuh; bgau;"
        '
        'txtExt
        '
        Me.txtExt.AllowEmptyState = False
        '
        '
        '
        Me.txtExt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtExt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtExt.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtExt.DisplayFormat = "0.000"
        Me.txtExt.FocusHighlightEnabled = True
        Me.txtExt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExt.Increment = 1.0R
        Me.txtExt.Location = New System.Drawing.Point(290, 197)
        Me.txtExt.MinValue = 0.0R
        Me.txtExt.Name = "txtExt"
        Me.txtExt.Size = New System.Drawing.Size(85, 25)
        Me.txtExt.TabIndex = 7
        '
        'grdStruct
        '
        Me.grdStruct.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdStruct.Location = New System.Drawing.Point(21, 495)
        '
        'grdStruct.MasterTemplate
        '
        Me.grdStruct.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdStruct.MasterTemplate.AllowAddNewRow = False
        Me.grdStruct.MasterTemplate.AllowDragToGroup = False
        GridViewComboBoxColumn3.HeaderText = "Structure"
        GridViewComboBoxColumn3.Name = "colStruct"
        GridViewComboBoxColumn3.Width = 300
        GridViewDecimalColumn6.DecimalPlaces = 3
        GridViewDecimalColumn6.FormatString = "{0:N3}"
        GridViewDecimalColumn6.HeaderText = "Ares"
        GridViewDecimalColumn6.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn6.Name = "colAres"
        GridViewDecimalColumn6.ShowUpDownButtons = False
        GridViewDecimalColumn6.Width = 150
        GridViewTextBoxColumn5.HeaderText = "ColDesc"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "colDesc"
        Me.grdStruct.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewComboBoxColumn3, GridViewDecimalColumn6, GridViewTextBoxColumn5})
        Me.grdStruct.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdStruct.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdStruct.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.grdStruct.Name = "grdStruct"
        Me.grdStruct.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
        Me.grdStruct.ShowGroupPanel = False
        Me.grdStruct.Size = New System.Drawing.Size(491, 145)
        Me.grdStruct.TabIndex = 15
        '
        'lblSource
        '
        Me.lblSource.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSource.Location = New System.Drawing.Point(21, 277)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(113, 23)
        Me.lblSource.TabIndex = 162
        Me.lblSource.Text = "ghrd Mjhuk;"
        '
        'cboStruct
        '
        Me.cboStruct.DisplayMember = "Text"
        Me.cboStruct.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboStruct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStruct.FocusHighlightEnabled = True
        Me.cboStruct.FormattingEnabled = True
        Me.cboStruct.ItemHeight = 14
        Me.cboStruct.Location = New System.Drawing.Point(319, 311)
        Me.cboStruct.Name = "cboStruct"
        Me.cboStruct.Size = New System.Drawing.Size(124, 20)
        Me.cboStruct.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboStruct.TabIndex = 11
        Me.cboStruct.Visible = False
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
        Me.txtNos.Location = New System.Drawing.Point(143, 393)
        Me.txtNos.MaxValue = 1000
        Me.txtNos.MinValue = 0
        Me.txtNos.Name = "txtNos"
        Me.txtNos.ShowUpDown = True
        Me.txtNos.Size = New System.Drawing.Size(80, 26)
        Me.txtNos.TabIndex = 13
        '
        'lblNos
        '
        Me.lblNos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNos.Location = New System.Drawing.Point(21, 396)
        Me.lblNos.Name = "lblNos"
        Me.lblNos.Size = New System.Drawing.Size(119, 23)
        Me.lblNos.TabIndex = 174
        Me.lblNos.Text = "Mf;ukzjhuh;fs;"
        '
        'btnChitta
        '
        Me.btnChitta.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChitta.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnChitta.Enabled = False
        Me.btnChitta.Image = CType(resources.GetObject("btnChitta.Image"), System.Drawing.Image)
        Me.btnChitta.Location = New System.Drawing.Point(290, 311)
        Me.btnChitta.Name = "btnChitta"
        Me.btnChitta.Size = New System.Drawing.Size(23, 24)
        Me.btnChitta.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnChitta.TabIndex = 11
        Me.btnChitta.TabStop = False
        Me.btnChitta.Tooltip = "Chitta"
        '
        'txtBogam
        '
        Me.txtBogam.AllowEmptyState = False
        '
        '
        '
        Me.txtBogam.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtBogam.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBogam.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtBogam.FocusHighlightEnabled = True
        Me.txtBogam.Location = New System.Drawing.Point(327, 234)
        Me.txtBogam.MaxValue = 2
        Me.txtBogam.MinValue = 0
        Me.txtBogam.Name = "txtBogam"
        Me.txtBogam.ShowUpDown = True
        Me.txtBogam.Size = New System.Drawing.Size(47, 26)
        Me.txtBogam.TabIndex = 9
        Me.txtBogam.Value = 1
        '
        'cboSource
        '
        Me.cboSource.DisplayMember = "Text"
        Me.cboSource.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.Enabled = False
        Me.cboSource.FocusHighlightEnabled = True
        Me.cboSource.FormattingEnabled = True
        Me.cboSource.ItemHeight = 14
        Me.cboSource.Location = New System.Drawing.Point(143, 276)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(369, 20)
        Me.cboSource.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboSource.TabIndex = 10
        '
        'btnNameKeys
        '
        Me.btnNameKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNameKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnNameKeys.Image = CType(resources.GetObject("btnNameKeys.Image"), System.Drawing.Image)
        Me.btnNameKeys.Location = New System.Drawing.Point(490, 353)
        Me.btnNameKeys.Name = "btnNameKeys"
        Me.btnNameKeys.Size = New System.Drawing.Size(22, 25)
        Me.btnNameKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnNameKeys.TabIndex = 175
        Me.btnNameKeys.TabStop = False
        Me.btnNameKeys.Tooltip = "Tamil KeyBoard"
        '
        'btnRemKeys
        '
        Me.btnRemKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRemKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnRemKeys.Image = CType(resources.GetObject("btnRemKeys.Image"), System.Drawing.Image)
        Me.btnRemKeys.Location = New System.Drawing.Point(490, 434)
        Me.btnRemKeys.Name = "btnRemKeys"
        Me.btnRemKeys.Size = New System.Drawing.Size(22, 25)
        Me.btnRemKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnRemKeys.TabIndex = 176
        Me.btnRemKeys.TabStop = False
        Me.btnRemKeys.Tooltip = "Tamil KeyBoard"
        '
        'cboAgri
        '
        Me.cboAgri.DisplayMember = "Text"
        Me.cboAgri.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAgri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgri.FocusHighlightEnabled = True
        Me.cboAgri.FormattingEnabled = True
        Me.cboAgri.ItemHeight = 14
        Me.cboAgri.Location = New System.Drawing.Point(420, 399)
        Me.cboAgri.Name = "cboAgri"
        Me.cboAgri.Size = New System.Drawing.Size(92, 20)
        Me.cboAgri.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cboAgri.TabIndex = 177
        Me.cboAgri.Visible = False
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(240, 396)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(174, 23)
        Me.LabelX4.TabIndex = 178
        Me.LabelX4.Text = "Btshz;ik fzf;bfLg;g["
        Me.LabelX4.Visible = False
        '
        'chkDontDel
        '
        Me.chkDontDel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkDontDel.AutoSize = False
        Me.chkDontDel.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontDel.Location = New System.Drawing.Point(297, 51)
        Me.chkDontDel.Name = "chkDontDel"
        Me.chkDontDel.Size = New System.Drawing.Size(250, 59)
        Me.chkDontDel.TabIndex = 179
        Me.chkDontDel.Text = "gjptpwf;fk; bra;a[k; BghJ ne;j ru;Bt vz;-I ePf;f Btz;lhk;"
        Me.chkDontDel.TextWrap = True
        '
        'fraPanel
        '
        Me.fraPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fraPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fraPanel.Controls.Add(Me.chkNameUni)
        Me.fraPanel.Controls.Add(Me.chkRemUni)
        Me.fraPanel.Controls.Add(Me.chkDontDel)
        Me.fraPanel.Controls.Add(Me.cboAgri)
        Me.fraPanel.Controls.Add(Me.btnRemKeys)
        Me.fraPanel.Controls.Add(Me.btnNameKeys)
        Me.fraPanel.Controls.Add(Me.cboSource)
        Me.fraPanel.Controls.Add(Me.txtBogam)
        Me.fraPanel.Controls.Add(Me.btnChitta)
        Me.fraPanel.Controls.Add(Me.lblNos)
        Me.fraPanel.Controls.Add(Me.txtNos)
        Me.fraPanel.Controls.Add(Me.cboStruct)
        Me.fraPanel.Controls.Add(Me.lblSource)
        Me.fraPanel.Controls.Add(Me.grdStruct)
        Me.fraPanel.Controls.Add(Me.txtExt)
        Me.fraPanel.Controls.Add(Me.LabelX6)
        Me.fraPanel.Controls.Add(Me.panelLeft)
        Me.fraPanel.Controls.Add(Me.txtRem)
        Me.fraPanel.Controls.Add(Me.txtName)
        Me.fraPanel.Controls.Add(Me.LabelX1)
        Me.fraPanel.Controls.Add(Me.cboLType)
        Me.fraPanel.Controls.Add(Me.cboUOM)
        Me.fraPanel.Controls.Add(Me.txtValue)
        Me.fraPanel.Controls.Add(Me.txtSubDiv)
        Me.fraPanel.Controls.Add(Me.LabelX7)
        Me.fraPanel.Controls.Add(Me.LabelX8)
        Me.fraPanel.Controls.Add(Me.cboClass)
        Me.fraPanel.Controls.Add(Me.LabelX3)
        Me.fraPanel.Controls.Add(Me.lblBogam)
        Me.fraPanel.Controls.Add(Me.txtPatta)
        Me.fraPanel.Controls.Add(Me.LabelX2)
        Me.fraPanel.Controls.Add(Me.LabelX10)
        Me.fraPanel.Controls.Add(Me.LabelX16)
        Me.fraPanel.Controls.Add(Me.LabelX15)
        Me.fraPanel.Controls.Add(Me.txtSFNo)
        Me.fraPanel.Controls.Add(Me.LabelX4)
        Me.fraPanel.Controls.Add(Me.txtWaterRes)
        Me.fraPanel.Controls.Add(Me.btnLType)
        Me.fraPanel.Controls.Add(Me.btnSrch)
        Me.fraPanel.Controls.Add(Me.txtWaterAres)
        Me.fraPanel.Location = New System.Drawing.Point(0, 3)
        Me.fraPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.fraPanel.Name = "fraPanel"
        Me.fraPanel.Size = New System.Drawing.Size(552, 648)
        Me.fraPanel.TabIndex = 0
        '
        'chkNameUni
        '
        Me.chkNameUni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNameUni.AutoSize = False
        Me.chkNameUni.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNameUni.Location = New System.Drawing.Point(356, 378)
        Me.chkNameUni.Name = "chkNameUni"
        Me.chkNameUni.Size = New System.Drawing.Size(130, 27)
        Me.chkNameUni.TabIndex = 181
        Me.chkNameUni.TabStop = False
        Me.chkNameUni.Text = "Name in Unicode"
        Me.chkNameUni.TextWrap = True
        '
        'chkRemUni
        '
        Me.chkRemUni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRemUni.AutoSize = False
        Me.chkRemUni.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemUni.Location = New System.Drawing.Point(356, 462)
        Me.chkRemUni.Name = "chkRemUni"
        Me.chkRemUni.Size = New System.Drawing.Size(130, 27)
        Me.chkRemUni.TabIndex = 180
        Me.chkRemUni.TabStop = False
        Me.chkRemUni.Text = "Remarks in Unicode"
        Me.chkRemUni.TextWrap = True
        '
        'frmAdangalEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1102, 695)
        Me.Controls.Add(Me.panelRight)
        Me.Controls.Add(Me.fraPanel)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdangalEdit"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "mlA;fy;"
        Me.pnlBottom.ResumeLayout(False)
        Me.panelRight.ResumeLayout(False)
        CType(Me.pageAdangal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdangal.ResumeLayout(False)
        Me.pgOwner.ResumeLayout(False)
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMem.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgOrder.ResumeLayout(False)
        CType(Me.grdOrder.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOrd.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        CType(Me.txtWaterAres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLeft.ResumeLayout(False)
        Me.panelLeft.PerformLayout()
        CType(Me.txtExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStruct.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStruct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBogam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDontDel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPanel.ResumeLayout(False)
        CType(Me.chkNameUni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemUni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
