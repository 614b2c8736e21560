<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMulti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMulti))
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim tableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.fraType = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboLType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.fraClass = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboClass = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chkClass = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraArea = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtExt = New DevComponents.Editors.DoubleInput()
        Me.cboUOM = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.chkArea = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraTheervai = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtValue = New DevComponents.Editors.DoubleInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.chkTheervai = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraBogam = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtBogam = New DevComponents.Editors.IntegerInput()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.chkBogam = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraSource = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboSource = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chkSource = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPatta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.fraPatta = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnName = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.chkPatta = New Telerik.WinControls.UI.RadCheckBox()
        Me.panelBottom = New System.Windows.Forms.Panel()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.grdStruct = New Telerik.WinControls.UI.RadGridView()
        Me.fraStruct = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtWaterAres = New DevComponents.Editors.DoubleInput()
        Me.txtWaterRes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkStruct = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkRem = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraRem = New Telerik.WinControls.UI.RadGroupBox()
        Me.chkRemUni = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnRem = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtRem = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.fraVill = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblVill = New DevComponents.DotNetBar.LabelX()
        Me.txtVillNo = New DevComponents.Editors.IntegerInput()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.chkVill = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkAgri = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraAgri = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboAgri = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.fraLines = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtLines = New DevComponents.Editors.IntegerInput()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.chkLines = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkLandTyp = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.fraType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraType.SuspendLayout()
        CType(Me.fraClass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraClass.SuspendLayout()
        CType(Me.chkClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraArea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraArea.SuspendLayout()
        CType(Me.txtExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTheervai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTheervai.SuspendLayout()
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTheervai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraBogam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBogam.SuspendLayout()
        CType(Me.txtBogam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBogam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSource.SuspendLayout()
        CType(Me.chkSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPatta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPatta.SuspendLayout()
        CType(Me.chkPatta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelBottom.SuspendLayout()
        CType(Me.grdStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStruct.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStruct.SuspendLayout()
        CType(Me.txtWaterAres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraRem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRem.SuspendLayout()
        CType(Me.chkRemUni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraVill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVill.SuspendLayout()
        CType(Me.txtVillNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAgri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraAgri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAgri.SuspendLayout()
        CType(Me.fraLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraLines.SuspendLayout()
        CType(Me.txtLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLandTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'fraType
        Me.fraType.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraType.Controls.Add(Me.cboLType)
        Me.fraType.Controls.Add(Me.LabelX3)
        Me.fraType.HeaderText = "Land Type"
        Me.fraType.Location = New System.Drawing.Point(12, 12)
        Me.fraType.Name = "fraType"
        Me.fraType.Size = New System.Drawing.Size(449, 91)
        Me.fraType.TabIndex = 0
        Me.fraType.Text = "Land Type"
        'cboLType
        Me.cboLType.DisplayMember = "Text"
        Me.cboLType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboLType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLType.FocusHighlightEnabled = True
        Me.cboLType.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLType.FormattingEnabled = True
        Me.cboLType.ItemHeight = 20
        Me.cboLType.Location = New System.Drawing.Point(148, 37)
        Me.cboLType.Name = "cboLType"
        Me.cboLType.Size = New System.Drawing.Size(282, 26)
        Me.cboLType.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.cboLType.TabIndex = 1
        'LabelX3
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(23, 40)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(101, 23)
        Me.LabelX3.TabIndex = 142
        Me.LabelX3.Text = "epyj;jpd; tif"
        'fraClass
        Me.fraClass.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraClass.Controls.Add(Me.cboClass)
        Me.fraClass.Controls.Add(Me.LabelX1)
        Me.fraClass.HeaderText = "Class Type"
        Me.fraClass.Location = New System.Drawing.Point(12, 109)
        Me.fraClass.Name = "fraClass"
        Me.fraClass.Size = New System.Drawing.Size(449, 68)
        Me.fraClass.TabIndex = 2
        Me.fraClass.Text = "Class Type"
        'cboClass
        Me.cboClass.DisplayMember = "Text"
        Me.cboClass.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FocusHighlightEnabled = True
        Me.cboClass.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.ItemHeight = 20
        Me.cboClass.Location = New System.Drawing.Point(146, 24)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(282, 26)
        Me.cboClass.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.cboClass.TabIndex = 4
        'LabelX1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(23, 27)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(118, 23)
        Me.LabelX1.TabIndex = 142
        Me.LabelX1.Text = "epyj;jpd; jd;ik"
        'chkClass
        Me.chkClass.Location = New System.Drawing.Point(331, 109)
        Me.chkClass.Name = "chkClass"
        Me.chkClass.Size = New System.Drawing.Size(111, 18)
        Me.chkClass.TabIndex = 3
        Me.chkClass.Text = "Change &ClassType"
        'fraArea
        Me.fraArea.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraArea.Controls.Add(Me.txtExt)
        Me.fraArea.Controls.Add(Me.cboUOM)
        Me.fraArea.Controls.Add(Me.LabelX2)
        Me.fraArea.HeaderText = "Land Area"
        Me.fraArea.Location = New System.Drawing.Point(12, 331)
        Me.fraArea.Name = "fraArea"
        Me.fraArea.Size = New System.Drawing.Size(449, 68)
        Me.fraArea.TabIndex = 11
        Me.fraArea.Text = "Land Area"
        'txtExt
        Me.txtExt.AllowEmptyState = False
        Me.txtExt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtExt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtExt.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtExt.DisplayFormat = "0.000"
        Me.txtExt.FocusHighlightEnabled = True
        Me.txtExt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExt.Increment = 1.0R
        Me.txtExt.Location = New System.Drawing.Point(289, 24)
        Me.txtExt.MinValue = 0.0R
        Me.txtExt.Name = "txtExt"
        Me.txtExt.Size = New System.Drawing.Size(139, 25)
        Me.txtExt.TabIndex = 14
        'cboUOM
        Me.cboUOM.DisplayMember = "Text"
        Me.cboUOM.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUOM.FocusHighlightEnabled = True
        Me.cboUOM.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUOM.FormattingEnabled = True
        Me.cboUOM.ItemHeight = 20
        Me.cboUOM.Location = New System.Drawing.Point(147, 24)
        Me.cboUOM.Name = "cboUOM"
        Me.cboUOM.Size = New System.Drawing.Size(136, 26)
        Me.cboUOM.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.cboUOM.TabIndex = 13
        'LabelX2
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(23, 24)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(101, 23)
        Me.LabelX2.TabIndex = 142
        Me.LabelX2.Text = "gug;g["
        'chkArea
        Me.chkArea.Location = New System.Drawing.Point(331, 331)
        Me.chkArea.Name = "chkArea"
        Me.chkArea.Size = New System.Drawing.Size(109, 18)
        Me.chkArea.TabIndex = 12
        Me.chkArea.Text = "Change Land&Area"
        'fraTheervai
        Me.fraTheervai.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraTheervai.Controls.Add(Me.txtValue)
        Me.fraTheervai.Controls.Add(Me.LabelX4)
        Me.fraTheervai.HeaderText = "Land Theervai"
        Me.fraTheervai.Location = New System.Drawing.Point(12, 405)
        Me.fraTheervai.Name = "fraTheervai"
        Me.fraTheervai.Size = New System.Drawing.Size(449, 68)
        Me.fraTheervai.TabIndex = 15
        Me.fraTheervai.Text = "Land Theervai"
        'txtValue
        Me.txtValue.AllowEmptyState = False
        Me.txtValue.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtValue.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValue.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtValue.FocusHighlightEnabled = True
        Me.txtValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Increment = 1.0R
        Me.txtValue.Location = New System.Drawing.Point(147, 22)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(136, 25)
        Me.txtValue.TabIndex = 17
        'LabelX4
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(23, 24)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(101, 23)
        Me.LabelX4.TabIndex = 142
        Me.LabelX4.Text = "epyj;jpd; jPu;it"
        'chkTheervai
        Me.chkTheervai.Location = New System.Drawing.Point(331, 405)
        Me.chkTheervai.Name = "chkTheervai"
        Me.chkTheervai.Size = New System.Drawing.Size(104, 18)
        Me.chkTheervai.TabIndex = 16
        Me.chkTheervai.Text = "Change &Theervai"
        'fraBogam
        Me.fraBogam.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraBogam.Controls.Add(Me.txtBogam)
        Me.fraBogam.Controls.Add(Me.LabelX5)
        Me.fraBogam.HeaderText = "Bogam"
        Me.fraBogam.Location = New System.Drawing.Point(12, 183)
        Me.fraBogam.Name = "fraBogam"
        Me.fraBogam.Size = New System.Drawing.Size(449, 68)
        Me.fraBogam.TabIndex = 5
        Me.fraBogam.Text = "Bogam"
        'txtBogam
        Me.txtBogam.AllowEmptyState = False
        Me.txtBogam.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtBogam.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBogam.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtBogam.FocusHighlightEnabled = True
        Me.txtBogam.Location = New System.Drawing.Point(147, 24)
        Me.txtBogam.MaxValue = 2
        Me.txtBogam.MinValue = 0
        Me.txtBogam.Name = "txtBogam"
        Me.txtBogam.ShowUpDown = True
        Me.txtBogam.Size = New System.Drawing.Size(136, 22)
        Me.txtBogam.TabIndex = 7
        Me.txtBogam.Value = 1
        'LabelX5
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.Location = New System.Drawing.Point(23, 24)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(101, 23)
        Me.LabelX5.TabIndex = 142
        Me.LabelX5.Text = "Bghfk;"
        'chkBogam
        Me.chkBogam.Location = New System.Drawing.Point(331, 183)
        Me.chkBogam.Name = "chkBogam"
        Me.chkBogam.Size = New System.Drawing.Size(97, 18)
        Me.chkBogam.TabIndex = 6
        Me.chkBogam.Text = "Change &Bogam"
        'fraSource
        Me.fraSource.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraSource.Controls.Add(Me.cboSource)
        Me.fraSource.Controls.Add(Me.LabelX6)
        Me.fraSource.HeaderText = "Irrigation Source"
        Me.fraSource.Location = New System.Drawing.Point(12, 257)
        Me.fraSource.Name = "fraSource"
        Me.fraSource.Size = New System.Drawing.Size(449, 68)
        Me.fraSource.TabIndex = 8
        Me.fraSource.Text = "Irrigation Source"
        'cboSource
        Me.cboSource.DisplayMember = "Text"
        Me.cboSource.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.FocusHighlightEnabled = True
        Me.cboSource.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSource.FormattingEnabled = True
        Me.cboSource.ItemHeight = 20
        Me.cboSource.Location = New System.Drawing.Point(147, 24)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(283, 26)
        Me.cboSource.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.cboSource.TabIndex = 10
        'LabelX6
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.Location = New System.Drawing.Point(23, 24)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(118, 23)
        Me.LabelX6.TabIndex = 142
        Me.LabelX6.Text = "ePh;ghrd Mjhuk;"
        'chkSource
        Me.chkSource.Location = New System.Drawing.Point(331, 257)
        Me.chkSource.Name = "chkSource"
        Me.chkSource.Size = New System.Drawing.Size(96, 18)
        Me.chkSource.TabIndex = 9
        Me.chkSource.Text = "Change &Source"
        'txtName
        Me.txtName.Border.Class = "TextBoxBorder"
        Me.txtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtName.FocusHighlightEnabled = True
        Me.txtName.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(113, 52)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(281, 26)
        Me.txtName.TabIndex = 21
        'txtPatta
        Me.txtPatta.BackColor = System.Drawing.SystemColors.Window
        Me.txtPatta.Border.Class = "TextBoxBorder"
        Me.txtPatta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPatta.FocusHighlightEnabled = True
        Me.txtPatta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPatta.Location = New System.Drawing.Point(113, 21)
        Me.txtPatta.Name = "txtPatta"
        Me.txtPatta.Size = New System.Drawing.Size(141, 25)
        Me.txtPatta.TabIndex = 20
        'fraPatta
        Me.fraPatta.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPatta.Controls.Add(Me.btnName)
        Me.fraPatta.Controls.Add(Me.LabelX8)
        Me.fraPatta.Controls.Add(Me.LabelX7)
        Me.fraPatta.Controls.Add(Me.txtPatta)
        Me.fraPatta.Controls.Add(Me.txtName)
        Me.fraPatta.HeaderText = "Patta Details"
        Me.fraPatta.Location = New System.Drawing.Point(12, 479)
        Me.fraPatta.Name = "fraPatta"
        Me.fraPatta.Size = New System.Drawing.Size(449, 91)
        Me.fraPatta.TabIndex = 18
        Me.fraPatta.Text = "Patta Details"
        'btnName
        Me.btnName.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnName.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnName.Image = CType(resources.GetObject("btnName.Image"), System.Drawing.Image)
        Me.btnName.Location = New System.Drawing.Point(400, 52)
        Me.btnName.Name = "btnName"
        Me.btnName.Size = New System.Drawing.Size(22, 25)
        Me.btnName.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.btnName.TabIndex = 22
        Me.btnName.TabStop = False
        Me.btnName.Tooltip = "Tamil KeyBoard"
        'LabelX8
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.Location = New System.Drawing.Point(23, 53)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(80, 21)
        Me.LabelX8.TabIndex = 171
        Me.LabelX8.Text = "gl;lh bgau;"
        'LabelX7
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.Location = New System.Drawing.Point(23, 24)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(69, 21)
        Me.LabelX7.TabIndex = 142
        Me.LabelX7.Text = "gl;lh vz;"
        'chkPatta
        Me.chkPatta.Location = New System.Drawing.Point(331, 479)
        Me.chkPatta.Name = "chkPatta"
        Me.chkPatta.Size = New System.Drawing.Size(87, 18)
        Me.chkPatta.TabIndex = 19
        Me.chkPatta.Text = "Change &Patta"
        'panelBottom
        Me.panelBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.panelBottom.Controls.Add(Me.cmdExit)
        Me.panelBottom.Controls.Add(Me.cmdSave)
        Me.panelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelBottom.Location = New System.Drawing.Point(0, 616)
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.Size = New System.Drawing.Size(936, 45)
        Me.panelBottom.TabIndex = 40
        'cmdExit
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(811, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(93, 27)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExit.TabIndex = 42
        Me.cmdExit.Text = "btspBaW"
        Me.cmdExit.Tooltip = "Exit"
        'cmdSave
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdSave.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(697, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdSave.TabIndex = 41
        Me.cmdSave.Text = "gjpt[ bra;"
        Me.cmdSave.Tooltip = "Save"
        'grdStruct
        Me.grdStruct.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdStruct.Location = New System.Drawing.Point(14, 21)
        Me.grdStruct.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdStruct.MasterTemplate.AllowAddNewRow = False
        Me.grdStruct.MasterTemplate.AllowDragToGroup = False
        GridViewComboBoxColumn1.HeaderText = "Structure"
        GridViewComboBoxColumn1.Name = "colStruct"
        GridViewComboBoxColumn1.Width = 230
        GridViewDecimalColumn1.DecimalPlaces = 3
        GridViewDecimalColumn1.FormatString = "{0:N3}"
        GridViewDecimalColumn1.HeaderText = "Ares"
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn1.Name = "colAres"
        GridViewDecimalColumn1.ShowUpDownButtons = False
        GridViewDecimalColumn1.Width = 150
        GridViewTextBoxColumn1.HeaderText = "ColDesc"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "colDesc"
        Me.grdStruct.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewComboBoxColumn1, GridViewDecimalColumn1, GridViewTextBoxColumn1})
        Me.grdStruct.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdStruct.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.grdStruct.MasterTemplate.ViewDefinition = tableViewDefinition1
        Me.grdStruct.Name = "grdStruct"
        Me.grdStruct.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
        Me.grdStruct.ShowGroupPanel = False
        Me.grdStruct.Size = New System.Drawing.Size(421, 182)
        Me.grdStruct.TabIndex = 25
        'fraStruct
        Me.fraStruct.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraStruct.Controls.Add(Me.txtWaterAres)
        Me.fraStruct.Controls.Add(Me.txtWaterRes)
        Me.fraStruct.Controls.Add(Me.grdStruct)
        Me.fraStruct.HeaderText = "Structures in Land"
        Me.fraStruct.Location = New System.Drawing.Point(475, 12)
        Me.fraStruct.Name = "fraStruct"
        Me.fraStruct.Size = New System.Drawing.Size(449, 239)
        Me.fraStruct.TabIndex = 23
        Me.fraStruct.Text = "Structures in Land"
        'txtWaterAres
        Me.txtWaterAres.AllowEmptyState = False
        Me.txtWaterAres.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtWaterAres.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWaterAres.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtWaterAres.DisplayFormat = "0.000"
        Me.txtWaterAres.FocusHighlightEnabled = True
        Me.txtWaterAres.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaterAres.Increment = 1.0R
        Me.txtWaterAres.Location = New System.Drawing.Point(14, 209)
        Me.txtWaterAres.MinValue = 0.0R
        Me.txtWaterAres.Name = "txtWaterAres"
        Me.txtWaterAres.Size = New System.Drawing.Size(69, 25)
        Me.txtWaterAres.TabIndex = 175
        Me.txtWaterAres.Visible = False
        'txtWaterRes
        Me.txtWaterRes.Border.Class = "TextBoxBorder"
        Me.txtWaterRes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWaterRes.FocusHighlightEnabled = True
        Me.txtWaterRes.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaterRes.Location = New System.Drawing.Point(87, 209)
        Me.txtWaterRes.Name = "txtWaterRes"
        Me.txtWaterRes.Size = New System.Drawing.Size(348, 26)
        Me.txtWaterRes.TabIndex = 174
        Me.txtWaterRes.Visible = False
        'chkStruct
        Me.chkStruct.Location = New System.Drawing.Point(794, 9)
        Me.chkStruct.Name = "chkStruct"
        Me.chkStruct.Size = New System.Drawing.Size(91, 18)
        Me.chkStruct.TabIndex = 24
        Me.chkStruct.Text = "Change &Struct"
        'chkRem
        Me.chkRem.Location = New System.Drawing.Point(794, 332)
        Me.chkRem.Name = "chkRem"
        Me.chkRem.Size = New System.Drawing.Size(104, 18)
        Me.chkRem.TabIndex = 27
        Me.chkRem.Text = "Change &Remarks"
        'fraRem
        Me.fraRem.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraRem.Controls.Add(Me.chkRemUni)
        Me.fraRem.Controls.Add(Me.btnRem)
        Me.fraRem.Controls.Add(Me.LabelX9)
        Me.fraRem.Controls.Add(Me.txtRem)
        Me.fraRem.HeaderText = "Remarks"
        Me.fraRem.Location = New System.Drawing.Point(475, 332)
        Me.fraRem.Name = "fraRem"
        Me.fraRem.Size = New System.Drawing.Size(449, 91)
        Me.fraRem.TabIndex = 26
        Me.fraRem.Text = "Remarks"
        'chkRemUni
        Me.chkRemUni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRemUni.AutoSize = False
        Me.chkRemUni.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemUni.Location = New System.Drawing.Point(319, 57)
        Me.chkRemUni.Name = "chkRemUni"
        Me.chkRemUni.Size = New System.Drawing.Size(130, 27)
        Me.chkRemUni.TabIndex = 29
        Me.chkRemUni.Text = "Remarks in Unicode"
        Me.chkRemUni.TextWrap = True
        'btnRem
        Me.btnRem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRem.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnRem.Image = CType(resources.GetObject("btnRem.Image"), System.Drawing.Image)
        Me.btnRem.Location = New System.Drawing.Point(400, 26)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(22, 25)
        Me.btnRem.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.btnRem.TabIndex = 29
        Me.btnRem.TabStop = False
        Me.btnRem.Tooltip = "Tamil KeyBoard"
        'LabelX9
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX9.Location = New System.Drawing.Point(23, 26)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(41, 21)
        Me.LabelX9.TabIndex = 171
        Me.LabelX9.Text = "Fwpg;g["
        'txtRem
        Me.txtRem.Border.Class = "TextBoxBorder"
        Me.txtRem.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRem.FocusHighlightEnabled = True
        Me.txtRem.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRem.Location = New System.Drawing.Point(113, 25)
        Me.txtRem.Name = "txtRem"
        Me.txtRem.Size = New System.Drawing.Size(281, 26)
        Me.txtRem.TabIndex = 28
        'fraVill
        Me.fraVill.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraVill.Controls.Add(Me.lblVill)
        Me.fraVill.Controls.Add(Me.txtVillNo)
        Me.fraVill.Controls.Add(Me.LabelX10)
        Me.fraVill.HeaderText = "Village"
        Me.fraVill.Location = New System.Drawing.Point(475, 437)
        Me.fraVill.Name = "fraVill"
        Me.fraVill.Size = New System.Drawing.Size(449, 60)
        Me.fraVill.TabIndex = 41
        Me.fraVill.Text = "Village"
        'lblVill
        Me.lblVill.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblVill.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVill.Location = New System.Drawing.Point(113, 26)
        Me.lblVill.Name = "lblVill"
        Me.lblVill.Size = New System.Drawing.Size(206, 21)
        Me.lblVill.TabIndex = 173
        Me.lblVill.Text = "fpuhkk;"
        'txtVillNo
        Me.txtVillNo.AllowEmptyState = False
        Me.txtVillNo.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtVillNo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVillNo.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtVillNo.FocusHighlightEnabled = True
        Me.txtVillNo.Location = New System.Drawing.Point(350, 25)
        Me.txtVillNo.MaxValue = 2
        Me.txtVillNo.MinValue = 0
        Me.txtVillNo.Name = "txtVillNo"
        Me.txtVillNo.ShowUpDown = True
        Me.txtVillNo.Size = New System.Drawing.Size(44, 22)
        Me.txtVillNo.TabIndex = 172
        Me.txtVillNo.Value = 1
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.Location = New System.Drawing.Point(23, 26)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(47, 21)
        Me.LabelX10.TabIndex = 171
        Me.LabelX10.Text = "fpuhkk;"
        'chkVill
        Me.chkVill.Location = New System.Drawing.Point(794, 433)
        Me.chkVill.Name = "chkVill"
        Me.chkVill.Size = New System.Drawing.Size(95, 18)
        Me.chkVill.TabIndex = 174
        Me.chkVill.Text = "Change &Village"
        'chkAgri
        Me.chkAgri.Location = New System.Drawing.Point(794, 557)
        Me.chkAgri.Name = "chkAgri"
        Me.chkAgri.Size = New System.Drawing.Size(121, 18)
        Me.chkAgri.TabIndex = 176
        Me.chkAgri.Text = "Change &Agri Census"
        Me.chkAgri.Visible = False
        'fraAgri
        Me.fraAgri.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraAgri.Controls.Add(Me.cboAgri)
        Me.fraAgri.Controls.Add(Me.LabelX11)
        Me.fraAgri.HeaderText = "Agri Census"
        Me.fraAgri.Location = New System.Drawing.Point(475, 557)
        Me.fraAgri.Name = "fraAgri"
        Me.fraAgri.Size = New System.Drawing.Size(449, 61)
        Me.fraAgri.TabIndex = 175
        Me.fraAgri.Text = "Agri Census"
        Me.fraAgri.Visible = False
        'cboAgri
        Me.cboAgri.DisplayMember = "Text"
        Me.cboAgri.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAgri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgri.FocusHighlightEnabled = True
        Me.cboAgri.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgri.FormattingEnabled = True
        Me.cboAgri.ItemHeight = 20
        Me.cboAgri.Location = New System.Drawing.Point(258, 40)
        Me.cboAgri.Name = "cboAgri"
        Me.cboAgri.Size = New System.Drawing.Size(136, 26)
        Me.cboAgri.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.cboAgri.TabIndex = 13
        'LabelX11
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.Location = New System.Drawing.Point(23, 40)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(229, 23)
        Me.LabelX11.TabIndex = 142
        Me.LabelX11.Text = "Btshz;ik fzf;bfLg;g[."
        'fraLines
        Me.fraLines.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraLines.Controls.Add(Me.txtLines)
        Me.fraLines.Controls.Add(Me.LabelX12)
        Me.fraLines.HeaderText = "Line Spacing"
        Me.fraLines.Location = New System.Drawing.Point(475, 258)
        Me.fraLines.Name = "fraLines"
        Me.fraLines.Size = New System.Drawing.Size(449, 68)
        Me.fraLines.TabIndex = 177
        Me.fraLines.Text = "Line Spacing"
        'txtLines
        Me.txtLines.AllowEmptyState = False
        Me.txtLines.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLines.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLines.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtLines.FocusHighlightEnabled = True
        Me.txtLines.Location = New System.Drawing.Point(113, 23)
        Me.txtLines.MaxValue = 500
        Me.txtLines.MinValue = 0
        Me.txtLines.Name = "txtLines"
        Me.txtLines.ShowUpDown = True
        Me.txtLines.Size = New System.Drawing.Size(66, 22)
        Me.txtLines.TabIndex = 173
        Me.txtLines.Value = 1
        'LabelX12
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX12.Location = New System.Drawing.Point(23, 24)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(84, 23)
        Me.LabelX12.TabIndex = 142
        Me.LabelX12.Text = "tupirfs;"
        'chkLines
        Me.chkLines.Location = New System.Drawing.Point(794, 257)
        Me.chkLines.Name = "chkLines"
        Me.chkLines.Size = New System.Drawing.Size(124, 18)
        Me.chkLines.TabIndex = 174
        Me.chkLines.Text = "Change &Line Spacing"
        'chkLandTyp
        Me.chkLandTyp.Location = New System.Drawing.Point(331, 12)
        Me.chkLandTyp.Name = "chkLandTyp"
        Me.chkLandTyp.Size = New System.Drawing.Size(110, 18)
        Me.chkLandTyp.TabIndex = 143
        Me.chkLandTyp.Text = "Change &LandType"
        'FrmMulti
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(936, 661)
        Me.Controls.Add(Me.chkLandTyp)
        Me.Controls.Add(Me.chkLines)
        Me.Controls.Add(Me.fraLines)
        Me.Controls.Add(Me.chkAgri)
        Me.Controls.Add(Me.fraAgri)
        Me.Controls.Add(Me.chkVill)
        Me.Controls.Add(Me.fraVill)
        Me.Controls.Add(Me.chkRem)
        Me.Controls.Add(Me.fraRem)
        Me.Controls.Add(Me.chkStruct)
        Me.Controls.Add(Me.fraStruct)
        Me.Controls.Add(Me.chkSource)
        Me.Controls.Add(Me.chkPatta)
        Me.Controls.Add(Me.panelBottom)
        Me.Controls.Add(Me.fraPatta)
        Me.Controls.Add(Me.chkClass)
        Me.Controls.Add(Me.chkBogam)
        Me.Controls.Add(Me.chkTheervai)
        Me.Controls.Add(Me.fraSource)
        Me.Controls.Add(Me.chkArea)
        Me.Controls.Add(Me.fraTheervai)
        Me.Controls.Add(Me.fraBogam)
        Me.Controls.Add(Me.fraArea)
        Me.Controls.Add(Me.fraClass)
        Me.Controls.Add(Me.fraType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMulti"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adangal - Edit Multi Records"
        CType(Me.fraType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraType.ResumeLayout(False)
        CType(Me.fraClass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraClass.ResumeLayout(False)
        CType(Me.chkClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraArea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraArea.ResumeLayout(False)
        CType(Me.txtExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTheervai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTheervai.ResumeLayout(False)
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTheervai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraBogam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBogam.ResumeLayout(False)
        CType(Me.txtBogam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBogam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSource.ResumeLayout(False)
        CType(Me.chkSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPatta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPatta.ResumeLayout(False)
        Me.fraPatta.PerformLayout()
        CType(Me.chkPatta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelBottom.ResumeLayout(False)
        CType(Me.grdStruct.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStruct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraStruct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStruct.ResumeLayout(False)
        CType(Me.txtWaterAres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStruct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraRem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRem.ResumeLayout(False)
        Me.fraRem.PerformLayout()
        CType(Me.chkRemUni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraVill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVill.ResumeLayout(False)
        Me.fraVill.PerformLayout()
        CType(Me.txtVillNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAgri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraAgri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAgri.ResumeLayout(False)
        CType(Me.fraLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraLines.ResumeLayout(False)
        CType(Me.txtLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLandTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fraType As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboLType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkClass As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraClass As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboClass As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents fraArea As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkArea As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraTheervai As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkTheervai As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtExt As DevComponents.Editors.DoubleInput
    Friend WithEvents cboUOM As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtValue As DevComponents.Editors.DoubleInput
    Friend WithEvents fraBogam As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkBogam As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtBogam As DevComponents.Editors.IntegerInput
    Friend WithEvents chkSource As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraSource As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboSource As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chkPatta As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPatta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents fraPatta As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents panelBottom As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents grdStruct As Telerik.WinControls.UI.RadGridView
    Friend WithEvents fraStruct As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents chkStruct As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkRem As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraRem As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRem As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnName As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnRem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtWaterRes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtWaterAres As DevComponents.Editors.DoubleInput
    Friend WithEvents fraVill As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents chkVill As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblVill As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVillNo As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkAgri As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraAgri As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboAgri As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents fraLines As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtLines As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkLines As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkLandTyp As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkRemUni As Telerik.WinControls.UI.RadCheckBox
End Class
