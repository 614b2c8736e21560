<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.lblVer = New DevComponents.DotNetBar.LabelX()
        Me.lblWeb = New DevComponents.DotNetBar.LabelX()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblVill = New System.Windows.Forms.Label()
        Me.mainPanel = New System.Windows.Forms.Panel()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgCompLogo = New System.Windows.Forms.PictureBox()
        Me.lblFasli = New System.Windows.Forms.Label()
        Me.lblCopy = New System.Windows.Forms.Label()
        Me.imgModel = New System.Windows.Forms.PictureBox()
        Me.pnlTop.SuspendLayout()
        Me.mainPanel.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCompLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVer
        '
        Me.lblVer.AutoSize = True
        Me.lblVer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblVer.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.LavenderBlush
        Me.lblVer.Location = New System.Drawing.Point(16, 1)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(82, 36)
        Me.lblVer.TabIndex = 141
        Me.lblVer.Text = "Ver-{0}"
        '
        'lblWeb
        '
        Me.lblWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWeb.AutoSize = True
        Me.lblWeb.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWeb.Font = New System.Drawing.Font("Verdana", 14.5!, System.Drawing.FontStyle.Underline)
        Me.lblWeb.ForeColor = System.Drawing.Color.LavenderBlush
        Me.lblWeb.Location = New System.Drawing.Point(1102, 6)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(199, 28)
        Me.lblWeb.TabIndex = 164
        Me.lblWeb.Text = "www.appvendor.example"
        Me.lblWeb.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'lblTrial
        '
        Me.lblTrial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Yellow
        Me.lblTrial.Location = New System.Drawing.Point(1024, 3)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(277, 28)
        Me.lblTrial.TabIndex = 162
        Me.lblTrial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrial.UseWaitCursor = True
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.lblVill)
        Me.pnlTop.Controls.Add(Me.lblVer)
        Me.pnlTop.Controls.Add(Me.lblWeb)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(9, 9)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1314, 40)
        Me.pnlTop.TabIndex = 138
        '
        'lblVill
        '
        Me.lblVill.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVill.BackColor = System.Drawing.Color.Transparent
        Me.lblVill.Font = New System.Drawing.Font("Diamond", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblVill.Location = New System.Drawing.Point(230, 15)
        Me.lblVill.Name = "lblVill"
        Me.lblVill.Size = New System.Drawing.Size(783, 22)
        Me.lblVill.TabIndex = 163
        Me.lblVill.Text = "60.fhl;gho"
        Me.lblVill.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVill.Visible = False
        '
        'mainPanel
        '
        Me.mainPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.mainPanel.Controls.Add(Me.imgLogo)
        Me.mainPanel.Controls.Add(Me.imgCompLogo)
        Me.mainPanel.Controls.Add(Me.lblTrial)
        Me.mainPanel.Controls.Add(Me.lblFasli)
        Me.mainPanel.Controls.Add(Me.lblCopy)
        Me.mainPanel.Controls.Add(Me.imgModel)
        Me.mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainPanel.Location = New System.Drawing.Point(9, 49)
        Me.mainPanel.Name = "mainPanel"
        Me.mainPanel.Size = New System.Drawing.Size(1314, 880)
        Me.mainPanel.TabIndex = 139
        '
        'imgLogo
        '
        Me.imgLogo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(574, 578)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(291, 84)
        Me.imgLogo.TabIndex = 179
        Me.imgLogo.TabStop = False
        '
        'imgCompLogo
        '
        Me.imgCompLogo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgCompLogo.BackgroundImage = CType(resources.GetObject("imgCompLogo.BackgroundImage"), System.Drawing.Image)
        Me.imgCompLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgCompLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgCompLogo.Location = New System.Drawing.Point(433, 578)
        Me.imgCompLogo.Name = "imgCompLogo"
        Me.imgCompLogo.Size = New System.Drawing.Size(135, 49)
        Me.imgCompLogo.TabIndex = 177
        Me.imgCompLogo.TabStop = False
        '
        'lblFasli
        '
        Me.lblFasli.AutoSize = True
        Me.lblFasli.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFasli.ForeColor = System.Drawing.Color.Yellow
        Me.lblFasli.Location = New System.Drawing.Point(12, 3)
        Me.lblFasli.Name = "lblFasli"
        Me.lblFasli.Size = New System.Drawing.Size(110, 23)
        Me.lblFasli.TabIndex = 167
        Me.lblFasli.Text = "Fasli - {0}"
        Me.lblFasli.UseWaitCursor = True
        '
        'lblCopy
        '
        Me.lblCopy.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblCopy.AutoSize = True
        Me.lblCopy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopy.ForeColor = System.Drawing.Color.White
        Me.lblCopy.Location = New System.Drawing.Point(479, 839)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(332, 16)
        Me.lblCopy.TabIndex = 146
        Me.lblCopy.Text = "© {0}, Sample Software Co. All Rights Reserved."
        Me.lblCopy.UseWaitCursor = True
        '
        'imgModel
        '
        Me.imgModel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgModel.BackColor = System.Drawing.Color.Transparent
        Me.imgModel.BackgroundImage = CType(resources.GetObject("imgModel.BackgroundImage"), System.Drawing.Image)
        Me.imgModel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgModel.Location = New System.Drawing.Point(374, 184)
        Me.imgModel.Name = "imgModel"
        Me.imgModel.Size = New System.Drawing.Size(543, 388)
        Me.imgModel.TabIndex = 0
        Me.imgModel.TabStop = False
        '
        'frmWelcome
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1332, 938)
        Me.ControlBox = False
        Me.Controls.Add(Me.mainPanel)
        Me.Controls.Add(Me.pnlTop)
        Me.EnableAnalytics = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWelcome"
        Me.Opacity = 0.2R
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmWelcome"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.mainPanel.ResumeLayout(False)
        Me.mainPanel.PerformLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCompLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVer As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents lblWeb As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents mainPanel As System.Windows.Forms.Panel
    Friend WithEvents lblFasli As System.Windows.Forms.Label
    Friend WithEvents lblVill As System.Windows.Forms.Label
    Friend WithEvents lblCopy As System.Windows.Forms.Label
    Friend WithEvents imgModel As System.Windows.Forms.PictureBox
    Friend WithEvents imgCompLogo As PictureBox
    Friend WithEvents imgLogo As PictureBox
End Class
