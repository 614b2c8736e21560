<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1AMult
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1AMult))
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.btnExit = New Telerik.WinControls.UI.RadButton()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.fraOpt = New Telerik.WinControls.UI.RadGroupBox()
        Me.optPer = New Telerik.WinControls.UI.RadRadioButton()
        Me.optHect = New Telerik.WinControls.UI.RadRadioButton()
        Me.chkDel = New Telerik.WinControls.UI.RadCheckBox()
        Me.grdCrops = New Telerik.WinControls.UI.RadGridView()
        Me.txtBogam = New DevComponents.Editors.IntegerInput()
        Me.lblBogam = New DevComponents.DotNetBar.LabelX()
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.fraOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOpt.SuspendLayout()
        CType(Me.optPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBogam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(461, 7)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(26, 26)
        Me.btnExit.TabIndex = 25
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(429, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(26, 26)
        Me.btnSave.TabIndex = 24
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.btnSave)
        Me.pnlBottom.Controls.Add(Me.btnExit)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 379)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(509, 42)
        Me.pnlBottom.TabIndex = 184
        '
        'fraOpt
        '
        Me.fraOpt.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraOpt.Controls.Add(Me.optPer)
        Me.fraOpt.Controls.Add(Me.optHect)
        Me.fraOpt.HeaderText = "Extent Values are by"
        Me.fraOpt.Location = New System.Drawing.Point(0, 45)
        Me.fraOpt.Name = "fraOpt"
        Me.fraOpt.Size = New System.Drawing.Size(308, 55)
        Me.fraOpt.TabIndex = 1
        Me.fraOpt.Text = "Extent Values are by"
        '
        'optPer
        '
        Me.optPer.Location = New System.Drawing.Point(193, 21)
        Me.optPer.Name = "optPer"
        Me.optPer.Size = New System.Drawing.Size(76, 18)
        Me.optPer.TabIndex = 3
        Me.optPer.TabStop = False
        Me.optPer.Text = "Percentage"
        '
        'optHect
        '
        Me.optHect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optHect.Location = New System.Drawing.Point(41, 21)
        Me.optHect.Name = "optHect"
        Me.optHect.Size = New System.Drawing.Size(111, 18)
        Me.optHect.TabIndex = 2
        Me.optHect.TabStop = False
        Me.optHect.Text = "Hectares and Ares"
        Me.optHect.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkDel
        '
        Me.chkDel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDel.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDel.Location = New System.Drawing.Point(12, 12)
        Me.chkDel.Name = "chkDel"
        Me.chkDel.Size = New System.Drawing.Size(457, 20)
        Me.chkDel.TabIndex = 0
        Me.chkDel.Text = "Bju;t[ bra;ag;gl;l ru;Bt vz;fspy; ve;j gapu; gjpita[k; ePf;f Btz;lhk;"
        Me.chkDel.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'grdCrops
        '
        Me.grdCrops.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCrops.Location = New System.Drawing.Point(0, 106)
        '
        'grdCrops
        '
        Me.grdCrops.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdCrops.MasterTemplate.AllowDragToGroup = False
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.HeaderText = "Bogam"
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn1.Name = "colBogam"
        GridViewDecimalColumn1.VisibleInColumnChooser = False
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
        Me.grdCrops.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdCrops.Name = "grdCrops"
        Me.grdCrops.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToLastAddedRow
        Me.grdCrops.ShowGroupPanel = False
        Me.grdCrops.Size = New System.Drawing.Size(509, 267)
        Me.grdCrops.TabIndex = 5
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
        Me.txtBogam.Location = New System.Drawing.Point(408, 66)
        Me.txtBogam.MaxValue = 2
        Me.txtBogam.MinValue = 0
        Me.txtBogam.Name = "txtBogam"
        Me.txtBogam.ShowUpDown = True
        Me.txtBogam.Size = New System.Drawing.Size(47, 22)
        Me.txtBogam.TabIndex = 4
        Me.txtBogam.Value = 1
        '
        'lblBogam
        '
        Me.lblBogam.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBogam.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBogam.Location = New System.Drawing.Point(349, 68)
        Me.lblBogam.Name = "lblBogam"
        Me.lblBogam.Size = New System.Drawing.Size(53, 23)
        Me.lblBogam.TabIndex = 188
        Me.lblBogam.Text = "Bghfk;"
        '
        'frm1AMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 421)
        Me.Controls.Add(Me.txtBogam)
        Me.Controls.Add(Me.lblBogam)
        Me.Controls.Add(Me.chkDel)
        Me.Controls.Add(Me.grdCrops)
        Me.Controls.Add(Me.fraOpt)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm1AMult"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multiple Crops Entry for Multiple Survey Nos"
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.fraOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOpt.ResumeLayout(False)
        Me.fraOpt.PerformLayout()
        CType(Me.optPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBogam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnExit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents fraOpt As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents optPer As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optHect As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents chkDel As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents grdCrops As Telerik.WinControls.UI.RadGridView
    Private WithEvents txtBogam As DevComponents.Editors.IntegerInput
    Private WithEvents lblBogam As DevComponents.DotNetBar.LabelX
End Class
