<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmABS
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
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmABS))
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn12 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.grdActual = New Telerik.WinControls.UI.RadGridView()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnDel = New Telerik.WinControls.UI.RadButton()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.txt2C = New DevComponents.Editors.IntegerInput()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLR = New DevComponents.Editors.IntegerInput()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.grdModify = New Telerik.WinControls.UI.RadGridView()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdActual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdActual.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.txt2C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdModify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdModify.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdActual
        '
        Me.grdActual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdActual.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.grdActual.MasterTemplate.AllowAddNewRow = False
        Me.grdActual.MasterTemplate.AllowCellContextMenu = False
        Me.grdActual.MasterTemplate.AllowColumnChooser = False
        Me.grdActual.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.grdActual.MasterTemplate.AllowColumnReorder = False
        Me.grdActual.MasterTemplate.AllowDeleteRow = False
        Me.grdActual.MasterTemplate.AllowDragToGroup = False
        Me.grdActual.MasterTemplate.AllowEditRow = False
        GridViewTextBoxColumn2.HeaderText = "epy tifghL"
        GridViewTextBoxColumn2.Name = "colDet"
        GridViewTextBoxColumn2.Width = 140
        GridViewDecimalColumn2.DecimalPlaces = 3
        GridViewDecimalColumn2.FormatString = "{0:N3}"
        GridViewDecimalColumn2.HeaderText = "gug;g["
        GridViewDecimalColumn2.Name = "colExt"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.Width = 90
        GridViewDecimalColumn3.DataType = GetType(Double)
        GridViewDecimalColumn3.FormatString = "{0:N2}"
        GridViewDecimalColumn3.HeaderText = "jPu;it"
        GridViewDecimalColumn3.Name = "colValue"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.Width = 100
        GridViewDecimalColumn4.DecimalPlaces = 3
        GridViewDecimalColumn4.FormatString = "{0:N3}"
        GridViewDecimalColumn4.HeaderText = "1-k; Bghfk;"
        GridViewDecimalColumn4.Name = "colBogam1"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.Width = 100
        GridViewDecimalColumn5.DecimalPlaces = 3
        GridViewDecimalColumn5.FormatString = "{0:N3}"
        GridViewDecimalColumn5.HeaderText = "2-k; Bghfk;"
        GridViewDecimalColumn5.Name = "colBogam2"
        GridViewDecimalColumn5.ReadOnly = True
        GridViewDecimalColumn5.Width = 100
        GridViewDecimalColumn6.DecimalPlaces = 3
        GridViewDecimalColumn6.FormatString = "{0:N3}"
        GridViewDecimalColumn6.HeaderText = "jupR"
        GridViewDecimalColumn6.Name = "colBal"
        GridViewDecimalColumn6.ReadOnly = True
        GridViewDecimalColumn6.Width = 100
        Me.grdActual.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn2, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewDecimalColumn6})
        Me.grdActual.MasterTemplate.EnableGrouping = False
        Me.grdActual.MasterTemplate.EnableSorting = False
        Me.grdActual.MasterTemplate.ShowFilteringRow = False
        Me.grdActual.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdActual.Name = "grdActual"
        Me.grdActual.ShowGroupPanel = False
        Me.grdActual.ShowGroupPanelScrollbars = False
        Me.grdActual.Size = New System.Drawing.Size(616, 512)
        Me.grdActual.TabIndex = 0
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.btnDel)
        Me.pnlTop.Controls.Add(Me.btnExport)
        Me.pnlTop.Controls.Add(Me.Label1)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1235, 32)
        Me.pnlTop.TabIndex = 10
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Enabled = False
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(979, 3)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(116, 26)
        Me.btnDel.TabIndex = 6
        Me.btnDel.TabStop = False
        Me.btnDel.Text = "&Delete Abstract  "
        Me.btnDel.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDel, "Deleted Saved Abstract")
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(1118, 3)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(26, 26)
        Me.btnExport.TabIndex = 7
        Me.btnExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnExport, "Export Adangal Abstract")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(648, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "jpUj;jg;gl;l bjhFg;g[ tptuk;"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(12, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(232, 19)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "epyj;jpd; mry; bjhFg;g[ tptuk;"
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.txt2C)
        Me.pnlBottom.Controls.Add(Me.Label4)
        Me.pnlBottom.Controls.Add(Me.txtLR)
        Me.pnlBottom.Controls.Add(Me.Label3)
        Me.pnlBottom.Controls.Add(Me.Label2)
        Me.pnlBottom.Controls.Add(Me.cmdExit)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 544)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1235, 45)
        Me.pnlBottom.TabIndex = 41
        '
        'txt2C
        '
        '
        '
        '
        Me.txt2C.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txt2C.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt2C.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txt2C.FocusHighlightEnabled = True
        Me.txt2C.Location = New System.Drawing.Point(898, 8)
        Me.txt2C.MinValue = 0
        Me.txt2C.Name = "txt2C"
        Me.txt2C.Size = New System.Drawing.Size(94, 22)
        Me.txt2C.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(857, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 19)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "2-rp"
        '
        'txtLR
        '
        '
        '
        '
        Me.txtLR.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLR.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLR.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtLR.FocusHighlightEnabled = True
        Me.txtLR.Location = New System.Drawing.Point(740, 8)
        Me.txtLR.MinValue = 0
        Me.txtLR.Name = "txtLR"
        Me.txtLR.Size = New System.Drawing.Size(94, 22)
        Me.txtLR.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(616, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 19)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "epytup (KGik)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(513, -181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 19)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "epyj;jpd; tptuk;"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(1132, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(93, 27)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "btspBaW"
        Me.cmdExit.Tooltip = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdSave.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(1018, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "gjpt[ bra;"
        Me.cmdSave.Tooltip = "Save"
        '
        'grdModify
        '
        Me.grdModify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdModify.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.grdModify.MasterTemplate.AllowAddNewRow = False
        Me.grdModify.MasterTemplate.AllowCellContextMenu = False
        Me.grdModify.MasterTemplate.AllowColumnChooser = False
        Me.grdModify.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.grdModify.MasterTemplate.AllowColumnReorder = False
        Me.grdModify.MasterTemplate.AllowDeleteRow = False
        Me.grdModify.MasterTemplate.AllowDragToGroup = False
        Me.grdModify.MasterTemplate.AllowRowReorder = True
        GridViewTextBoxColumn1.HeaderText = "epy tifghL"
        GridViewTextBoxColumn1.Name = "colDet"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 140
        GridViewDecimalColumn8.DecimalPlaces = 3
        GridViewDecimalColumn8.FormatString = "{0:N3}"
        GridViewDecimalColumn8.HeaderText = "gug;g["
        GridViewDecimalColumn8.Name = "colExt"
        GridViewDecimalColumn8.Width = 90
        GridViewDecimalColumn9.DataType = GetType(Double)
        GridViewDecimalColumn9.FormatString = "{0:N2}"
        GridViewDecimalColumn9.HeaderText = "jPu;it"
        GridViewDecimalColumn9.Name = "colValue"
        GridViewDecimalColumn9.Width = 100
        GridViewDecimalColumn10.DecimalPlaces = 3
        GridViewDecimalColumn10.FormatString = "{0:N3}"
        GridViewDecimalColumn10.HeaderText = "1-k; Bghfk;"
        GridViewDecimalColumn10.Name = "colBogam1"
        GridViewDecimalColumn10.Width = 100
        GridViewDecimalColumn11.DecimalPlaces = 3
        GridViewDecimalColumn11.FormatString = "{0:N3}"
        GridViewDecimalColumn11.HeaderText = "2-k; Bghfk;"
        GridViewDecimalColumn11.Name = "colBogam2"
        GridViewDecimalColumn11.Width = 100
        GridViewDecimalColumn12.DecimalPlaces = 3
        GridViewDecimalColumn12.FormatString = "{0:N3}"
        GridViewDecimalColumn12.HeaderText = "jupR"
        GridViewDecimalColumn12.Name = "colBal"
        GridViewDecimalColumn12.ReadOnly = True
        GridViewDecimalColumn12.Width = 100
        Me.grdModify.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDecimalColumn8, GridViewDecimalColumn9, GridViewDecimalColumn10, GridViewDecimalColumn11, GridViewDecimalColumn12})
        Me.grdModify.MasterTemplate.EnableGrouping = False
        Me.grdModify.MasterTemplate.EnableSorting = False
        Me.grdModify.MasterTemplate.ShowFilteringRow = False
        Me.grdModify.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdModify.Name = "grdModify"
        Me.grdModify.ShowGroupPanel = False
        Me.grdModify.ShowGroupPanelScrollbars = False
        Me.grdModify.Size = New System.Drawing.Size(615, 512)
        Me.grdModify.TabIndex = 1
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
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1235, 512)
        Me.RadSplitContainer1.TabIndex = 43
        Me.RadSplitContainer1.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.grdActual)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(616, 512)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.grdModify)
        Me.SplitPanel2.Location = New System.Drawing.Point(620, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel2.Size = New System.Drawing.Size(615, 512)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'FrmABS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1235, 589)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmABS"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abstract Details"
        CType(Me.grdActual.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdActual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.btnDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.txt2C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdModify.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdModify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdActual As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlTop As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnlBottom As Panel
    Friend WithEvents grdModify As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnDel As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label4 As Label
    Private WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Private WithEvents txtLR As DevComponents.Editors.IntegerInput
    Private WithEvents txt2C As DevComponents.Editors.IntegerInput
End Class
