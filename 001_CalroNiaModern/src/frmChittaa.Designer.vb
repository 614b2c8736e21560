<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChittaa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChittaa))
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewComboBoxColumn4 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdNew = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnDel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.txtPatta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.txtVillName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVillCode = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cboAgri = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.btnMemU = New DevComponents.DotNetBar.ButtonX()
        Me.btnMemD = New DevComponents.DotNetBar.ButtonX()
        Me.grdName = New Telerik.WinControls.UI.RadGridView()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.grdChitta = New Telerik.WinControls.UI.RadGridView()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlBottom.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.txtVillCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdName.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle.SuspendLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdNew)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Controls.Add(Me.btnDel)
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 473)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1227, 49)
        Me.pnlBottom.TabIndex = 10
        '
        'cmdNew
        '
        Me.cmdNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmdNew.Location = New System.Drawing.Point(71, 10)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(93, 27)
        Me.cmdNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmdNew.TabIndex = 25
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "g[jpJ"
        Me.cmdNew.Tooltip = "New"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmdSave.Location = New System.Drawing.Point(1004, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "gjpt[ bra;"
        '
        'btnDel
        '
        Me.btnDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnDel.Location = New System.Drawing.Point(985, 10)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(93, 27)
        Me.btnDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnDel.TabIndex = 24
        Me.btnDel.Text = "ePf;F"
        Me.btnDel.Tooltip = "Delete"
        Me.btnDel.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(1112, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "btspBaW"
        '
        'txtPatta
        '
        Me.txtPatta.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPatta.Border.Class = "TextBoxBorder"
        Me.txtPatta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPatta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPatta.FocusHighlightEnabled = True
        Me.txtPatta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPatta.Location = New System.Drawing.Point(90, 9)
        Me.txtPatta.Name = "txtPatta"
        Me.txtPatta.Size = New System.Drawing.Size(89, 25)
        Me.txtPatta.TabIndex = 2
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.White
        Me.LabelX10.Location = New System.Drawing.Point(9, 9)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(75, 23)
        Me.LabelX10.TabIndex = 161
        Me.LabelX10.Text = "gl;lh vz;"
        '
        'RadPanel1
        '
        Me.RadPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel1.Controls.Add(Me.pnlTop)
        Me.RadPanel1.Controls.Add(Me.grdName)
        Me.RadPanel1.Controls.Add(Me.pnlTitle)
        Me.RadPanel1.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPanel1.Location = New System.Drawing.Point(0, 2)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(936, 465)
        Me.RadPanel1.TabIndex = 0
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.txtVillName)
        Me.pnlTop.Controls.Add(Me.txtVillCode)
        Me.pnlTop.Controls.Add(Me.LabelX3)
        Me.pnlTop.Controls.Add(Me.cboAgri)
        Me.pnlTop.Controls.Add(Me.LabelX11)
        Me.pnlTop.Controls.Add(Me.txtPatta)
        Me.pnlTop.Controls.Add(Me.btnMemU)
        Me.pnlTop.Controls.Add(Me.btnMemD)
        Me.pnlTop.Controls.Add(Me.LabelX10)
        Me.pnlTop.Location = New System.Drawing.Point(3, 41)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(930, 82)
        Me.pnlTop.TabIndex = 1
        Me.pnlTop.TabStop = True
        '
        'txtVillName
        '
        '
        '
        '
        Me.txtVillName.Border.Class = "TextBoxBorder"
        Me.txtVillName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVillName.FocusHighlightEnabled = True
        Me.txtVillName.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVillName.Location = New System.Drawing.Point(235, 53)
        Me.txtVillName.MaxLength = 30
        Me.txtVillName.Name = "txtVillName"
        Me.txtVillName.Size = New System.Drawing.Size(171, 26)
        Me.txtVillName.TabIndex = 166
        '
        'txtVillCode
        '
        Me.txtVillCode.AllowEmptyState = False
        '
        '
        '
        Me.txtVillCode.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtVillCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVillCode.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtVillCode.FocusHighlightEnabled = True
        Me.txtVillCode.Location = New System.Drawing.Point(182, 53)
        Me.txtVillCode.MaxValue = 1000
        Me.txtVillCode.MinValue = 0
        Me.txtVillCode.Name = "txtVillCode"
        Me.txtVillCode.Size = New System.Drawing.Size(47, 26)
        Me.txtVillCode.TabIndex = 165
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.Location = New System.Drawing.Point(9, 56)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(181, 23)
        Me.LabelX3.TabIndex = 164
        Me.LabelX3.Text = "gpw fpuhkk; vz; / bgau;"
        '
        'cboAgri
        '
        Me.cboAgri.DisplayMember = "Text"
        Me.cboAgri.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAgri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgri.FocusHighlightEnabled = True
        Me.cboAgri.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgri.FormattingEnabled = True
        Me.cboAgri.ItemHeight = 21
        Me.cboAgri.Location = New System.Drawing.Point(660, 9)
        Me.cboAgri.Name = "cboAgri"
        Me.cboAgri.Size = New System.Drawing.Size(125, 27)
        Me.cboAgri.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboAgri.TabIndex = 162
        Me.cboAgri.Visible = False
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.White
        Me.LabelX11.Location = New System.Drawing.Point(475, 10)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(179, 23)
        Me.LabelX11.TabIndex = 163
        Me.LabelX11.Text = "Btshz;ik fzf;bfLg;g["
        Me.LabelX11.Visible = False
        '
        'btnMemU
        '
        Me.btnMemU.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnMemU.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMemU.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnMemU.Image = CType(resources.GetObject("btnMemU.Image"), System.Drawing.Image)
        Me.btnMemU.Location = New System.Drawing.Point(769, 56)
        Me.btnMemU.Name = "btnMemU"
        Me.btnMemU.Size = New System.Drawing.Size(22, 21)
        Me.btnMemU.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnMemU.TabIndex = 3
        Me.btnMemU.TabStop = False
        Me.btnMemU.Tooltip = "Move Up"
        '
        'btnMemD
        '
        Me.btnMemD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnMemD.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMemD.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnMemD.Image = CType(resources.GetObject("btnMemD.Image"), System.Drawing.Image)
        Me.btnMemD.Location = New System.Drawing.Point(797, 56)
        Me.btnMemD.Name = "btnMemD"
        Me.btnMemD.Size = New System.Drawing.Size(22, 21)
        Me.btnMemD.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnMemD.TabIndex = 4
        Me.btnMemD.TabStop = False
        Me.btnMemD.Tooltip = "Move Down"
        '
        'grdName
        '
        Me.grdName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdName.Location = New System.Drawing.Point(2, 124)
        '
        '
        '
        Me.grdName.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdName.MasterTemplate.AllowDragToGroup = False
        GridViewDecimalColumn1.DataType = GetType(Byte)
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.HeaderText = "t.vz;"
        GridViewDecimalColumn1.Name = "colSlNo"
        GridViewDecimalColumn1.Width = 71
        GridViewTextBoxColumn5.HeaderText = "cwtpdu; bgau;"
        GridViewTextBoxColumn5.MaxLength = 250
        GridViewTextBoxColumn5.Name = "colRelation"
        GridViewTextBoxColumn5.Width = 92
        GridViewComboBoxColumn2.HeaderText = "cwt[Kiw"
        GridViewComboBoxColumn2.Name = "colRel"
        GridViewComboBoxColumn2.Width = 84
        GridViewTextBoxColumn6.HeaderText = "cupikahsu; bgau;"
        GridViewTextBoxColumn6.MaxLength = 250
        GridViewTextBoxColumn6.Name = "colOwner"
        GridViewTextBoxColumn6.Width = 108
        GridViewComboBoxColumn3.HeaderText = "ghypdk;"
        GridViewComboBoxColumn3.Name = "colGender"
        GridViewComboBoxColumn3.Width = 84
        GridViewComboBoxColumn4.HeaderText = "tFg;g["
        GridViewComboBoxColumn4.Name = "colCaste"
        GridViewComboBoxColumn4.Width = 84
        GridViewTextBoxColumn7.ColumnCharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        GridViewTextBoxColumn7.HeaderText = "miyBgrp"
        GridViewTextBoxColumn7.MaxLength = 55
        GridViewTextBoxColumn7.Name = "colMobile"
        GridViewTextBoxColumn7.Width = 120
        GridViewTextBoxColumn8.HeaderText = "Mjhu; vz;"
        GridViewTextBoxColumn8.MaxLength = 12
        GridViewTextBoxColumn8.Name = "colAadhaar"
        GridViewTextBoxColumn8.Width = 200
        ' The owner's cultivated survey numbers (FrmSubDet, grdName_CellClick).
        GridViewCommandColumn1.HeaderText = ".."
        GridViewCommandColumn1.Name = "colEdit"
        GridViewCommandColumn1.Width = 25
        Me.grdName.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewTextBoxColumn5, GridViewComboBoxColumn2, GridViewTextBoxColumn6, GridViewComboBoxColumn3, GridViewComboBoxColumn4, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewCommandColumn1})
        Me.grdName.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdName.MasterTemplate.EnableFiltering = True
        Me.grdName.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdName.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdName.Name = "grdName"
        Me.grdName.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
        Me.grdName.ShowGroupPanel = False
        Me.grdName.Size = New System.Drawing.Size(927, 338)
        Me.grdName.TabIndex = 5
        '
        'pnlTitle
        '
        Me.pnlTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTitle.Controls.Add(Me.Label3)
        Me.pnlTitle.Controls.Add(Me.Label1)
        Me.pnlTitle.Location = New System.Drawing.Point(3, 3)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(930, 32)
        Me.pnlTitle.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(222, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(376, 19)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "(Kjy; tupirapy; cs;s bgau; mlA;fypy; mr;rhFk;)"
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
        'RadPanel2
        '
        Me.RadPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel2.Controls.Add(Me.grdChitta)
        Me.RadPanel2.Controls.Add(Me.pnlRight)
        Me.RadPanel2.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPanel2.Location = New System.Drawing.Point(939, 2)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(288, 465)
        Me.RadPanel2.TabIndex = 6
        '
        'grdChitta
        '
        Me.grdChitta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdChitta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdChitta.Location = New System.Drawing.Point(3, 41)
        '
        '
        '
        Me.grdChitta.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdChitta.MasterTemplate.AllowAddNewRow = False
        Me.grdChitta.MasterTemplate.AllowDeleteRow = False
        Me.grdChitta.MasterTemplate.AllowDragToGroup = False
        Me.grdChitta.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdChitta.MasterTemplate.ShowFilteringRow = False
        Me.grdChitta.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdChitta.Name = "grdChitta"
        Me.grdChitta.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
        Me.grdChitta.ReadOnly = True
        Me.grdChitta.ShowGroupPanel = False
        Me.grdChitta.Size = New System.Drawing.Size(282, 421)
        Me.grdChitta.TabIndex = 7
        Me.grdChitta.TabStop = False
        '
        'pnlRight
        '
        Me.pnlRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlRight.Controls.Add(Me.Label2)
        Me.pnlRight.Location = New System.Drawing.Point(3, 3)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(282, 32)
        Me.pnlRight.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(14, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ru;Bt vz;(fs;) tptuk;"
        '
        'frmChittaa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(1227, 522)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChittaa"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "gl;lhjhuh; tptuk;"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.txtVillCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdName.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtPatta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents grdName As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents btnMemU As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnMemD As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents grdChitta As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboAgri As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVillName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtVillCode As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdNew As DevComponents.DotNetBar.ButtonX
End Class
