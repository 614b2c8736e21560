Partial Class frmAdangalView
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdangalView))
        Dim GroupDescriptor1 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadPrintWatermark1 As Telerik.WinControls.UI.RadPrintWatermark = New Telerik.WinControls.UI.RadPrintWatermark()
        Me.RadPanel2 = New System.Windows.Forms.Panel()
        Me.grdAdangal = New Telerik.WinControls.UI.RadGridView()
        Me.myRad = New Telerik.WinControls.UI.RadSplitContainer()
        Me.pnlTop = New Telerik.WinControls.UI.SplitPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnLineSpace = New Telerik.WinControls.UI.RadButton()
        Me.btnAEdit = New Telerik.WinControls.UI.RadButton()
        Me.btnExport = New Telerik.WinControls.UI.RadSplitButton()
        Me.mnuSelected = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem3 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuUnSelected = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem4 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuAll = New Telerik.WinControls.UI.RadMenuItem()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.btnReset = New Telerik.WinControls.UI.RadButton()
        Me.btnNew = New Telerik.WinControls.UI.RadButton()
        Me.btnExcel = New Telerik.WinControls.UI.RadSplitButton()
        Me.mnu7Part1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuBMemoList = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem2 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuNotice = New Telerik.WinControls.UI.RadMenuItem()
        Me.btnBMemoNum = New Telerik.WinControls.UI.RadButton()
        Me.btnEditCrop = New Telerik.WinControls.UI.RadButton()
        Me.btnDel = New Telerik.WinControls.UI.RadButton()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.radRight = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.grdNames = New Telerik.WinControls.UI.RadGridView()
        Me.pnlTopLeft = New System.Windows.Forms.Panel()
        Me.lblNames = New System.Windows.Forms.Label()
        Me.btnCEdit = New Telerik.WinControls.UI.RadButton()
        Me.SplitPanel4 = New Telerik.WinControls.UI.SplitPanel()
        Me.pnlBottomLeft = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdChitta = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel5 = New Telerik.WinControls.UI.SplitPanel()
        Me.radSplit = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel6 = New Telerik.WinControls.UI.SplitPanel()
        Me.grdCrops = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel7 = New Telerik.WinControls.UI.SplitPanel()
        Me.pnlBottomRight = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdStruct = New Telerik.WinControls.UI.RadGridView()
        Me.pnlTopRight = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadPrintDocument1 = New Telerik.WinControls.UI.RadPrintDocument()
        Me.FileSave = New System.Windows.Forms.SaveFileDialog()
        CType(Me.grdAdangal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAdangal.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myRad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.myRad.SuspendLayout()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.btnLineSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBMemoNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.radRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.radRight.SuspendLayout()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel3.SuspendLayout()
        CType(Me.grdNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNames.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopLeft.SuspendLayout()
        CType(Me.btnCEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel4.SuspendLayout()
        Me.pnlBottomLeft.SuspendLayout()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel5.SuspendLayout()
        CType(Me.radSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.radSplit.SuspendLayout()
        CType(Me.SplitPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel6.SuspendLayout()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel7.SuspendLayout()
        Me.pnlBottomRight.SuspendLayout()
        CType(Me.grdStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStruct.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopRight.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel2
        '
        Me.RadPanel2.BackColor = System.Drawing.Color.SteelBlue
        Me.RadPanel2.BackgroundImage = CType(resources.GetObject("RadPanel2.BackgroundImage"), System.Drawing.Image)
        Me.RadPanel2.Location = New System.Drawing.Point(0, 564)
        Me.RadPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(808, 19)
        Me.RadPanel2.TabIndex = 1
        '
        'grdAdangal
        '
        Me.grdAdangal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAdangal.EnableKineticScrolling = True
        Me.grdAdangal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAdangal.Location = New System.Drawing.Point(0, 42)
        '
        'grdAdangal
        '
        Me.grdAdangal.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdAdangal.MasterTemplate.AllowAddNewRow = False
        Me.grdAdangal.MasterTemplate.ClipboardCutMode = Telerik.WinControls.UI.GridViewClipboardCutMode.Disabled
        Me.grdAdangal.MasterTemplate.ClipboardPasteMode = Telerik.WinControls.UI.GridViewClipboardPasteMode.Disabled
        Me.grdAdangal.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdAdangal.MasterTemplate.EnableFiltering = True
        Me.grdAdangal.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor1})
        Me.grdAdangal.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdAdangal.MasterTemplate.ShowGroupedColumns = True
        Me.grdAdangal.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdAdangal.Name = "grdAdangal"
        Me.grdAdangal.Size = New System.Drawing.Size(884, 552)
        Me.grdAdangal.TabIndex = 0
        '
        'myRad
        '
        Me.myRad.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.myRad.Controls.Add(Me.pnlTop)
        Me.myRad.Controls.Add(Me.SplitPanel2)
        Me.myRad.Controls.Add(Me.SplitPanel5)
        Me.myRad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myRad.Location = New System.Drawing.Point(0, 0)
        Me.myRad.Name = "myRad"
        '
        'myRad
        '
        Me.myRad.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.myRad.Size = New System.Drawing.Size(1378, 597)
        Me.myRad.SplitterWidth = 8
        Me.myRad.TabIndex = 8
        Me.myRad.TabStop = False
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.Panel1)
        Me.pnlTop.Controls.Add(Me.grdAdangal)
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        '
        'pnlTop
        '
        Me.pnlTop.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.pnlTop.Size = New System.Drawing.Size(884, 597)
        Me.pnlTop.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.3157122!, 0.0!)
        Me.pnlTop.SizeInfo.SplitterCorrection = New System.Drawing.Size(232, 0)
        Me.pnlTop.TabIndex = 0
        Me.pnlTop.TabStop = False
        Me.pnlTop.Text = "Refresh"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboType)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.btnLineSpace)
        Me.Panel1.Controls.Add(Me.btnAEdit)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.btnReset)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.btnExcel)
        Me.Panel1.Controls.Add(Me.btnBMemoNum)
        Me.Panel1.Controls.Add(Me.btnEditCrop)
        Me.Panel1.Controls.Add(Me.btnDel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 43)
        Me.Panel1.TabIndex = 17
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(143, 10)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(82, 27)
        Me.cboType.TabIndex = 9
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(3, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(119, 19)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "mlA;fy; tptuk;"
        '
        'btnLineSpace
        '
        Me.btnLineSpace.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLineSpace.Image = CType(resources.GetObject("btnLineSpace.Image"), System.Drawing.Image)
        Me.btnLineSpace.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLineSpace.Location = New System.Drawing.Point(355, 10)
        Me.btnLineSpace.Name = "btnLineSpace"
        Me.btnLineSpace.Size = New System.Drawing.Size(111, 26)
        Me.btnLineSpace.TabIndex = 16
        Me.btnLineSpace.TabStop = False
        Me.btnLineSpace.Text = "Encroach Nos"
        Me.btnLineSpace.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnLineSpace, "Encroachers Nos")
        '
        'btnAEdit
        '
        Me.btnAEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAEdit.Enabled = False
        Me.btnAEdit.Image = CType(resources.GetObject("btnAEdit.Image"), System.Drawing.Image)
        Me.btnAEdit.Location = New System.Drawing.Point(557, 10)
        Me.btnAEdit.Name = "btnAEdit"
        Me.btnAEdit.Size = New System.Drawing.Size(58, 26)
        Me.btnAEdit.TabIndex = 5
        Me.btnAEdit.Text = "Edit"
        Me.btnAEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnAEdit, "Edit Adangal ( F9 )")
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExport.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuSelected, Me.RadMenuSeparatorItem3, Me.mnuUnSelected, Me.RadMenuSeparatorItem4, Me.mnuAll})
        Me.btnExport.Location = New System.Drawing.Point(711, 10)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(83, 26)
        Me.btnExport.TabIndex = 15
        Me.btnExport.Text = "Export"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnExport, "Export to Excel")
        '
        'mnuSelected
        '
        Me.mnuSelected.Name = "mnuSelected"
        Me.mnuSelected.Text = "&Selected List"
        '
        'RadMenuSeparatorItem3
        '
        Me.RadMenuSeparatorItem3.Name = "RadMenuSeparatorItem3"
        Me.RadMenuSeparatorItem3.Text = "RadMenuSeparatorItem3"
        Me.RadMenuSeparatorItem3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuUnSelected
        '
        Me.mnuUnSelected.Name = "mnuUnSelected"
        Me.mnuUnSelected.Text = "&Unselected List"
        '
        'RadMenuSeparatorItem4
        '
        Me.RadMenuSeparatorItem4.Name = "RadMenuSeparatorItem4"
        Me.RadMenuSeparatorItem4.Text = "RadMenuSeparatorItem4"
        Me.RadMenuSeparatorItem4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuAll
        '
        Me.mnuAll.Name = "mnuAll"
        Me.mnuAll.Text = "&All in List"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(472, 10)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(79, 26)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh ( Ctrl + R )")
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnReset.Location = New System.Drawing.Point(358, 10)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(107, 26)
        Me.btnReset.TabIndex = 14
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset"
        Me.btnReset.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnReset, "Reset FileNos")
        Me.btnReset.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(260, 10)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(88, 26)
        Me.btnNew.TabIndex = 7
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnNew, "New Adangal ( Ctrl + N )")
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnu7Part1, Me.RadMenuSeparatorItem1, Me.mnuBMemoList, Me.RadMenuSeparatorItem2, Me.mnuNotice})
        Me.btnExcel.Location = New System.Drawing.Point(143, 10)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(111, 26)
        Me.btnExcel.TabIndex = 13
        Me.btnExcel.Text = "B-Memo"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcel.Visible = False
        '
        'mnu7Part1
        '
        Me.mnu7Part1.Name = "mnu7Part1"
        Me.mnu7Part1.Text = "7 Part 1"
        Me.mnu7Part1.ToolTipText = "7 Part 1"
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuBMemoList
        '
        Me.mnuBMemoList.Name = "mnuBMemoList"
        Me.mnuBMemoList.Text = "B-Memo List"
        '
        'RadMenuSeparatorItem2
        '
        Me.RadMenuSeparatorItem2.Name = "RadMenuSeparatorItem2"
        Me.RadMenuSeparatorItem2.Text = "RadMenuSeparatorItem2"
        Me.RadMenuSeparatorItem2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuNotice
        '
        Me.mnuNotice.Name = "mnuNotice"
        Me.mnuNotice.Text = "B-Memo Notice"
        '
        'btnBMemoNum
        '
        Me.btnBMemoNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBMemoNum.Image = CType(resources.GetObject("btnBMemoNum.Image"), System.Drawing.Image)
        Me.btnBMemoNum.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBMemoNum.Location = New System.Drawing.Point(260, 10)
        Me.btnBMemoNum.Name = "btnBMemoNum"
        Me.btnBMemoNum.Size = New System.Drawing.Size(89, 26)
        Me.btnBMemoNum.TabIndex = 9
        Me.btnBMemoNum.TabStop = False
        Me.btnBMemoNum.Text = "Numbering"
        Me.btnBMemoNum.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnBMemoNum, "'B'Memo-Number")
        Me.btnBMemoNum.Visible = False
        '
        'btnEditCrop
        '
        Me.btnEditCrop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditCrop.Enabled = False
        Me.btnEditCrop.Image = CType(resources.GetObject("btnEditCrop.Image"), System.Drawing.Image)
        Me.btnEditCrop.Location = New System.Drawing.Point(623, 10)
        Me.btnEditCrop.Name = "btnEditCrop"
        Me.btnEditCrop.Size = New System.Drawing.Size(82, 26)
        Me.btnEditCrop.TabIndex = 11
        Me.btnEditCrop.Text = "EditCrop"
        Me.btnEditCrop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnEditCrop, "Edit Crop")
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Enabled = False
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(800, 10)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 26)
        Me.btnDel.TabIndex = 10
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnDel, "Delete Entry ( Del )")
        '
        'SplitPanel2
        '
        Me.SplitPanel2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.SplitPanel2.Controls.Add(Me.radRight)
        Me.SplitPanel2.Location = New System.Drawing.Point(892, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel2.Size = New System.Drawing.Size(244, 597)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.154185!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(-94, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'radRight
        '
        Me.radRight.BackColor = System.Drawing.Color.SteelBlue
        Me.radRight.Controls.Add(Me.SplitPanel3)
        Me.radRight.Controls.Add(Me.SplitPanel4)
        Me.radRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radRight.Location = New System.Drawing.Point(0, 0)
        Me.radRight.Name = "radRight"
        Me.radRight.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'radRight
        '
        Me.radRight.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.radRight.Size = New System.Drawing.Size(244, 597)
        Me.radRight.SplitterWidth = 8
        Me.radRight.TabIndex = 19
        Me.radRight.TabStop = False
        '
        'SplitPanel3
        '
        Me.SplitPanel3.Controls.Add(Me.grdNames)
        Me.SplitPanel3.Controls.Add(Me.pnlTopLeft)
        Me.SplitPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel3.Name = "SplitPanel3"
        '
        'SplitPanel3
        '
        Me.SplitPanel3.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel3.Size = New System.Drawing.Size(244, 309)
        Me.SplitPanel3.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.024618!)
        Me.SplitPanel3.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 1)
        Me.SplitPanel3.TabIndex = 0
        Me.SplitPanel3.TabStop = False
        Me.SplitPanel3.Text = "SplitPanel3"
        '
        'grdNames
        '
        Me.grdNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdNames.EnableCustomGrouping = True
        Me.grdNames.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdNames.Location = New System.Drawing.Point(0, 32)
        '
        'grdNames
        '
        Me.grdNames.MasterTemplate.AllowAddNewRow = False
        Me.grdNames.MasterTemplate.AllowCellContextMenu = False
        Me.grdNames.MasterTemplate.AllowDragToGroup = False
        Me.grdNames.MasterTemplate.AllowEditRow = False
        Me.grdNames.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdNames.MasterTemplate.EnableCustomGrouping = True
        Me.grdNames.MasterTemplate.EnableFiltering = True
        Me.grdNames.MasterTemplate.ShowGroupedColumns = True
        Me.grdNames.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdNames.Name = "grdNames"
        Me.grdNames.ReadOnly = True
        Me.grdNames.ShowGroupPanel = False
        Me.grdNames.Size = New System.Drawing.Size(244, 277)
        Me.grdNames.TabIndex = 5
        '
        'pnlTopLeft
        '
        Me.pnlTopLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTopLeft.Controls.Add(Me.lblNames)
        Me.pnlTopLeft.Controls.Add(Me.btnCEdit)
        Me.pnlTopLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopLeft.Name = "pnlTopLeft"
        Me.pnlTopLeft.Size = New System.Drawing.Size(244, 32)
        Me.pnlTopLeft.TabIndex = 12
        '
        'lblNames
        '
        Me.lblNames.AutoSize = True
        Me.lblNames.BackColor = System.Drawing.Color.Transparent
        Me.lblNames.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNames.ForeColor = System.Drawing.Color.Yellow
        Me.lblNames.Location = New System.Drawing.Point(15, 9)
        Me.lblNames.Name = "lblNames"
        Me.lblNames.Size = New System.Drawing.Size(134, 19)
        Me.lblNames.TabIndex = 19
        Me.lblNames.Text = "gl;lhjhuh; tptuk;"
        '
        'btnCEdit
        '
        Me.btnCEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCEdit.Image = CType(resources.GetObject("btnCEdit.Image"), System.Drawing.Image)
        Me.btnCEdit.Location = New System.Drawing.Point(212, 3)
        Me.btnCEdit.Name = "btnCEdit"
        Me.btnCEdit.Size = New System.Drawing.Size(28, 26)
        Me.btnCEdit.TabIndex = 18
        Me.btnCEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnCEdit, "Edit Chitta")
        '
        'SplitPanel4
        '
        Me.SplitPanel4.Controls.Add(Me.pnlBottomLeft)
        Me.SplitPanel4.Controls.Add(Me.grdChitta)
        Me.SplitPanel4.Location = New System.Drawing.Point(0, 317)
        Me.SplitPanel4.Name = "SplitPanel4"
        '
        'SplitPanel4
        '
        Me.SplitPanel4.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel4.Size = New System.Drawing.Size(244, 280)
        Me.SplitPanel4.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, -0.024618!)
        Me.SplitPanel4.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, -1)
        Me.SplitPanel4.TabIndex = 1
        Me.SplitPanel4.TabStop = False
        Me.SplitPanel4.Text = "SplitPanel4"
        '
        'pnlBottomLeft
        '
        Me.pnlBottomLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottomLeft.Controls.Add(Me.Label2)
        Me.pnlBottomLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBottomLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlBottomLeft.Name = "pnlBottomLeft"
        Me.pnlBottomLeft.Size = New System.Drawing.Size(244, 32)
        Me.pnlBottomLeft.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(15, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 19)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "kw;w ru;Bt vz;fs; tptuk;"
        '
        'grdChitta
        '
        Me.grdChitta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdChitta.BackColor = System.Drawing.Color.SteelBlue
        Me.grdChitta.EnableCustomGrouping = True
        Me.grdChitta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdChitta.Location = New System.Drawing.Point(0, 31)
        '
        'grdChitta
        '
        Me.grdChitta.MasterTemplate.AllowAddNewRow = False
        Me.grdChitta.MasterTemplate.AllowDragToGroup = False
        Me.grdChitta.MasterTemplate.AllowEditRow = False
        Me.grdChitta.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdChitta.MasterTemplate.EnableCustomGrouping = True
        Me.grdChitta.MasterTemplate.EnableFiltering = True
        Me.grdChitta.MasterTemplate.ShowFilteringRow = False
        Me.grdChitta.MasterTemplate.ShowGroupedColumns = True
        Me.grdChitta.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.grdChitta.Name = "grdChitta"
        Me.grdChitta.ReadOnly = True
        Me.grdChitta.ShowGroupPanel = False
        Me.grdChitta.Size = New System.Drawing.Size(244, 246)
        Me.grdChitta.TabIndex = 17
        '
        'SplitPanel5
        '
        Me.SplitPanel5.Controls.Add(Me.radSplit)
        Me.SplitPanel5.Controls.Add(Me.pnlTopRight)
        Me.SplitPanel5.Location = New System.Drawing.Point(1144, 0)
        Me.SplitPanel5.Name = "SplitPanel5"
        '
        'SplitPanel5
        '
        Me.SplitPanel5.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel5.Size = New System.Drawing.Size(234, 597)
        Me.SplitPanel5.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.1615272!, 0.0!)
        Me.SplitPanel5.SizeInfo.SplitterCorrection = New System.Drawing.Size(-138, 0)
        Me.SplitPanel5.TabIndex = 2
        Me.SplitPanel5.TabStop = False
        Me.SplitPanel5.Text = "SplitPanel5"
        '
        'radSplit
        '
        Me.radSplit.Controls.Add(Me.SplitPanel6)
        Me.radSplit.Controls.Add(Me.SplitPanel7)
        Me.radSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radSplit.Location = New System.Drawing.Point(0, 32)
        Me.radSplit.Name = "radSplit"
        Me.radSplit.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'radSplit
        '
        Me.radSplit.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.radSplit.Size = New System.Drawing.Size(234, 565)
        Me.radSplit.SplitterWidth = 8
        Me.radSplit.TabIndex = 15
        Me.radSplit.TabStop = False
        '
        'SplitPanel6
        '
        Me.SplitPanel6.Controls.Add(Me.grdCrops)
        Me.SplitPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel6.Name = "SplitPanel6"
        '
        'SplitPanel6
        '
        Me.SplitPanel6.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel6.Size = New System.Drawing.Size(234, 278)
        Me.SplitPanel6.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, -0.0008976661!)
        Me.SplitPanel6.TabIndex = 0
        Me.SplitPanel6.TabStop = False
        Me.SplitPanel6.Text = "SplitPanel6"
        '
        'grdCrops
        '
        Me.grdCrops.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCrops.EnableCustomGrouping = True
        Me.grdCrops.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCrops.Location = New System.Drawing.Point(0, 0)
        '
        'grdCrops
        '
        Me.grdCrops.MasterTemplate.AllowAddNewRow = False
        Me.grdCrops.MasterTemplate.AllowDragToGroup = False
        Me.grdCrops.MasterTemplate.AllowEditRow = False
        Me.grdCrops.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdCrops.MasterTemplate.EnableCustomGrouping = True
        Me.grdCrops.MasterTemplate.EnableFiltering = True
        Me.grdCrops.MasterTemplate.ShowGroupedColumns = True
        Me.grdCrops.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.grdCrops.Name = "grdCrops"
        Me.grdCrops.ReadOnly = True
        Me.grdCrops.ShowGroupPanel = False
        Me.grdCrops.Size = New System.Drawing.Size(234, 278)
        Me.grdCrops.TabIndex = 6
        '
        'SplitPanel7
        '
        Me.SplitPanel7.Controls.Add(Me.pnlBottomRight)
        Me.SplitPanel7.Controls.Add(Me.grdStruct)
        Me.SplitPanel7.Location = New System.Drawing.Point(0, 286)
        Me.SplitPanel7.Name = "SplitPanel7"
        '
        'SplitPanel7
        '
        Me.SplitPanel7.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel7.Size = New System.Drawing.Size(234, 279)
        Me.SplitPanel7.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.0008976661!)
        Me.SplitPanel7.TabIndex = 1
        Me.SplitPanel7.TabStop = False
        Me.SplitPanel7.Text = "SplitPanel7"
        '
        'pnlBottomRight
        '
        Me.pnlBottomRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottomRight.Controls.Add(Me.Label3)
        Me.pnlBottomRight.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBottomRight.Location = New System.Drawing.Point(0, 0)
        Me.pnlBottomRight.Name = "pnlBottomRight"
        Me.pnlBottomRight.Size = New System.Drawing.Size(234, 32)
        Me.pnlBottomRight.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(32, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 19)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "kw;w tptuk;"
        '
        'grdStruct
        '
        Me.grdStruct.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStruct.EnableCustomGrouping = True
        Me.grdStruct.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdStruct.Location = New System.Drawing.Point(0, 31)
        '
        'grdStruct
        '
        Me.grdStruct.MasterTemplate.AllowAddNewRow = False
        Me.grdStruct.MasterTemplate.AllowDragToGroup = False
        Me.grdStruct.MasterTemplate.AllowEditRow = False
        Me.grdStruct.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdStruct.MasterTemplate.EnableCustomGrouping = True
        Me.grdStruct.MasterTemplate.EnableFiltering = True
        Me.grdStruct.MasterTemplate.ShowGroupedColumns = True
        Me.grdStruct.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.grdStruct.Name = "grdStruct"
        Me.grdStruct.ReadOnly = True
        Me.grdStruct.ShowGroupPanel = False
        Me.grdStruct.Size = New System.Drawing.Size(234, 245)
        Me.grdStruct.TabIndex = 7
        '
        'pnlTopRight
        '
        Me.pnlTopRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTopRight.Controls.Add(Me.Label1)
        Me.pnlTopRight.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopRight.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopRight.Name = "pnlTopRight"
        Me.pnlTopRight.Size = New System.Drawing.Size(234, 32)
        Me.pnlTopRight.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(32, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 19)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "rhFgo tptuk;"
        '
        'RadPrintDocument1
        '
        Me.RadPrintDocument1.AssociatedObject = Me.grdAdangal
        Me.RadPrintDocument1.FooterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPrintDocument1.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPrintDocument1.Watermark = RadPrintWatermark1
        '
        'FileSave
        '
        Me.FileSave.DefaultExt = "PDF"
        Me.FileSave.Filter = "PDF Files (*.PDF)|*.PDF"
        Me.FileSave.Title = "Select Location to Export Adangal"
        '
        'frmAdangalView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1378, 597)
        Me.Controls.Add(Me.myRad)
        Me.Controls.Add(Me.RadPanel2)
        Me.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdangalView"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " mlA;fy; - fpuhk fzf;F vz; : 2"
        CType(Me.grdAdangal.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAdangal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myRad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.myRad.ResumeLayout(False)
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.btnLineSpace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBMemoNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditCrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.radRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.radRight.ResumeLayout(False)
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel3.ResumeLayout(False)
        CType(Me.grdNames.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopLeft.ResumeLayout(False)
        Me.pnlTopLeft.PerformLayout()
        CType(Me.btnCEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel4.ResumeLayout(False)
        Me.pnlBottomLeft.ResumeLayout(False)
        Me.pnlBottomLeft.PerformLayout()
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel5.ResumeLayout(False)
        CType(Me.radSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.radSplit.ResumeLayout(False)
        CType(Me.SplitPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel6.ResumeLayout(False)
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel7.ResumeLayout(False)
        Me.pnlBottomRight.ResumeLayout(False)
        Me.pnlBottomRight.PerformLayout()
        CType(Me.grdStruct.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStruct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopRight.ResumeLayout(False)
        Me.pnlTopRight.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
