<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmChittaDet
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.btnAgri = New Telerik.WinControls.UI.RadButton()
        Me.btnEdit = New Telerik.WinControls.UI.RadButton()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.chkTicked = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkNatham = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdChitta = New Telerik.WinControls.UI.RadGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop.SuspendLayout()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAgri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTicked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNatham, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.btnExport)
        Me.pnlTop.Controls.Add(Me.btnAgri)
        Me.pnlTop.Controls.Add(Me.btnEdit)
        Me.pnlTop.Controls.Add(Me.btnRefresh)
        Me.pnlTop.Controls.Add(Me.chkTicked)
        Me.pnlTop.Controls.Add(Me.chkNatham)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(880, 34)
        Me.pnlTop.TabIndex = 0
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(792, 4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(80, 26)
        Me.btnExport.TabIndex = 6
        Me.btnExport.TabStop = False
        Me.btnExport.Text = "Export"
        Me.ToolTip1.SetToolTip(Me.btnExport, "Chitta PDF of the chosen Pattas")
        '
        'btnAgri
        '
        Me.btnAgri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgri.Location = New System.Drawing.Point(696, 4)
        Me.btnAgri.Name = "btnAgri"
        Me.btnAgri.Size = New System.Drawing.Size(90, 26)
        Me.btnAgri.TabIndex = 5
        Me.btnAgri.TabStop = False
        Me.btnAgri.Text = "Agri Census"
        Me.ToolTip1.SetToolTip(Me.btnAgri, "Agri Census details of the ticked Pattas")
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(630, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(60, 26)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.TabStop = False
        Me.btnEdit.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.btnEdit, "Chitta of the current Patta")
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(554, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(70, 26)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh"
        '
        'chkTicked
        '
        Me.chkTicked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTicked.BackColor = System.Drawing.Color.Transparent
        Me.chkTicked.Checked = True
        Me.chkTicked.ForeColor = System.Drawing.Color.White
        Me.chkTicked.Location = New System.Drawing.Point(440, 8)
        Me.chkTicked.Name = "chkTicked"
        Me.chkTicked.Size = New System.Drawing.Size(105, 18)
        Me.chkTicked.TabIndex = 2
        Me.chkTicked.Text = "Ticked Pattas"
        Me.ToolTip1.SetToolTip(Me.chkTicked, "Export the ticked Pattas; clear it to export the selected rows")
        '
        'chkNatham
        '
        Me.chkNatham.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNatham.BackColor = System.Drawing.Color.Transparent
        Me.chkNatham.ForeColor = System.Drawing.Color.White
        Me.chkNatham.Location = New System.Drawing.Point(360, 8)
        Me.chkNatham.Name = "chkNatham"
        Me.chkNatham.Size = New System.Drawing.Size(75, 18)
        Me.chkNatham.TabIndex = 1
        Me.chkNatham.Text = "Natham"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(14, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(120, 19)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "10(1) - rpl;lh"
        '
        'grdChitta
        '
        Me.grdChitta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdChitta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdChitta.Location = New System.Drawing.Point(0, 34)
        '
        '
        '
        Me.grdChitta.MasterTemplate.AllowAddNewRow = False
        Me.grdChitta.MasterTemplate.AllowDeleteRow = False
        Me.grdChitta.MasterTemplate.AllowDragToGroup = False
        GridViewCheckBoxColumn1.EnableHeaderCheckBox = True
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "select"
        GridViewCheckBoxColumn1.Width = 30
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.HeaderText = "gl;lh vz;"
        GridViewDecimalColumn1.Name = "Patta_No"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.Width = 80
        GridViewTextBoxColumn1.HeaderText = "PattaNo"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "PattaNo"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn2.HeaderText = "gl;lhjhuu; bgau;"
        GridViewTextBoxColumn2.Name = "OwnerNames"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 420
        GridViewTextBoxColumn3.HeaderText = "Gender"
        GridViewTextBoxColumn3.Name = "Gender"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 90
        GridViewDecimalColumn2.DecimalPlaces = 2
        GridViewDecimalColumn2.FormatString = "{0:N2}"
        GridViewDecimalColumn2.HeaderText = "gug;g["
        GridViewDecimalColumn2.Name = "Tot_Ext"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.Width = 90
        Me.grdChitta.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewDecimalColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDecimalColumn2})
        Me.grdChitta.MasterTemplate.EnableAlternatingRowColor = True
        Me.grdChitta.MasterTemplate.MultiSelect = True
        Me.grdChitta.MasterTemplate.ShowFilteringRow = False
        Me.grdChitta.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.grdChitta.Name = "grdChitta"
        Me.grdChitta.ShowGroupPanel = False
        Me.grdChitta.Size = New System.Drawing.Size(880, 418)
        Me.grdChitta.TabIndex = 1
        '
        'FrmChittaDet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(880, 452)
        Me.Controls.Add(Me.grdChitta)
        Me.Controls.Add(Me.pnlTop)
        Me.MaximizeBox = False
        Me.Name = "FrmChittaDet"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.Text = "Chitta - Account 10(1)"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAgri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTicked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNatham, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdChitta.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdChitta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents chkNatham As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkTicked As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnEdit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAgri As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents grdChitta As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ToolTip1 As ToolTip
End Class
