<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdangalExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdangalExport))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.radC = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.chkManavari = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkMobile = New Telerik.WinControls.UI.RadCheckBox()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtNanchai = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPunchai = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkNanchai = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPorom = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkPunchai = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtX = New DevComponents.Editors.IntegerInput()
        Me.txtY = New DevComponents.Editors.IntegerInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.pnlTop.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.radC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.radC.PanelContainer.SuspendLayout()
        Me.radC.SuspendLayout()
        CType(Me.chkManavari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNanchai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPorom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPunchai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(430, 36)
        Me.pnlTop.TabIndex = 13
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Diamond", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(367, 19)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "mlA;fy; Bfhg;g[ gjptpLk; Kiwia Bjh;e;bjLf;ft[k;"
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.lblTrial)
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdOK)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 476)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(430, 48)
        Me.pnlBottom.TabIndex = 10
        '
        'lblTrial
        '
        Me.lblTrial.AutoSize = True
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Yellow
        Me.lblTrial.Location = New System.Drawing.Point(12, 12)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(131, 23)
        Me.lblTrial.TabIndex = 162
        Me.lblTrial.Text = "Trial Version"
        Me.lblTrial.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTrial.UseWaitCursor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(328, 12)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 27)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "btspBaW"
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdOK.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(220, 12)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(93, 27)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "rup"
        '
        'radC
        '
        Me.radC.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radC.HeaderText = "mlA;fy;"
        Me.radC.Location = New System.Drawing.Point(29, 95)
        Me.radC.Name = "radC"
        '
        'radC.PanelContainer
        '
        Me.radC.PanelContainer.Controls.Add(Me.chkManavari)
        Me.radC.PanelContainer.Controls.Add(Me.chkMobile)
        Me.radC.PanelContainer.Controls.Add(Me.LabelX1)
        Me.radC.PanelContainer.Controls.Add(Me.LabelX5)
        Me.radC.PanelContainer.Controls.Add(Me.txtNanchai)
        Me.radC.PanelContainer.Controls.Add(Me.txtPunchai)
        Me.radC.PanelContainer.Controls.Add(Me.chkNanchai)
        Me.radC.PanelContainer.Controls.Add(Me.chkPorom)
        Me.radC.PanelContainer.Controls.Add(Me.chkPunchai)
        Me.radC.PanelContainer.Size = New System.Drawing.Size(375, 299)
        Me.radC.Size = New System.Drawing.Size(377, 328)
        Me.radC.TabIndex = 0
        '
        'chkManavari
        '
        Me.chkManavari.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkManavari.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkManavari.Location = New System.Drawing.Point(40, 118)
        Me.chkManavari.Name = "chkManavari"
        Me.chkManavari.Size = New System.Drawing.Size(333, 22)
        Me.chkManavari.TabIndex = 2
        Me.chkManavari.Text = "g[d;ir khdhthup jdpahf gpupj;J tu Btz;Lk;"
        Me.chkManavari.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkMobile
        '
        Me.chkMobile.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMobile.Location = New System.Drawing.Point(22, 239)
        Me.chkMobile.Name = "chkMobile"
        Me.chkMobile.Size = New System.Drawing.Size(227, 22)
        Me.chkMobile.TabIndex = 6
        Me.chkMobile.Text = "ifg;Bgrp bjhFg;gpw;fhf kl;Lk;"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(97, 32)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(183, 18)
        Me.LabelX1.TabIndex = 147
        Me.LabelX1.Text = "(1-200, 201-300, 301-500)"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.Location = New System.Drawing.Point(22, 15)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(337, 18)
        Me.LabelX5.TabIndex = 146
        Me.LabelX5.Text = "For Multiple Volumes specify Survey Nos as follows"
        '
        'txtNanchai
        '
        Me.txtNanchai.Border.Class = "TextBoxBorder"
        Me.txtNanchai.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNanchai.Enabled = False
        Me.txtNanchai.FocusHighlightEnabled = True
        Me.txtNanchai.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNanchai.Location = New System.Drawing.Point(137, 160)
        Me.txtNanchai.MaxLength = 250
        Me.txtNanchai.Name = "txtNanchai"
        Me.txtNanchai.Size = New System.Drawing.Size(212, 23)
        Me.txtNanchai.TabIndex = 4
        '
        'txtPunchai
        '
        Me.txtPunchai.Border.Class = "TextBoxBorder"
        Me.txtPunchai.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPunchai.Enabled = False
        Me.txtPunchai.FocusHighlightEnabled = True
        Me.txtPunchai.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPunchai.Location = New System.Drawing.Point(137, 86)
        Me.txtPunchai.MaxLength = 250
        Me.txtPunchai.Name = "txtPunchai"
        Me.txtPunchai.Size = New System.Drawing.Size(212, 23)
        Me.txtPunchai.TabIndex = 2
        '
        'chkNanchai
        '
        Me.chkNanchai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNanchai.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNanchai.Location = New System.Drawing.Point(22, 160)
        Me.chkNanchai.Name = "chkNanchai"
        Me.chkNanchai.Size = New System.Drawing.Size(62, 22)
        Me.chkNanchai.TabIndex = 3
        Me.chkNanchai.Text = "ed;ir"
        Me.chkNanchai.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPorom
        '
        Me.chkPorom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorom.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorom.Location = New System.Drawing.Point(22, 188)
        Me.chkPorom.Name = "chkPorom"
        Me.chkPorom.Size = New System.Drawing.Size(102, 22)
        Me.chkPorom.TabIndex = 5
        Me.chkPorom.Text = "g[wk;Bghf;F "
        Me.chkPorom.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'chkPunchai
        '
        Me.chkPunchai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPunchai.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPunchai.Location = New System.Drawing.Point(22, 90)
        Me.chkPunchai.Name = "chkPunchai"
        Me.chkPunchai.Size = New System.Drawing.Size(64, 22)
        Me.chkPunchai.TabIndex = 1
        Me.chkPunchai.Text = "g[d;ir"
        Me.chkPunchai.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblInfo.Location = New System.Drawing.Point(25, 57)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(336, 19)
        Me.lblInfo.TabIndex = 156
        Me.lblInfo.Tag = "1"
        Me.lblInfo.Text = "ed;ir, g[d;ir, g[wk;Bghf;F mlA;fy; xBu bjhFg;g["
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.Location = New System.Drawing.Point(32, 429)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(171, 35)
        Me.LabelX11.TabIndex = 157
        Me.LabelX11.Text = "gf;fk; vz; miktplk;"
        Me.LabelX11.WordWrap = True
        '
        'txtX
        '
        Me.txtX.AllowEmptyState = False
        Me.txtX.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtX.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtX.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtX.FocusHighlightEnabled = True
        Me.txtX.Increment = 5
        Me.txtX.Location = New System.Drawing.Point(246, 437)
        Me.txtX.MaxValue = 2000
        Me.txtX.MinValue = 15
        Me.txtX.Name = "txtX"
        Me.txtX.ShowUpDown = True
        Me.txtX.Size = New System.Drawing.Size(64, 22)
        Me.txtX.TabIndex = 7
        Me.txtX.Value = 530
        '
        'txtY
        '
        Me.txtY.AllowEmptyState = False
        Me.txtY.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtY.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtY.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtY.FocusHighlightEnabled = True
        Me.txtY.Increment = 5
        Me.txtY.Location = New System.Drawing.Point(345, 437)
        Me.txtY.MaxValue = 2000
        Me.txtY.MinValue = 15
        Me.txtY.Name = "txtY"
        Me.txtY.ShowUpDown = True
        Me.txtY.Size = New System.Drawing.Size(60, 22)
        Me.txtY.TabIndex = 8
        Me.txtY.Value = 800
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(232, 437)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(111, 18)
        Me.LabelX2.TabIndex = 160
        Me.LabelX2.Text = "X                    Y"
        '
        'FrmAdangalExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 524)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.radC)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.LabelX2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdangalExport"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Adangal Export Options"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.radC.PanelContainer.ResumeLayout(False)
        Me.radC.PanelContainer.PerformLayout()
        CType(Me.radC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.radC.ResumeLayout(False)
        CType(Me.chkManavari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNanchai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPorom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPunchai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents radC As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chkPunchai As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkPorom As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkNanchai As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtNanchai As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPunchai As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkMobile As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtX As DevComponents.Editors.IntegerInput
    Friend WithEvents txtY As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents chkManavari As Telerik.WinControls.UI.RadCheckBox
End Class
