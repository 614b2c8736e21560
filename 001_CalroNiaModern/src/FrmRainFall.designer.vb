<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRainFall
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRainFall))
        Me.btnDesc = New DevComponents.DotNetBar.ButtonX()
        Me.txtDesc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblDesc = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.btnRemKeys = New DevComponents.DotNetBar.ButtonX()
        Me.txtRem = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.dtMonth = New Telerik.WinControls.UI.RadCalendar()
        Me.panelBottom = New System.Windows.Forms.Panel()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        CType(Me.dtMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelBottom.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDesc
        '
        Me.btnDesc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDesc.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnDesc.Image = CType(resources.GetObject("btnDesc.Image"), System.Drawing.Image)
        Me.btnDesc.Location = New System.Drawing.Point(576, 12)
        Me.btnDesc.Name = "btnDesc"
        Me.btnDesc.Size = New System.Drawing.Size(22, 25)
        Me.btnDesc.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDesc.TabIndex = 4
        Me.btnDesc.TabStop = False
        Me.btnDesc.Tooltip = "Tamil KeyBoard"
        '
        'txtDesc
        '
        '
        '
        '
        Me.txtDesc.Border.Class = "TextBoxBorder"
        Me.txtDesc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDesc.FocusHighlightEnabled = True
        Me.txtDesc.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.Location = New System.Drawing.Point(260, 41)
        Me.txtDesc.MaxLength = 250
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(338, 276)
        Me.txtDesc.TabIndex = 3
        '
        'lblDesc
        '
        '
        '
        '
        Me.lblDesc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDesc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(260, 12)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(198, 23)
        Me.lblDesc.TabIndex = 189
        Me.lblDesc.Text = "Enter Description"
        '
        'LabelX12
        '
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX12.Location = New System.Drawing.Point(12, 12)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(198, 23)
        Me.LabelX12.TabIndex = 188
        Me.LabelX12.Text = "Select RainFall Date"
        '
        'btnRemKeys
        '
        Me.btnRemKeys.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRemKeys.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnRemKeys.Image = CType(resources.GetObject("btnRemKeys.Image"), System.Drawing.Image)
        Me.btnRemKeys.Location = New System.Drawing.Point(216, 292)
        Me.btnRemKeys.Name = "btnRemKeys"
        Me.btnRemKeys.Size = New System.Drawing.Size(22, 25)
        Me.btnRemKeys.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRemKeys.TabIndex = 2
        Me.btnRemKeys.TabStop = False
        Me.btnRemKeys.Tooltip = "Tamil KeyBoard"
        '
        'txtRem
        '
        '
        '
        '
        Me.txtRem.Border.Class = "TextBoxBorder"
        Me.txtRem.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRem.FocusHighlightEnabled = True
        Me.txtRem.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRem.Location = New System.Drawing.Point(12, 291)
        Me.txtRem.MaxLength = 30
        Me.txtRem.Name = "txtRem"
        Me.txtRem.Size = New System.Drawing.Size(198, 26)
        Me.txtRem.TabIndex = 1
        '
        'LabelX11
        '
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.Location = New System.Drawing.Point(12, 262)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(198, 23)
        Me.LabelX11.TabIndex = 185
        Me.LabelX11.Text = "Enter Rainfall Details"
        '
        'dtMonth
        '
        Me.dtMonth.Location = New System.Drawing.Point(12, 41)
        Me.dtMonth.Name = "dtMonth"
        Me.dtMonth.Size = New System.Drawing.Size(226, 205)
        Me.dtMonth.TabIndex = 0
        '
        'panelBottom
        '
        Me.panelBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.panelBottom.Controls.Add(Me.cmdExit)
        Me.panelBottom.Controls.Add(Me.cmdSave)
        Me.panelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelBottom.Location = New System.Drawing.Point(0, 360)
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.Size = New System.Drawing.Size(610, 45)
        Me.panelBottom.TabIndex = 5
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(485, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(93, 27)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "btspBaW"
        Me.cmdExit.Tooltip = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdSave.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(371, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "gjpt[ bra;"
        Me.cmdSave.Tooltip = "Save"
        '
        'FrmRainFall
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(610, 405)
        Me.Controls.Add(Me.panelBottom)
        Me.Controls.Add(Me.btnDesc)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.btnRemKeys)
        Me.Controls.Add(Me.txtRem)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.dtMonth)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRainFall"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RainFall"
        CType(Me.dtMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelBottom.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDesc As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtDesc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblDesc As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnRemKeys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtRem As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtMonth As Telerik.WinControls.UI.RadCalendar
    Friend WithEvents panelBottom As Panel
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
End Class
