<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCert))
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdPrint = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdNew = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSaveAs = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnNameKeys = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCertNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.lblCare = New DevComponents.DotNetBar.LabelX()
        Me.txtFather = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cboCare = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtAdd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cboHamlet = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtPlace = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cboLiving = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblType = New DevComponents.DotNetBar.LabelX()
        Me.cboPur = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblPur = New DevComponents.DotNetBar.LabelX()
        Me.pnlEB = New System.Windows.Forms.Panel()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.cboLType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtProofNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblLand = New DevComponents.DotNetBar.LabelX()
        Me.lblOwn = New DevComponents.DotNetBar.LabelX()
        Me.lblPatta = New DevComponents.DotNetBar.LabelX()
        Me.cboOwn = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cboBuild = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtSFNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.lblEB = New DevComponents.DotNetBar.LabelX()
        Me.cboEB = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtAmt = New DevComponents.Editors.DoubleInput()
        Me.btnRelKeys = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd1Keys = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd2Keys = New DevComponents.DotNetBar.ButtonX()
        Me.txtDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkVill = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.grdDet = New Telerik.WinControls.UI.RadGridView()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlRight.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlEB.SuspendLayout()
        CType(Me.txtAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDet.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlRight.Controls.Add(Me.Label1)
        Me.pnlRight.Location = New System.Drawing.Point(3, 3)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(502, 32)
        Me.pnlRight.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(481, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "rhd;W tHA;Fjy; (nUg;gplk;, tA;fpf;fzf;F, kpd; nizg;g[, $hkPd;)"
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdPrint)
        Me.pnlBottom.Controls.Add(Me.cmdDel)
        Me.pnlBottom.Controls.Add(Me.cmdNew)
        Me.pnlBottom.Controls.Add(Me.cmdSaveAs)
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 541)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1283, 49)
        Me.pnlBottom.TabIndex = 21
        '
        'cmdPrint
        '
        Me.cmdPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdPrint.Location = New System.Drawing.Point(924, 10)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(72, 27)
        Me.cmdPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdPrint.TabIndex = 27
        Me.cmdPrint.Text = "mwpf;if"
        Me.cmdPrint.Visible = False
        '
        'cmdDel
        '
        Me.cmdDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdDel.Location = New System.Drawing.Point(844, 10)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(72, 27)
        Me.cmdDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdDel.TabIndex = 25
        Me.cmdDel.Text = "mHpj;jpL"
        Me.cmdDel.Visible = False
        '
        'cmdNew
        '
        Me.cmdNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdNew.Location = New System.Drawing.Point(779, 10)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(57, 27)
        Me.cmdNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdNew.TabIndex = 22
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "g[jpJ"
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveAs.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdSaveAs.Location = New System.Drawing.Point(1004, 10)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.Size = New System.Drawing.Size(99, 27)
        Me.cmdSaveAs.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSaveAs.TabIndex = 24
        Me.cmdSaveAs.Text = "kW kjpt[ bra;"
        Me.cmdSaveAs.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(1194, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdSave.Location = New System.Drawing.Point(1111, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSave.TabIndex = 23
        Me.cmdSave.Text = "gjpt[ bra;"
        '
        'btnNameKeys
        '
        Me.btnNameKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNameKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnNameKeys.Image = CType(resources.GetObject("btnNameKeys.Image"), System.Drawing.Image)
        Me.btnNameKeys.Location = New System.Drawing.Point(463, 86)
        Me.btnNameKeys.Name = "btnNameKeys"
        Me.btnNameKeys.Size = New System.Drawing.Size(22, 25)
        Me.btnNameKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnNameKeys.TabIndex = 3
        Me.btnNameKeys.TabStop = False
        Me.btnNameKeys.Tooltip = "Tamil KeyBoard"
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(25, 86)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(117, 23)
        Me.LabelX6.TabIndex = 179
        Me.LabelX6.Text = "kDjhuu; bgau;"
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.Border.Class = "TextBoxBorder"
        Me.txtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtName.FocusHighlightEnabled = True
        Me.txtName.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(148, 84)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(309, 26)
        Me.txtName.TabIndex = 2
        '
        'txtCertNo
        '
        Me.txtCertNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCertNo.Border.Class = "TextBoxBorder"
        Me.txtCertNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCertNo.FocusHighlightEnabled = True
        Me.txtCertNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCertNo.Location = New System.Drawing.Point(148, 53)
        Me.txtCertNo.Name = "txtCertNo"
        Me.txtCertNo.ReadOnly = True
        Me.txtCertNo.Size = New System.Drawing.Size(141, 25)
        Me.txtCertNo.TabIndex = 0
        Me.txtCertNo.TabStop = False
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(25, 57)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(75, 23)
        Me.LabelX10.TabIndex = 178
        Me.LabelX10.Text = "rhd;W vz;"
        '
        'lblCare
        '
        Me.lblCare.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCare.Location = New System.Drawing.Point(38, 115)
        Me.lblCare.Name = "lblCare"
        Me.lblCare.Size = New System.Drawing.Size(118, 23)
        Me.lblCare.TabIndex = 182
        Me.lblCare.Text = "je;ij bgau;"
        Me.lblCare.Visible = False
        '
        'txtFather
        '
        '
        '
        '
        Me.txtFather.Border.Class = "TextBoxBorder"
        Me.txtFather.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFather.FocusHighlightEnabled = True
        Me.txtFather.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFather.Location = New System.Drawing.Point(161, 116)
        Me.txtFather.MaxLength = 30
        Me.txtFather.Name = "txtFather"
        Me.txtFather.Size = New System.Drawing.Size(309, 26)
        Me.txtFather.TabIndex = 5
        Me.txtFather.Visible = False
        '
        'cboCare
        '
        Me.cboCare.DisplayMember = "Text"
        Me.cboCare.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboCare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCare.FocusHighlightEnabled = True
        Me.cboCare.FormattingEnabled = True
        Me.cboCare.ItemHeight = 14
        Me.cboCare.Location = New System.Drawing.Point(148, 118)
        Me.cboCare.Name = "cboCare"
        Me.cboCare.Size = New System.Drawing.Size(141, 20)
        Me.cboCare.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboCare.TabIndex = 4
        Me.cboCare.Visible = False
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(25, 147)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(118, 23)
        Me.LabelX1.TabIndex = 185
        Me.LabelX1.Text = "Kftup"
        '
        'txtAdd
        '
        '
        '
        '
        Me.txtAdd.Border.Class = "TextBoxBorder"
        Me.txtAdd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAdd.FocusHighlightEnabled = True
        Me.txtAdd.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd.Location = New System.Drawing.Point(148, 148)
        Me.txtAdd.MaxLength = 50
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(309, 26)
        Me.txtAdd.TabIndex = 7
        '
        'cboHamlet
        '
        Me.cboHamlet.DisplayMember = "Text"
        Me.cboHamlet.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboHamlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHamlet.FocusHighlightEnabled = True
        Me.cboHamlet.FormattingEnabled = True
        Me.cboHamlet.ItemHeight = 14
        Me.cboHamlet.Location = New System.Drawing.Point(148, 212)
        Me.cboHamlet.Name = "cboHamlet"
        Me.cboHamlet.Size = New System.Drawing.Size(309, 20)
        Me.cboHamlet.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboHamlet.TabIndex = 11
        '
        'txtPlace
        '
        '
        '
        '
        Me.txtPlace.Border.Class = "TextBoxBorder"
        Me.txtPlace.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPlace.FocusHighlightEnabled = True
        Me.txtPlace.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(148, 180)
        Me.txtPlace.MaxLength = 30
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(309, 26)
        Me.txtPlace.TabIndex = 9
        '
        'cboLiving
        '
        Me.cboLiving.DisplayMember = "Text"
        Me.cboLiving.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboLiving.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLiving.FocusHighlightEnabled = True
        Me.cboLiving.FormattingEnabled = True
        Me.cboLiving.ItemHeight = 14
        Me.cboLiving.Location = New System.Drawing.Point(148, 247)
        Me.cboLiving.Name = "cboLiving"
        Me.cboLiving.Size = New System.Drawing.Size(141, 20)
        Me.cboLiving.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboLiving.TabIndex = 12
        '
        'lblType
        '
        Me.lblType.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblType.Location = New System.Drawing.Point(25, 247)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(118, 23)
        Me.lblType.TabIndex = 189
        Me.lblType.Text = "trpf;Fk; jd;ik"
        '
        'cboPur
        '
        Me.cboPur.DisplayMember = "Text"
        Me.cboPur.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboPur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPur.FocusHighlightEnabled = True
        Me.cboPur.FormattingEnabled = True
        Me.cboPur.ItemHeight = 14
        Me.cboPur.Location = New System.Drawing.Point(148, 286)
        Me.cboPur.Name = "cboPur"
        Me.cboPur.Size = New System.Drawing.Size(141, 20)
        Me.cboPur.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboPur.TabIndex = 13
        '
        'lblPur
        '
        Me.lblPur.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPur.Location = New System.Drawing.Point(25, 286)
        Me.lblPur.Name = "lblPur"
        Me.lblPur.Size = New System.Drawing.Size(118, 23)
        Me.lblPur.TabIndex = 191
        Me.lblPur.Text = "rhd;wpd; gad;"
        '
        'pnlEB
        '
        Me.pnlEB.Controls.Add(Me.LabelX5)
        Me.pnlEB.Controls.Add(Me.cboLType)
        Me.pnlEB.Controls.Add(Me.txtProofNo)
        Me.pnlEB.Controls.Add(Me.lblLand)
        Me.pnlEB.Controls.Add(Me.lblOwn)
        Me.pnlEB.Controls.Add(Me.lblPatta)
        Me.pnlEB.Controls.Add(Me.cboOwn)
        Me.pnlEB.Controls.Add(Me.LabelX4)
        Me.pnlEB.Controls.Add(Me.cboBuild)
        Me.pnlEB.Controls.Add(Me.txtSFNo)
        Me.pnlEB.Controls.Add(Me.LabelX3)
        Me.pnlEB.Controls.Add(Me.lblEB)
        Me.pnlEB.Controls.Add(Me.cboEB)
        Me.pnlEB.Controls.Add(Me.txtAmt)
        Me.pnlEB.Location = New System.Drawing.Point(3, 323)
        Me.pnlEB.Name = "pnlEB"
        Me.pnlEB.Size = New System.Drawing.Size(503, 183)
        Me.pnlEB.TabIndex = 14
        Me.pnlEB.Visible = False
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(22, 18)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(118, 23)
        Me.LabelX5.TabIndex = 201
        Me.LabelX5.Text = "epyk;/ej;jk;"
        '
        'cboLType
        '
        Me.cboLType.DisplayMember = "Text"
        Me.cboLType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboLType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLType.FocusHighlightEnabled = True
        Me.cboLType.FormattingEnabled = True
        Me.cboLType.ItemHeight = 14
        Me.cboLType.Location = New System.Drawing.Point(145, 14)
        Me.cboLType.Name = "cboLType"
        Me.cboLType.Size = New System.Drawing.Size(141, 20)
        Me.cboLType.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboLType.TabIndex = 15
        '
        'txtProofNo
        '
        Me.txtProofNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtProofNo.Border.Class = "TextBoxBorder"
        Me.txtProofNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProofNo.FocusHighlightEnabled = True
        Me.txtProofNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProofNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtProofNo.Location = New System.Drawing.Point(329, 114)
        Me.txtProofNo.MaxLength = 20
        Me.txtProofNo.Name = "txtProofNo"
        Me.txtProofNo.Size = New System.Drawing.Size(157, 25)
        Me.txtProofNo.TabIndex = 19
        '
        'lblLand
        '
        Me.lblLand.AutoSize = True
        Me.lblLand.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblLand.ForeColor = System.Drawing.Color.Red
        Me.lblLand.Location = New System.Drawing.Point(292, 54)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(70, 19)
        Me.lblLand.TabIndex = 194
        Me.lblLand.Text = " (tifghL)"
        '
        'lblOwn
        '
        Me.lblOwn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblOwn.Location = New System.Drawing.Point(23, 118)
        Me.lblOwn.Name = "lblOwn"
        Me.lblOwn.Size = New System.Drawing.Size(118, 23)
        Me.lblOwn.TabIndex = 199
        Me.lblOwn.Text = "vg;go brhe;jk;"
        '
        'lblPatta
        '
        Me.lblPatta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPatta.ForeColor = System.Drawing.Color.Blue
        Me.lblPatta.Location = New System.Drawing.Point(293, 117)
        Me.lblPatta.Name = "lblPatta"
        Me.lblPatta.Size = New System.Drawing.Size(30, 23)
        Me.lblPatta.TabIndex = 198
        Me.lblPatta.Text = "vz;"
        '
        'cboOwn
        '
        Me.cboOwn.DisplayMember = "Text"
        Me.cboOwn.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboOwn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwn.FocusHighlightEnabled = True
        Me.cboOwn.FormattingEnabled = True
        Me.cboOwn.ItemHeight = 14
        Me.cboOwn.Location = New System.Drawing.Point(146, 117)
        Me.cboOwn.Name = "cboOwn"
        Me.cboOwn.Size = New System.Drawing.Size(141, 20)
        Me.cboOwn.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboOwn.TabIndex = 18
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(23, 85)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(118, 23)
        Me.LabelX4.TabIndex = 196
        Me.LabelX4.Text = "fl;olk;"
        '
        'cboBuild
        '
        Me.cboBuild.DisplayMember = "Text"
        Me.cboBuild.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboBuild.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuild.FocusHighlightEnabled = True
        Me.cboBuild.FormattingEnabled = True
        Me.cboBuild.ItemHeight = 14
        Me.cboBuild.Location = New System.Drawing.Point(146, 81)
        Me.cboBuild.Name = "cboBuild"
        Me.cboBuild.Size = New System.Drawing.Size(141, 20)
        Me.cboBuild.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboBuild.TabIndex = 17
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
        Me.txtSFNo.Location = New System.Drawing.Point(145, 48)
        Me.txtSFNo.MaxLength = 15
        Me.txtSFNo.Name = "txtSFNo"
        Me.txtSFNo.Size = New System.Drawing.Size(140, 25)
        Me.txtSFNo.TabIndex = 16
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(23, 52)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 23)
        Me.LabelX3.TabIndex = 194
        Me.LabelX3.Text = "ru;Bt vz;"
        '
        'lblEB
        '
        Me.lblEB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblEB.Location = New System.Drawing.Point(23, 151)
        Me.lblEB.Name = "lblEB"
        Me.lblEB.Size = New System.Drawing.Size(118, 23)
        Me.lblEB.TabIndex = 192
        Me.lblEB.Text = "kpd; nizg;g[ "
        '
        'cboEB
        '
        Me.cboEB.DisplayMember = "Text"
        Me.cboEB.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboEB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEB.FocusHighlightEnabled = True
        Me.cboEB.FormattingEnabled = True
        Me.cboEB.ItemHeight = 14
        Me.cboEB.Location = New System.Drawing.Point(146, 154)
        Me.cboEB.Name = "cboEB"
        Me.cboEB.Size = New System.Drawing.Size(141, 20)
        Me.cboEB.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboEB.TabIndex = 20
        '
        'txtAmt
        '
        Me.txtAmt.AllowEmptyState = False
        '
        '
        '
        Me.txtAmt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtAmt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtAmt.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtAmt.DisplayFormat = "0"
        Me.txtAmt.FocusHighlightEnabled = True
        Me.txtAmt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmt.Increment = 1.0R
        Me.txtAmt.Location = New System.Drawing.Point(146, 151)
        Me.txtAmt.MaxValue = 10000000.0R
        Me.txtAmt.MinValue = 0.0R
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(140, 25)
        Me.txtAmt.TabIndex = 21
        Me.txtAmt.Visible = False
        '
        'btnRelKeys
        '
        Me.btnRelKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRelKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnRelKeys.Image = CType(resources.GetObject("btnRelKeys.Image"), System.Drawing.Image)
        Me.btnRelKeys.Location = New System.Drawing.Point(476, 115)
        Me.btnRelKeys.Name = "btnRelKeys"
        Me.btnRelKeys.Size = New System.Drawing.Size(22, 25)
        Me.btnRelKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRelKeys.TabIndex = 6
        Me.btnRelKeys.TabStop = False
        Me.btnRelKeys.Tooltip = "Tamil KeyBoard"
        Me.btnRelKeys.Visible = False
        '
        'btnAdd1Keys
        '
        Me.btnAdd1Keys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd1Keys.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnAdd1Keys.Image = CType(resources.GetObject("btnAdd1Keys.Image"), System.Drawing.Image)
        Me.btnAdd1Keys.Location = New System.Drawing.Point(463, 147)
        Me.btnAdd1Keys.Name = "btnAdd1Keys"
        Me.btnAdd1Keys.Size = New System.Drawing.Size(22, 25)
        Me.btnAdd1Keys.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAdd1Keys.TabIndex = 8
        Me.btnAdd1Keys.TabStop = False
        Me.btnAdd1Keys.Tooltip = "Tamil KeyBoard"
        '
        'btnAdd2Keys
        '
        Me.btnAdd2Keys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd2Keys.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnAdd2Keys.Image = CType(resources.GetObject("btnAdd2Keys.Image"), System.Drawing.Image)
        Me.btnAdd2Keys.Location = New System.Drawing.Point(463, 178)
        Me.btnAdd2Keys.Name = "btnAdd2Keys"
        Me.btnAdd2Keys.Size = New System.Drawing.Size(22, 25)
        Me.btnAdd2Keys.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAdd2Keys.TabIndex = 10
        Me.btnAdd2Keys.TabStop = False
        Me.btnAdd2Keys.Tooltip = "Tamil KeyBoard"
        '
        'txtDate
        '
        Me.txtDate.CustomFormat = "dd/MM/yyyy"
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDate.Location = New System.Drawing.Point(355, 57)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(102, 20)
        Me.txtDate.TabIndex = 1
        Me.txtDate.TabStop = False
        Me.txtDate.Text = "01/01/2017"
        Me.txtDate.Value = New Date(2017, 1, 1, 11, 44, 17, 120)
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(320, 57)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(29, 19)
        Me.LabelX2.TabIndex = 206
        Me.LabelX2.Text = "Bjjp"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkVill)
        Me.Panel3.Controls.Add(Me.pnlRight)
        Me.Panel3.Controls.Add(Me.txtDate)
        Me.Panel3.Controls.Add(Me.LabelX10)
        Me.Panel3.Controls.Add(Me.LabelX2)
        Me.Panel3.Controls.Add(Me.txtCertNo)
        Me.Panel3.Controls.Add(Me.btnAdd2Keys)
        Me.Panel3.Controls.Add(Me.txtName)
        Me.Panel3.Controls.Add(Me.btnAdd1Keys)
        Me.Panel3.Controls.Add(Me.LabelX6)
        Me.Panel3.Controls.Add(Me.btnRelKeys)
        Me.Panel3.Controls.Add(Me.btnNameKeys)
        Me.Panel3.Controls.Add(Me.pnlEB)
        Me.Panel3.Controls.Add(Me.txtFather)
        Me.Panel3.Controls.Add(Me.lblPur)
        Me.Panel3.Controls.Add(Me.cboPur)
        Me.Panel3.Controls.Add(Me.cboCare)
        Me.Panel3.Controls.Add(Me.lblCare)
        Me.Panel3.Controls.Add(Me.lblType)
        Me.Panel3.Controls.Add(Me.txtAdd)
        Me.Panel3.Controls.Add(Me.cboLiving)
        Me.Panel3.Controls.Add(Me.LabelX1)
        Me.Panel3.Controls.Add(Me.txtPlace)
        Me.Panel3.Controls.Add(Me.cboHamlet)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(775, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(508, 541)
        Me.Panel3.TabIndex = 207
        '
        'chkVill
        '
        Me.chkVill.AutoSize = True
        Me.chkVill.Location = New System.Drawing.Point(128, 215)
        Me.chkVill.Name = "chkVill"
        Me.chkVill.Size = New System.Drawing.Size(15, 14)
        Me.chkVill.TabIndex = 207
        Me.chkVill.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.grdDet)
        Me.Panel4.Controls.Add(Me.pnlLeft)
        Me.Panel4.Location = New System.Drawing.Point(0, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(772, 538)
        Me.Panel4.TabIndex = 208
        '
        'grdDet
        '
        Me.grdDet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdDet.Location = New System.Drawing.Point(3, 34)
        '
        '
        '
        Me.grdDet.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdDet.MasterTemplate.AllowAddNewRow = False
        Me.grdDet.MasterTemplate.AllowDragToGroup = False
        Me.grdDet.MasterTemplate.AllowEditRow = False
        Me.grdDet.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdDet.MasterTemplate.EnableFiltering = True
        Me.grdDet.MasterTemplate.EnableGrouping = False
        Me.grdDet.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdDet.Name = "grdDet"
        Me.grdDet.ReadOnly = True
        Me.grdDet.ShowGroupPanel = False
        Me.grdDet.Size = New System.Drawing.Size(765, 501)
        Me.grdDet.TabIndex = 13
        '
        'pnlLeft
        '
        Me.pnlLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlLeft.Controls.Add(Me.btnRefresh)
        Me.pnlLeft.Controls.Add(Me.Label2)
        Me.pnlLeft.Location = New System.Drawing.Point(3, 3)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(766, 32)
        Me.pnlLeft.TabIndex = 12
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(737, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(26, 26)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(14, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "tHA;fg;gl;l rhd;Wfs; "
        '
        'FrmCert
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1283, 590)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCert"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " rhd;wpjH;"
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlEB.ResumeLayout(False)
        Me.pnlEB.PerformLayout()
        CType(Me.txtAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.grdDet.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlRight As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlBottom As Panel
    Friend WithEvents cmdSaveAs As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnNameKeys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCertNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblCare As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFather As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cboCare As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAdd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cboHamlet As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtPlace As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cboLiving As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblType As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboPur As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblPur As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblEB As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlEB As Panel
    Friend WithEvents cboEB As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtSFNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboBuild As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblOwn As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPatta As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboOwn As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtProofNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblLand As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtAmt As DevComponents.Editors.DoubleInput
    Friend WithEvents btnRelKeys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd1Keys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd2Keys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents pnlLeft As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents grdDet As Telerik.WinControls.UI.RadGridView
    Friend WithEvents cmdPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents chkVill As CheckBox
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboLType As DevComponents.DotNetBar.Controls.ComboBoxEx
End Class
