<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMultiAgri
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMultiAgri))
        Me.chkType = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraType = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chkAgri = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraAgri = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboAgri = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.chkCaste = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraCaste = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboCaste = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chkGender = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraGender = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboGender = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.fraPatta = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtSelPattaNos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.fraPattaNos = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtPattaNos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkPatta = New Telerik.WinControls.UI.RadCheckBox()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.fraVill = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnVill = New DevComponents.DotNetBar.ButtonX()
        Me.txtVillName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVillCode = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.fraPM = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboPM = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.chkPM = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.chkType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraType.SuspendLayout()
        CType(Me.chkAgri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraAgri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAgri.SuspendLayout()
        CType(Me.chkCaste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraCaste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCaste.SuspendLayout()
        CType(Me.chkGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraGender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraGender.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.fraPatta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPatta.SuspendLayout()
        CType(Me.fraPattaNos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPattaNos.SuspendLayout()
        CType(Me.chkPatta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.fraVill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVill.SuspendLayout()
        CType(Me.txtVillCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPM.SuspendLayout()
        CType(Me.chkPM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkType
        '
        Me.chkType.Location = New System.Drawing.Point(308, 308)
        Me.chkType.Name = "chkType"
        Me.chkType.Size = New System.Drawing.Size(114, 18)
        Me.chkType.TabIndex = 11
        Me.chkType.Text = "Change &Patta Type"
        '
        'fraType
        '
        Me.fraType.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraType.Controls.Add(Me.cboType)
        Me.fraType.Controls.Add(Me.LabelX6)
        Me.fraType.Enabled = False
        Me.fraType.HeaderText = "Patta Type"
        Me.fraType.Location = New System.Drawing.Point(12, 308)
        Me.fraType.Name = "fraType"
        Me.fraType.Size = New System.Drawing.Size(449, 87)
        Me.fraType.TabIndex = 10
        Me.fraType.Text = "Patta Type"
        '
        'cboType
        '
        Me.cboType.DisplayMember = "Text"
        Me.cboType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FocusHighlightEnabled = True
        Me.cboType.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.ItemHeight = 20
        Me.cboType.Location = New System.Drawing.Point(293, 35)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(136, 26)
        Me.cboType.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboType.TabIndex = 10
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.Location = New System.Drawing.Point(23, 35)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(118, 23)
        Me.LabelX6.TabIndex = 142
        Me.LabelX6.Text = "gl;lh tifghL"
        '
        'chkAgri
        '
        Me.chkAgri.Location = New System.Drawing.Point(308, 234)
        Me.chkAgri.Name = "chkAgri"
        Me.chkAgri.Size = New System.Drawing.Size(121, 18)
        Me.chkAgri.TabIndex = 178
        Me.chkAgri.Text = "Change &Agri Census"
        '
        'fraAgri
        '
        Me.fraAgri.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraAgri.Controls.Add(Me.cboAgri)
        Me.fraAgri.Controls.Add(Me.LabelX11)
        Me.fraAgri.Enabled = False
        Me.fraAgri.HeaderText = "Agri Census"
        Me.fraAgri.Location = New System.Drawing.Point(12, 234)
        Me.fraAgri.Name = "fraAgri"
        Me.fraAgri.Size = New System.Drawing.Size(449, 68)
        Me.fraAgri.TabIndex = 177
        Me.fraAgri.Text = "Agri Census"
        '
        'cboAgri
        '
        Me.cboAgri.DisplayMember = "Text"
        Me.cboAgri.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAgri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgri.FocusHighlightEnabled = True
        Me.cboAgri.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgri.FormattingEnabled = True
        Me.cboAgri.ItemHeight = 17
        Me.cboAgri.Location = New System.Drawing.Point(293, 24)
        Me.cboAgri.Name = "cboAgri"
        Me.cboAgri.Size = New System.Drawing.Size(136, 23)
        Me.cboAgri.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboAgri.TabIndex = 13
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.Location = New System.Drawing.Point(23, 24)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(229, 23)
        Me.LabelX11.TabIndex = 142
        Me.LabelX11.Text = "Btshz;ik fzf;bfLg;g["
        '
        'chkCaste
        '
        Me.chkCaste.Location = New System.Drawing.Point(772, 38)
        Me.chkCaste.Name = "chkCaste"
        Me.chkCaste.Size = New System.Drawing.Size(89, 18)
        Me.chkCaste.TabIndex = 182
        Me.chkCaste.Text = "Change &Caste"
        '
        'fraCaste
        '
        Me.fraCaste.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraCaste.Controls.Add(Me.cboCaste)
        Me.fraCaste.Controls.Add(Me.LabelX1)
        Me.fraCaste.Enabled = False
        Me.fraCaste.HeaderText = "Caste"
        Me.fraCaste.Location = New System.Drawing.Point(476, 38)
        Me.fraCaste.Name = "fraCaste"
        Me.fraCaste.Size = New System.Drawing.Size(449, 90)
        Me.fraCaste.TabIndex = 181
        Me.fraCaste.Text = "Caste"
        '
        'cboCaste
        '
        Me.cboCaste.DisplayMember = "Text"
        Me.cboCaste.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboCaste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCaste.FocusHighlightEnabled = True
        Me.cboCaste.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCaste.FormattingEnabled = True
        Me.cboCaste.ItemHeight = 20
        Me.cboCaste.Location = New System.Drawing.Point(293, 39)
        Me.cboCaste.Name = "cboCaste"
        Me.cboCaste.Size = New System.Drawing.Size(136, 26)
        Me.cboCaste.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboCaste.TabIndex = 13
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(23, 39)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(229, 23)
        Me.LabelX1.TabIndex = 142
        Me.LabelX1.Text = "rKjha tFg;g["
        '
        'chkGender
        '
        Me.chkGender.Location = New System.Drawing.Point(772, 141)
        Me.chkGender.Name = "chkGender"
        Me.chkGender.Size = New System.Drawing.Size(98, 18)
        Me.chkGender.TabIndex = 180
        Me.chkGender.Text = "Change &Gender"
        '
        'fraGender
        '
        Me.fraGender.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraGender.Controls.Add(Me.cboGender)
        Me.fraGender.Controls.Add(Me.LabelX2)
        Me.fraGender.Enabled = False
        Me.fraGender.HeaderText = "Gender"
        Me.fraGender.Location = New System.Drawing.Point(476, 138)
        Me.fraGender.Name = "fraGender"
        Me.fraGender.Size = New System.Drawing.Size(449, 69)
        Me.fraGender.TabIndex = 179
        Me.fraGender.Text = "Gender"
        '
        'cboGender
        '
        Me.cboGender.DisplayMember = "Text"
        Me.cboGender.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGender.FocusHighlightEnabled = True
        Me.cboGender.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGender.FormattingEnabled = True
        Me.cboGender.ItemHeight = 20
        Me.cboGender.Location = New System.Drawing.Point(293, 30)
        Me.cboGender.Name = "cboGender"
        Me.cboGender.Size = New System.Drawing.Size(136, 26)
        Me.cboGender.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboGender.TabIndex = 10
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(23, 33)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(118, 23)
        Me.LabelX2.TabIndex = 142
        Me.LabelX2.Text = "ghypdk;"
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(935, 32)
        Me.pnlTop.TabIndex = 183
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(184, 19)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Btshz;ik fzf;bfLg;g["
        '
        'fraPatta
        '
        Me.fraPatta.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPatta.Controls.Add(Me.txtSelPattaNos)
        Me.fraPatta.HeaderText = "Selected Patta Nos"
        Me.fraPatta.Location = New System.Drawing.Point(12, 38)
        Me.fraPatta.Name = "fraPatta"
        Me.fraPatta.Size = New System.Drawing.Size(449, 90)
        Me.fraPatta.TabIndex = 184
        Me.fraPatta.Text = "Selected Patta Nos"
        '
        'txtSelPattaNos
        '
        '
        '
        '
        Me.txtSelPattaNos.Border.Class = "TextBoxBorder"
        Me.txtSelPattaNos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSelPattaNos.FocusHighlightEnabled = True
        Me.txtSelPattaNos.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelPattaNos.Location = New System.Drawing.Point(14, 21)
        Me.txtSelPattaNos.Multiline = True
        Me.txtSelPattaNos.Name = "txtSelPattaNos"
        Me.txtSelPattaNos.ReadOnly = True
        Me.txtSelPattaNos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSelPattaNos.Size = New System.Drawing.Size(415, 50)
        Me.txtSelPattaNos.TabIndex = 29
        '
        'fraPattaNos
        '
        Me.fraPattaNos.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPattaNos.Controls.Add(Me.txtPattaNos)
        Me.fraPattaNos.Enabled = False
        Me.fraPattaNos.HeaderText = "Patta Nos ( e.g., 1, 3, 5, 9-12, 14-20 )"
        Me.fraPattaNos.Location = New System.Drawing.Point(12, 138)
        Me.fraPattaNos.Name = "fraPattaNos"
        Me.fraPattaNos.Size = New System.Drawing.Size(449, 90)
        Me.fraPattaNos.TabIndex = 185
        Me.fraPattaNos.Text = "Patta Nos ( e.g., 1, 3, 5, 9-12, 14-20 )"
        '
        'txtPattaNos
        '
        '
        '
        '
        Me.txtPattaNos.Border.Class = "TextBoxBorder"
        Me.txtPattaNos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPattaNos.FocusHighlightEnabled = True
        Me.txtPattaNos.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPattaNos.Location = New System.Drawing.Point(14, 21)
        Me.txtPattaNos.Multiline = True
        Me.txtPattaNos.Name = "txtPattaNos"
        Me.txtPattaNos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPattaNos.Size = New System.Drawing.Size(415, 50)
        Me.txtPattaNos.TabIndex = 29
        '
        'chkPatta
        '
        Me.chkPatta.Location = New System.Drawing.Point(308, 135)
        Me.chkPatta.Name = "chkPatta"
        Me.chkPatta.Size = New System.Drawing.Size(133, 18)
        Me.chkPatta.TabIndex = 179
        Me.chkPatta.Text = "Incl this Patta Nos also"
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 408)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(935, 49)
        Me.pnlBottom.TabIndex = 186
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(820, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdSave.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(712, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "gjpt[ bra;"
        '
        'fraVill
        '
        Me.fraVill.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraVill.Controls.Add(Me.btnVill)
        Me.fraVill.Controls.Add(Me.txtVillName)
        Me.fraVill.Controls.Add(Me.txtVillCode)
        Me.fraVill.Controls.Add(Me.LabelX3)
        Me.fraVill.Enabled = False
        Me.fraVill.HeaderText = "Other Village"
        Me.fraVill.Location = New System.Drawing.Point(476, 214)
        Me.fraVill.Name = "fraVill"
        Me.fraVill.Size = New System.Drawing.Size(449, 88)
        Me.fraVill.TabIndex = 187
        Me.fraVill.Text = "Other Village"
        '
        'btnVill
        '
        Me.btnVill.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVill.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnVill.Image = CType(resources.GetObject("btnVill.Image"), System.Drawing.Image)
        Me.btnVill.Location = New System.Drawing.Point(407, 50)
        Me.btnVill.Name = "btnVill"
        Me.btnVill.Size = New System.Drawing.Size(22, 25)
        Me.btnVill.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnVill.TabIndex = 177
        Me.btnVill.TabStop = False
        Me.btnVill.Tooltip = "Tamil KeyBoard"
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
        Me.txtVillName.Location = New System.Drawing.Point(76, 50)
        Me.txtVillName.MaxLength = 30
        Me.txtVillName.Name = "txtVillName"
        Me.txtVillName.Size = New System.Drawing.Size(325, 26)
        Me.txtVillName.TabIndex = 144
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
        Me.txtVillCode.Location = New System.Drawing.Point(23, 50)
        Me.txtVillCode.MaxValue = 1000
        Me.txtVillCode.MinValue = 0
        Me.txtVillCode.Name = "txtVillCode"
        Me.txtVillCode.Size = New System.Drawing.Size(47, 22)
        Me.txtVillCode.TabIndex = 143
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(23, 21)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(181, 23)
        Me.LabelX3.TabIndex = 142
        Me.LabelX3.Text = "gpw fpuhkk; vz; / bgau; "
        '
        'fraPM
        '
        Me.fraPM.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPM.Controls.Add(Me.cboPM)
        Me.fraPM.Controls.Add(Me.LabelX4)
        Me.fraPM.Enabled = False
        Me.fraPM.HeaderText = "PM Scheme"
        Me.fraPM.Location = New System.Drawing.Point(476, 308)
        Me.fraPM.Name = "fraPM"
        Me.fraPM.Size = New System.Drawing.Size(449, 87)
        Me.fraPM.TabIndex = 188
        Me.fraPM.Text = "PM Scheme"
        '
        'cboPM
        '
        Me.cboPM.DisplayMember = "Text"
        Me.cboPM.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPM.FocusHighlightEnabled = True
        Me.cboPM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPM.FormattingEnabled = True
        Me.cboPM.ItemHeight = 17
        Me.cboPM.Location = New System.Drawing.Point(293, 38)
        Me.cboPM.Name = "cboPM"
        Me.cboPM.Size = New System.Drawing.Size(136, 23)
        Me.cboPM.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cboPM.TabIndex = 13
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(23, 38)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(229, 23)
        Me.LabelX4.TabIndex = 142
        Me.LabelX4.Text = "jFjpahd eguh ?"
        '
        'chkPM
        '
        Me.chkPM.Location = New System.Drawing.Point(772, 308)
        Me.chkPM.Name = "chkPM"
        Me.chkPM.Size = New System.Drawing.Size(120, 18)
        Me.chkPM.TabIndex = 179
        Me.chkPM.Text = "Change PM Scheme"
        '
        'FrmMultiAgri
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(935, 457)
        Me.Controls.Add(Me.chkPM)
        Me.Controls.Add(Me.fraPM)
        Me.Controls.Add(Me.fraVill)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.chkType)
        Me.Controls.Add(Me.chkPatta)
        Me.Controls.Add(Me.fraPattaNos)
        Me.Controls.Add(Me.fraPatta)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.chkCaste)
        Me.Controls.Add(Me.chkAgri)
        Me.Controls.Add(Me.fraCaste)
        Me.Controls.Add(Me.chkGender)
        Me.Controls.Add(Me.fraAgri)
        Me.Controls.Add(Me.fraGender)
        Me.Controls.Add(Me.fraType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMultiAgri"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agri Census Settings"
        CType(Me.chkType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraType.ResumeLayout(False)
        CType(Me.chkAgri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraAgri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAgri.ResumeLayout(False)
        CType(Me.chkCaste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCaste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCaste.ResumeLayout(False)
        CType(Me.chkGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraGender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraGender.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.fraPatta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPatta.ResumeLayout(False)
        CType(Me.fraPattaNos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPattaNos.ResumeLayout(False)
        CType(Me.chkPatta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.fraVill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVill.ResumeLayout(False)
        CType(Me.txtVillCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPM.ResumeLayout(False)
        CType(Me.chkPM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkType As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraType As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkAgri As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraAgri As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboAgri As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkCaste As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraCaste As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboCaste As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkGender As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraGender As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboGender As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents fraPatta As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtSelPattaNos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents fraPattaNos As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtPattaNos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkPatta As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents fraVill As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVillCode As DevComponents.Editors.IntegerInput
    Friend WithEvents txtVillName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnVill As DevComponents.DotNetBar.ButtonX
    Friend WithEvents fraPM As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents chkPM As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cboPM As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
End Class
