<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMultiBMemo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMultiBMemo))
        Me.txtFileNo = New DevComponents.Editors.IntegerInput()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtSFNo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtEncNos = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.txtEncNos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFileNo
        '
        Me.txtFileNo.AllowEmptyState = False
        '
        '
        '
        Me.txtFileNo.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtFileNo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFileNo.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtFileNo.FocusHighlightEnabled = True
        Me.txtFileNo.Location = New System.Drawing.Point(253, 167)
        Me.txtFileNo.MaxValue = 200
        Me.txtFileNo.MinValue = 1
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.ShowUpDown = True
        Me.txtFileNo.Size = New System.Drawing.Size(89, 22)
        Me.txtFileNo.TabIndex = 0
        Me.txtFileNo.Value = 1
        '
        'LabelX5
        '
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.Location = New System.Drawing.Point(42, 166)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(87, 23)
        Me.LabelX5.TabIndex = 144
        Me.LabelX5.Text = "Bfhg;g[ vz;"
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdCancel)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 210)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(456, 49)
        Me.pnlBottom.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(341, 10)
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
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Diamond", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(233, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(93, 27)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "gjpt[ bra;"
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(42, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(104, 23)
        Me.LabelX2.TabIndex = 178
        Me.LabelX2.Text = "ru;Bt vz;fs;"
        '
        'txtSFNo
        '
        '
        '
        '
        Me.txtSFNo.Border.Class = "TextBoxBorder"
        Me.txtSFNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSFNo.FocusHighlightEnabled = True
        Me.txtSFNo.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSFNo.Location = New System.Drawing.Point(149, 14)
        Me.txtSFNo.Multiline = True
        Me.txtSFNo.Name = "txtSFNo"
        Me.txtSFNo.ReadOnly = True
        Me.txtSFNo.Size = New System.Drawing.Size(285, 107)
        Me.txtSFNo.TabIndex = 4
        Me.txtSFNo.TabStop = False
        '
        'txtEncNos
        '
        Me.txtEncNos.AllowEmptyState = False
        '
        '
        '
        Me.txtEncNos.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtEncNos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEncNos.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtEncNos.FocusHighlightEnabled = True
        Me.txtEncNos.IsInputReadOnly = True
        Me.txtEncNos.Location = New System.Drawing.Point(253, 138)
        Me.txtEncNos.MaxValue = 500
        Me.txtEncNos.MinValue = 0
        Me.txtEncNos.Name = "txtEncNos"
        Me.txtEncNos.Size = New System.Drawing.Size(89, 22)
        Me.txtEncNos.TabIndex = 5
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(42, 137)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(205, 23)
        Me.LabelX3.TabIndex = 181
        Me.LabelX3.Text = "Mf;ukzjhuh;fs; vz;zpf;if"
        '
        'FrmMultiBMemo
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(456, 259)
        Me.Controls.Add(Me.txtEncNos)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtSFNo)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.txtFileNo)
        Me.Controls.Add(Me.LabelX5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMultiBMemo"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "B-Memo Multi Edit"
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.txtEncNos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFileNo As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSFNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtEncNos As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
End Class
