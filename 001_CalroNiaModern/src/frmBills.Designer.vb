<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBills
    Inherits Telerik.WinControls.UI.RadForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBills))
        Dim GroupDescriptor1 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GroupDescriptor2 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GroupDescriptor3 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GroupDescriptor4 As Telerik.WinControls.Data.GroupDescriptor = New Telerik.WinControls.Data.GroupDescriptor()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.chkAbs = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnDel = New Telerik.WinControls.UI.RadButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn10Part2 = New Telerik.WinControls.UI.RadButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnEdit = New Telerik.WinControls.UI.RadButton()
        Me.btnExcel = New Telerik.WinControls.UI.RadButton()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadSplitContainer3 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel5 = New Telerik.WinControls.UI.SplitPanel()
        Me.pgDet = New Telerik.WinControls.UI.RadPageView()
        Me.pageDet = New Telerik.WinControls.UI.RadPageViewPage()
        Me.grdChitta = New Telerik.WinControls.UI.RadGridView()
        Me.pageBills = New Telerik.WinControls.UI.RadPageViewPage()
        Me.grdBills = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel6 = New Telerik.WinControls.UI.SplitPanel()
        Me.grdBMem = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadSplitContainer2 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.grdDet = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel4 = New Telerik.WinControls.UI.SplitPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grdBill = New Telerik.WinControls.UI.RadGridView()
        Me.myPanel = New Telerik.WinControls.UI.RadPanel()
        Me.cboBookNo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnNew = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnNameKeys = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtRecpName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRecpDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtRecpNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cboDate = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CrystalTheme1 = New Telerik.WinControls.Themes.CrystalTheme()
        Me.txtBillCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlTitle.SuspendLayout()
        CType(Me.chkAbs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn10Part2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.RadSplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer3.SuspendLayout()
        CType(Me.SplitPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel5.SuspendLayout()
        CType(Me.pgDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgDet.SuspendLayout()
        Me.pageDet.SuspendLayout()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageBills.SuspendLayout()
        CType(Me.grdBills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBills.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel6.SuspendLayout()
        CType(Me.grdBMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBMem.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.RadSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer2.SuspendLayout()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel3.SuspendLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel4.SuspendLayout()
        CType(Me.grdBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBill.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.myPanel.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.txtRecpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTitle.Controls.Add(Me.chkAbs)
        Me.pnlTitle.Controls.Add(Me.btnDel)
        Me.pnlTitle.Controls.Add(Me.Label3)
        Me.pnlTitle.Controls.Add(Me.btn10Part2)
        Me.pnlTitle.Controls.Add(Me.Label2)
        Me.pnlTitle.Controls.Add(Me.btnEdit)
        Me.pnlTitle.Controls.Add(Me.btnExcel)
        Me.pnlTitle.Controls.Add(Me.btnRefresh)
        Me.pnlTitle.Controls.Add(Me.Label1)
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(1358, 32)
        Me.pnlTitle.TabIndex = 11
        '
        'chkAbs
        '
        Me.chkAbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAbs.BackColor = System.Drawing.Color.Transparent
        Me.chkAbs.ForeColor = System.Drawing.Color.White
        Me.chkAbs.Location = New System.Drawing.Point(607, 8)
        Me.chkAbs.Name = "chkAbs"
        Me.chkAbs.Size = New System.Drawing.Size(219, 18)
        Me.chkAbs.TabIndex = 12
        Me.chkAbs.Text = "&Get Total from Adangal Abstract Details"
        Me.ToolTip1.SetToolTip(Me.chkAbs, "Load Patta Nos from Vill Acct.1")
        Me.chkAbs.Visible = False
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Enabled = False
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(1146, 3)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(70, 26)
        Me.btnDel.TabIndex = 11
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnDel, "Delete Bill ")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(203, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "(Double click to Pay for Thandal)"
        '
        'btn10Part2
        '
        Me.btn10Part2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn10Part2.Image = CType(resources.GetObject("btn10Part2.Image"), System.Drawing.Image)
        Me.btn10Part2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn10Part2.Location = New System.Drawing.Point(844, 3)
        Me.btn10Part2.Name = "btn10Part2"
        Me.btn10Part2.Size = New System.Drawing.Size(79, 26)
        Me.btn10Part2.TabIndex = 4
        Me.btn10Part2.TabStop = False
        Me.btn10Part2.Text = "10 Part 2"
        Me.btn10Part2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btn10Part2, "Export 10Part2 to Excel")
        Me.btn10Part2.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(1003, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "nUrhy; tptuk;"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(929, 3)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(59, 26)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.TabStop = False
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnEdit, "Edit Record")
        Me.btnEdit.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.Location = New System.Drawing.Point(423, 3)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(76, 26)
        Me.btnExcel.TabIndex = 0
        Me.btnExcel.TabStop = False
        Me.btnExcel.Text = "A-Reg"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnExcel, "Import from CalroNia File(s)")
        Me.btnExcel.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(506, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(77, 26)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "gl;lhjhuh;(fs;) bgau;fs;"
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 32)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        '
        '
        '
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1358, 666)
        Me.RadSplitContainer1.SplitterWidth = 8
        Me.RadSplitContainer1.TabIndex = 12
        Me.RadSplitContainer1.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.RadSplitContainer3)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(983, 666)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.2281659!, 0.0!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(142, 0)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'RadSplitContainer3
        '
        Me.RadSplitContainer3.Controls.Add(Me.SplitPanel5)
        Me.RadSplitContainer3.Controls.Add(Me.SplitPanel6)
        Me.RadSplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer3.Name = "RadSplitContainer3"
        Me.RadSplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.RadSplitContainer3.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer3.Size = New System.Drawing.Size(983, 666)
        Me.RadSplitContainer3.SplitterWidth = 8
        Me.RadSplitContainer3.TabIndex = 0
        Me.RadSplitContainer3.TabStop = False
        '
        'SplitPanel5
        '
        Me.SplitPanel5.Controls.Add(Me.pgDet)
        Me.SplitPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel5.Name = "SplitPanel5"
        '
        '
        '
        Me.SplitPanel5.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel5.Size = New System.Drawing.Size(983, 441)
        Me.SplitPanel5.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.1699752!)
        Me.SplitPanel5.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 68)
        Me.SplitPanel5.TabIndex = 0
        Me.SplitPanel5.TabStop = False
        Me.SplitPanel5.Text = "SplitPanel5"
        '
        'pgDet
        '
        Me.pgDet.Controls.Add(Me.pageDet)
        Me.pgDet.Controls.Add(Me.pageBills)
        Me.pgDet.DefaultPage = Me.pageDet
        Me.pgDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgDet.Location = New System.Drawing.Point(0, 0)
        Me.pgDet.Name = "pgDet"
        Me.pgDet.SelectedPage = Me.pageDet
        Me.pgDet.Size = New System.Drawing.Size(983, 441)
        Me.pgDet.TabIndex = 0
        Me.pgDet.ThemeName = "Crystal"
        CType(Me.pgDet.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemPinButton = False
        CType(Me.pgDet.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.All
        CType(Me.pgDet.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemCloseButton = False
        '
        'pageDet
        '
        Me.pageDet.Controls.Add(Me.grdChitta)
        Me.pageDet.ItemSize = New System.Drawing.SizeF(308.0!, 28.0!)
        Me.pageDet.Location = New System.Drawing.Point(6, 33)
        Me.pageDet.Name = "pageDet"
        Me.pageDet.Size = New System.Drawing.Size(971, 401)
        Me.pageDet.Text = "Patta Details (Double Click to Add to Bill Details)"
        '
        'grdChitta
        '
        Me.grdChitta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdChitta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdChitta.Location = New System.Drawing.Point(0, 0)
        '
        'grdChitta
        '
        Me.grdChitta.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdChitta.MasterTemplate.AllowAddNewRow = False
        Me.grdChitta.MasterTemplate.AllowEditRow = False
        Me.grdChitta.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdChitta.MasterTemplate.EnableFiltering = True
        GroupDescriptor1.GroupNames.Add("OwnerName", System.ComponentModel.ListSortDirection.Ascending)
        Me.grdChitta.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor1})
        Me.grdChitta.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdChitta.Name = "grdChitta"
        Me.grdChitta.ReadOnly = True
        Me.grdChitta.ShowGroupPanel = False
        Me.grdChitta.Size = New System.Drawing.Size(971, 401)
        Me.grdChitta.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.grdChitta, "Double Click to Edit")
        '
        'pageBills
        '
        Me.pageBills.Controls.Add(Me.grdBills)
        Me.pageBills.ItemSize = New System.Drawing.SizeF(284.0!, 28.0!)
        Me.pageBills.Location = New System.Drawing.Point(6, 33)
        Me.pageBills.Name = "pageBills"
        Me.pageBills.Size = New System.Drawing.Size(971, 401)
        Me.pageBills.Text = "Bill Details (Double Click to View Bill Details)"
        '
        'grdBills
        '
        Me.grdBills.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBills.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBills.Location = New System.Drawing.Point(0, 0)
        '
        'grdBills
        '
        Me.grdBills.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdBills.MasterTemplate.AllowAddNewRow = False
        Me.grdBills.MasterTemplate.AllowEditRow = False
        Me.grdBills.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdBills.MasterTemplate.EnableFiltering = True
        GroupDescriptor2.GroupNames.Add("BookNo", System.ComponentModel.ListSortDirection.Ascending)
        Me.grdBills.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor2})
        Me.grdBills.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdBills.Name = "grdBills"
        Me.grdBills.ReadOnly = True
        Me.grdBills.ShowGroupPanel = False
        Me.grdBills.Size = New System.Drawing.Size(971, 401)
        Me.grdBills.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.grdBills, "Double Click to Edit")
        '
        'SplitPanel6
        '
        Me.SplitPanel6.Controls.Add(Me.grdBMem)
        Me.SplitPanel6.Location = New System.Drawing.Point(0, 449)
        Me.SplitPanel6.Name = "SplitPanel6"
        '
        '
        '
        Me.SplitPanel6.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel6.Size = New System.Drawing.Size(983, 217)
        Me.SplitPanel6.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, -0.1699752!)
        Me.SplitPanel6.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, -68)
        Me.SplitPanel6.TabIndex = 1
        Me.SplitPanel6.TabStop = False
        Me.SplitPanel6.Text = "SplitPanel6"
        '
        'grdBMem
        '
        Me.grdBMem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBMem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBMem.Location = New System.Drawing.Point(0, 0)
        '
        'grdBMem
        '
        Me.grdBMem.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdBMem.MasterTemplate.AllowAddNewRow = False
        Me.grdBMem.MasterTemplate.AllowEditRow = False
        Me.grdBMem.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdBMem.MasterTemplate.EnableFiltering = True
        GroupDescriptor3.GroupNames.Add("EncName", System.ComponentModel.ListSortDirection.Ascending)
        Me.grdBMem.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor3})
        Me.grdBMem.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.grdBMem.Name = "grdBMem"
        Me.grdBMem.ReadOnly = True
        Me.grdBMem.ShowGroupPanel = False
        Me.grdBMem.Size = New System.Drawing.Size(983, 217)
        Me.grdBMem.TabIndex = 2
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.RadSplitContainer2)
        Me.SplitPanel2.Location = New System.Drawing.Point(991, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel2.Size = New System.Drawing.Size(367, 666)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.2281659!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(83, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'RadSplitContainer2
        '
        Me.RadSplitContainer2.Controls.Add(Me.SplitPanel3)
        Me.RadSplitContainer2.Controls.Add(Me.SplitPanel4)
        Me.RadSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer2.Name = "RadSplitContainer2"
        Me.RadSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.RadSplitContainer2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer2.Size = New System.Drawing.Size(367, 666)
        Me.RadSplitContainer2.SplitterWidth = 8
        Me.RadSplitContainer2.TabIndex = 0
        Me.RadSplitContainer2.TabStop = False
        '
        'SplitPanel3
        '
        Me.SplitPanel3.Controls.Add(Me.grdDet)
        Me.SplitPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel3.Name = "SplitPanel3"
        '
        '
        '
        Me.SplitPanel3.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel3.Size = New System.Drawing.Size(367, 133)
        Me.SplitPanel3.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, -0.2978723!)
        Me.SplitPanel3.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, -167)
        Me.SplitPanel3.TabIndex = 0
        Me.SplitPanel3.TabStop = False
        Me.SplitPanel3.Text = "SplitPanel3"
        '
        'grdDet
        '
        Me.grdDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDet.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdDet.Location = New System.Drawing.Point(0, 0)
        '
        'grdDet
        '
        Me.grdDet.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdDet.MasterTemplate.AllowAddNewRow = False
        Me.grdDet.MasterTemplate.AllowCellContextMenu = False
        Me.grdDet.MasterTemplate.AllowEditRow = False
        Me.grdDet.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdDet.MasterTemplate.EnableFiltering = True
        GroupDescriptor4.GroupNames.Add("Recp_No", System.ComponentModel.ListSortDirection.Ascending)
        Me.grdDet.MasterTemplate.GroupDescriptors.AddRange(New Telerik.WinControls.Data.GroupDescriptor() {GroupDescriptor4})
        Me.grdDet.MasterTemplate.MultiSelect = True
        Me.grdDet.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.ShowGroupPanel = False
        Me.grdDet.Size = New System.Drawing.Size(367, 133)
        Me.grdDet.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.grdDet, "Double Click to Edit")
        '
        'SplitPanel4
        '
        Me.SplitPanel4.Controls.Add(Me.Label4)
        Me.SplitPanel4.Controls.Add(Me.grdBill)
        Me.SplitPanel4.Controls.Add(Me.myPanel)
        Me.SplitPanel4.Location = New System.Drawing.Point(0, 141)
        Me.SplitPanel4.Name = "SplitPanel4"
        '
        '
        '
        Me.SplitPanel4.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel4.Size = New System.Drawing.Size(367, 525)
        Me.SplitPanel4.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.2978723!)
        Me.SplitPanel4.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 167)
        Me.SplitPanel4.TabIndex = 1
        Me.SplitPanel4.TabStop = False
        Me.SplitPanel4.Text = "SplitPanel4"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Diamond", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label4.Location = New System.Drawing.Point(12, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 22)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "nurPJ tptuk;"
        '
        'grdBill
        '
        Me.grdBill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBill.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBill.Location = New System.Drawing.Point(2, 31)
        '
        'grdBill
        '
        Me.grdBill.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdBill.MasterTemplate.AllowAddNewRow = False
        Me.grdBill.MasterTemplate.AllowDragToGroup = False
        GridViewTextBoxColumn1.HeaderText = "gl;lh/gp-bkBkh vz;"
        GridViewTextBoxColumn1.Name = "colPatta"
        GridViewTextBoxColumn1.Width = 160
        GridViewDecimalColumn1.DataType = GetType(Double)
        GridViewDecimalColumn1.HeaderText = "Bfl;g["
        GridViewDecimalColumn1.Name = "colDemand"
        GridViewDecimalColumn1.Width = 80
        GridViewDecimalColumn2.DataType = GetType(Double)
        GridViewDecimalColumn2.HeaderText = "tR{y;"
        GridViewDecimalColumn2.Name = "colAmt"
        GridViewDecimalColumn2.Width = 80
        Me.grdBill.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.grdBill.MasterTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.grdBill.MasterTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.grdBill.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdBill.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdBill.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.grdBill.Name = "grdBill"
        Me.grdBill.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
        Me.grdBill.ShowGroupPanel = False
        Me.grdBill.Size = New System.Drawing.Size(362, 269)
        Me.grdBill.TabIndex = 16
        '
        'myPanel
        '
        Me.myPanel.Controls.Add(Me.txtBillCode)
        Me.myPanel.Controls.Add(Me.cboBookNo)
        Me.myPanel.Controls.Add(Me.LabelX2)
        Me.myPanel.Controls.Add(Me.pnlBottom)
        Me.myPanel.Controls.Add(Me.btnNameKeys)
        Me.myPanel.Controls.Add(Me.LabelX1)
        Me.myPanel.Controls.Add(Me.txtRecpName)
        Me.myPanel.Controls.Add(Me.txtRecpDate)
        Me.myPanel.Controls.Add(Me.LabelX3)
        Me.myPanel.Controls.Add(Me.LabelX7)
        Me.myPanel.Controls.Add(Me.txtRecpNo)
        Me.myPanel.Controls.Add(Me.cboDate)
        Me.myPanel.Controls.Add(Me.LabelX4)
        Me.myPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.myPanel.Location = New System.Drawing.Point(0, 306)
        Me.myPanel.Name = "myPanel"
        Me.myPanel.Size = New System.Drawing.Size(367, 219)
        Me.myPanel.TabIndex = 4
        '
        'cboBookNo
        '
        Me.cboBookNo.DisplayMember = "Text"
        Me.cboBookNo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboBookNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBookNo.FocusHighlightEnabled = True
        Me.cboBookNo.FormattingEnabled = True
        Me.cboBookNo.ItemHeight = 14
        Me.cboBookNo.Location = New System.Drawing.Point(121, 59)
        Me.cboBookNo.Name = "cboBookNo"
        Me.cboBookNo.Size = New System.Drawing.Size(59, 20)
        Me.cboBookNo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboBookNo.TabIndex = 13
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(17, 59)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(83, 23)
        Me.LabelX2.TabIndex = 210
        Me.LabelX2.Text = "g[.vz;"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnNew)
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 174)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(367, 45)
        Me.pnlBottom.TabIndex = 209
        '
        'btnNew
        '
        Me.btnNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnNew.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(16, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(93, 27)
        Me.btnNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnNew.TabIndex = 17
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "g[jpJ"
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(263, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSave.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(155, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "gjpt[ bra;"
        '
        'btnNameKeys
        '
        Me.btnNameKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNameKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnNameKeys.Image = CType(resources.GetObject("btnNameKeys.Image"), System.Drawing.Image)
        Me.btnNameKeys.Location = New System.Drawing.Point(335, 29)
        Me.btnNameKeys.Name = "btnNameKeys"
        Me.btnNameKeys.Size = New System.Drawing.Size(22, 25)
        Me.btnNameKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnNameKeys.TabIndex = 12
        Me.btnNameKeys.TabStop = False
        Me.btnNameKeys.Tooltip = "Tamil KeyBoard"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(17, 32)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(83, 23)
        Me.LabelX1.TabIndex = 208
        Me.LabelX1.Text = "brYj;Jgtu;"
        '
        'txtRecpName
        '
        Me.txtRecpName.Border.Class = "TextBoxBorder"
        Me.txtRecpName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRecpName.FocusHighlightEnabled = True
        Me.txtRecpName.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecpName.Location = New System.Drawing.Point(121, 30)
        Me.txtRecpName.MaxLength = 100
        Me.txtRecpName.Name = "txtRecpName"
        Me.txtRecpName.Size = New System.Drawing.Size(209, 24)
        Me.txtRecpName.TabIndex = 11
        '
        'txtRecpDate
        '
        Me.txtRecpDate.CalendarSize = New System.Drawing.Size(290, 320)
        Me.txtRecpDate.CustomFormat = "dd/MM/yyyy"
        Me.txtRecpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtRecpDate.Location = New System.Drawing.Point(121, 117)
        Me.txtRecpDate.Name = "txtRecpDate"
        Me.txtRecpDate.Size = New System.Drawing.Size(236, 20)
        Me.txtRecpDate.TabIndex = 16
        Me.txtRecpDate.TabStop = False
        Me.txtRecpDate.Text = "01/01/2017"
        Me.txtRecpDate.Value = New Date(2017, 1, 1, 11, 44, 17, 120)
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(17, 117)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(78, 23)
        Me.LabelX3.TabIndex = 204
        Me.LabelX3.Text = "nurPJ Bjjp"
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.Location = New System.Drawing.Point(17, 88)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(71, 23)
        Me.LabelX7.TabIndex = 203
        Me.LabelX7.Text = "nurPJ vz;"
        '
        'txtRecpNo
        '
        Me.txtRecpNo.Border.Class = "TextBoxBorder"
        Me.txtRecpNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRecpNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRecpNo.FocusHighlightEnabled = True
        Me.txtRecpNo.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecpNo.Location = New System.Drawing.Point(183, 88)
        Me.txtRecpNo.MaxLength = 50
        Me.txtRecpNo.Name = "txtRecpNo"
        Me.txtRecpNo.Size = New System.Drawing.Size(174, 22)
        Me.txtRecpNo.TabIndex = 15
        '
        'cboDate
        '
        Me.cboDate.DisplayMember = "Text"
        Me.cboDate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDate.FocusHighlightEnabled = True
        Me.cboDate.FormattingEnabled = True
        Me.cboDate.ItemHeight = 14
        Me.cboDate.Location = New System.Drawing.Point(121, 4)
        Me.cboDate.Name = "cboDate"
        Me.cboDate.Size = New System.Drawing.Size(236, 20)
        Me.cboDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboDate.TabIndex = 10
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(17, 4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(88, 23)
        Me.LabelX4.TabIndex = 196
        Me.LabelX4.Text = "nUrhy; Bjjp"
        '
        'txtBillCode
        '
        Me.txtBillCode.Border.Class = "TextBoxBorder"
        Me.txtBillCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBillCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBillCode.FocusHighlightEnabled = True
        Me.txtBillCode.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillCode.Location = New System.Drawing.Point(121, 88)
        Me.txtBillCode.MaxLength = 5
        Me.txtBillCode.Name = "txtBillCode"
        Me.txtBillCode.Size = New System.Drawing.Size(59, 22)
        Me.txtBillCode.TabIndex = 14
        '
        'frmBills
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1358, 698)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.pnlTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBills"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Bills / Receipt"
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        CType(Me.chkAbs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn10Part2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.RadSplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer3.ResumeLayout(False)
        CType(Me.SplitPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel5.ResumeLayout(False)
        CType(Me.pgDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgDet.ResumeLayout(False)
        Me.pageDet.ResumeLayout(False)
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageBills.ResumeLayout(False)
        CType(Me.grdBills.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel6.ResumeLayout(False)
        CType(Me.grdBMem.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBMem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.RadSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer2.ResumeLayout(False)
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel3.ResumeLayout(False)
        CType(Me.grdDet.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel4.ResumeLayout(False)
        Me.SplitPanel4.PerformLayout()
        CType(Me.grdBill.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.myPanel.ResumeLayout(False)
        Me.myPanel.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.txtRecpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTitle As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExcel As Telerik.WinControls.UI.RadButton
    Friend WithEvents grdChitta As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnEdit As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadSplitContainer3 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel5 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents grdDet As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel6 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents grdBMem As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents btn10Part2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents RadSplitContainer2 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel4 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents myPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents txtRecpDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents grdBill As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents btnDel As Telerik.WinControls.UI.RadButton
    Friend WithEvents chkAbs As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents pgDet As Telerik.WinControls.UI.RadPageView
    Friend WithEvents pageDet As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents pageBills As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents grdBills As Telerik.WinControls.UI.RadGridView
    Private WithEvents cboDate As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRecpNo As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRecpName As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents btnNameKeys As DevComponents.DotNetBar.ButtonX
    Private WithEvents btnNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlBottom As Panel
    Friend WithEvents CrystalTheme1 As Telerik.WinControls.Themes.CrystalTheme
    Private WithEvents cboBookNo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtBillCode As DevComponents.DotNetBar.Controls.TextBoxX
End Class
