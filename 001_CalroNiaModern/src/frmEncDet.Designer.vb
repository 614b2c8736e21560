<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncDet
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
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncDet))
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.Page1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.chkCrop = New Telerik.WinControls.UI.RadCheckBox()
        Me.grdCrops = New Telerik.WinControls.UI.RadGridView()
        Me.Page2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.chkStruct = New Telerik.WinControls.UI.RadCheckBox()
        Me.grdEnc = New Telerik.WinControls.UI.RadGridView()
        Me.pnlBottom.SuspendLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        Me.Page1.SuspendLayout()
        CType(Me.chkCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page2.SuspendLayout()
        CType(Me.chkStruct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEnc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEnc.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdOK)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 438)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(508, 49)
        Me.pnlBottom.TabIndex = 5
        Me.pnlBottom.TabStop = True
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(403, 13)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOK.Location = New System.Drawing.Point(295, 13)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(93, 27)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "rup"
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.RadPageView1)
        Me.RadPanel2.Location = New System.Drawing.Point(0, 12)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(508, 421)
        Me.RadPanel2.TabIndex = 0
        '
        'RadPageView1
        '
        Me.RadPageView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPageView1.Controls.Add(Me.Page1)
        Me.RadPageView1.Controls.Add(Me.Page2)
        Me.RadPageView1.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPageView1.Location = New System.Drawing.Point(3, 3)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.Page1
        Me.RadPageView1.Size = New System.Drawing.Size(493, 416)
        Me.RadPageView1.TabIndex = 0
        CType(Me.RadPageView1.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        '
        'Page1
        '
        Me.Page1.Controls.Add(Me.chkCrop)
        Me.Page1.Controls.Add(Me.grdCrops)
        Me.Page1.ItemSize = New System.Drawing.SizeF(58.0!, 30.0!)
        Me.Page1.Location = New System.Drawing.Point(10, 39)
        Me.Page1.Name = "Page1"
        Me.Page1.Size = New System.Drawing.Size(472, 366)
        Me.Page1.Text = "rhFgo"
        '
        'chkCrop
        '
        Me.chkCrop.Location = New System.Drawing.Point(3, 342)
        Me.chkCrop.Name = "chkCrop"
        Me.chkCrop.Size = New System.Drawing.Size(422, 18)
        Me.chkCrop.TabIndex = 10
        Me.chkCrop.Text = "Update the above Crop Encroachment for all Encroachers of this Particular SF.No"
        '
        'grdCrops
        '
        Me.grdCrops.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCrops.Location = New System.Drawing.Point(3, 3)
        '
        '
        '
        Me.grdCrops.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdCrops.MasterTemplate.AllowAddNewRow = False
        Me.grdCrops.MasterTemplate.AllowDragToGroup = False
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
        GridViewDecimalColumn2.Width = 70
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
        GridViewDecimalColumn4.Width = 70
        Me.grdCrops.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewComboBoxColumn1, GridViewComboBoxColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4})
        Me.grdCrops.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdCrops.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdCrops.MasterTemplate.ShowFilteringRow = False
        Me.grdCrops.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdCrops.Name = "grdCrops"
        Me.grdCrops.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToLastAddedRow
        Me.grdCrops.ShowGroupPanel = False
        Me.grdCrops.Size = New System.Drawing.Size(469, 333)
        Me.grdCrops.TabIndex = 1
        '
        'Page2
        '
        Me.Page2.Controls.Add(Me.chkStruct)
        Me.Page2.Controls.Add(Me.grdEnc)
        Me.Page2.ItemSize = New System.Drawing.SizeF(120.0!, 30.0!)
        Me.Page2.Location = New System.Drawing.Point(10, 39)
        Me.Page2.Name = "Page2"
        Me.Page2.Size = New System.Drawing.Size(472, 366)
        Me.Page2.Text = "nju Mf;ukzk;"
        '
        'chkStruct
        '
        Me.chkStruct.Location = New System.Drawing.Point(3, 341)
        Me.chkStruct.Name = "chkStruct"
        Me.chkStruct.Size = New System.Drawing.Size(444, 18)
        Me.chkStruct.TabIndex = 11
        Me.chkStruct.Text = "Update the above Structure Encroachment for all Encroachers of this Particular SF." &
    "No"
        '
        'grdEnc
        '
        Me.grdEnc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEnc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdEnc.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.grdEnc.MasterTemplate.AddNewRowPosition = Telerik.WinControls.UI.SystemRowPosition.Bottom
        Me.grdEnc.MasterTemplate.AllowAddNewRow = False
        Me.grdEnc.MasterTemplate.AllowDragToGroup = False
        GridViewComboBoxColumn3.HeaderText = "Structure"
        GridViewComboBoxColumn3.Name = "colStruct"
        GridViewComboBoxColumn3.Width = 250
        GridViewDecimalColumn5.DecimalPlaces = 3
        GridViewDecimalColumn5.FormatString = "{0:N3}"
        GridViewDecimalColumn5.HeaderText = "Ares"
        GridViewDecimalColumn5.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn5.Name = "colAres"
        GridViewDecimalColumn5.ShowUpDownButtons = False
        GridViewDecimalColumn5.Width = 100
        Me.grdEnc.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewComboBoxColumn3, GridViewDecimalColumn5})
        Me.grdEnc.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdEnc.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        Me.grdEnc.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.grdEnc.Name = "grdEnc"
        Me.grdEnc.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
        Me.grdEnc.ShowGroupPanel = False
        Me.grdEnc.Size = New System.Drawing.Size(467, 335)
        Me.grdEnc.TabIndex = 2
        '
        'frmEncDet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(508, 487)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEncDet"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mf;ukzjhuh; tptuk;"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        Me.Page1.ResumeLayout(False)
        Me.Page1.PerformLayout()
        CType(Me.chkCrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrops.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCrops, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page2.ResumeLayout(False)
        Me.Page2.PerformLayout()
        CType(Me.chkStruct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEnc.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEnc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlBottom As Panel
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents Page1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents Page2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents grdEnc As Telerik.WinControls.UI.RadGridView
    Friend WithEvents grdCrops As Telerik.WinControls.UI.RadGridView
    Friend WithEvents chkCrop As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkStruct As Telerik.WinControls.UI.RadCheckBox
End Class
