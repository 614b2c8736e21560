<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.tabAReg = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabChitta = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabAdangal = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblCopy = New System.Windows.Forms.Label()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblFasli = New System.Windows.Forms.Label()
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.btnOK = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtPass = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtUser = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgCompLogo = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgModel = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlLogin.SuspendLayout()
        CType(Me.btnOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCompLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAReg
        '
        Me.tabAReg.GlobalItem = False
        Me.tabAReg.Name = "tabAReg"
        Me.tabAReg.TabFont = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAReg.Text = "'m'-gjpBtL"
        '
        'tabChitta
        '
        Me.tabChitta.GlobalItem = False
        Me.tabChitta.Name = "tabChitta"
        Me.tabChitta.TabFont = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabChitta.Text = "rpl;lh"
        '
        'tabAdangal
        '
        Me.tabAdangal.GlobalItem = False
        Me.tabAdangal.Name = "tabAdangal"
        Me.tabAdangal.TabFont = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAdangal.Text = "mlA;fy;"
        '
        'lblCopy
        '
        Me.lblCopy.BackColor = System.Drawing.Color.Transparent
        Me.lblCopy.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCopy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopy.ForeColor = System.Drawing.Color.White
        Me.lblCopy.Location = New System.Drawing.Point(0, 549)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(510, 39)
        Me.lblCopy.TabIndex = 140
        Me.lblCopy.Text = "© {0}, quaroLia Technologies. All Rights Reserved."
        Me.lblCopy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVer
        '
        Me.lblVer.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblVer.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Location = New System.Drawing.Point(197, 33)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(294, 25)
        Me.lblVer.TabIndex = 142
        Me.lblVer.Text = "Ver-{0}"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'lblFasli
        '
        Me.lblFasli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFasli.AutoSize = True
        Me.lblFasli.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFasli.ForeColor = System.Drawing.Color.Yellow
        Me.lblFasli.Location = New System.Drawing.Point(260, 175)
        Me.lblFasli.Name = "lblFasli"
        Me.lblFasli.Size = New System.Drawing.Size(77, 23)
        Me.lblFasli.TabIndex = 168
        Me.lblFasli.Text = "F-1434"
        '
        'pnlLogin
        '
        Me.pnlLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnlLogin.Controls.Add(Me.btnOK)
        Me.pnlLogin.Controls.Add(Me.btnCancel)
        Me.pnlLogin.Controls.Add(Me.label1)
        Me.pnlLogin.Controls.Add(Me.txtPass)
        Me.pnlLogin.Controls.Add(Me.txtUser)
        Me.pnlLogin.Controls.Add(Me.lblPass)
        Me.pnlLogin.Controls.Add(Me.lblUser)
        Me.pnlLogin.Location = New System.Drawing.Point(26, 216)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(477, 304)
        Me.pnlLogin.TabIndex = 175
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(133, 234)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 33)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&Login"
        Me.btnOK.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(294, 234)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 33)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Century Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(219, 35)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(92, 36)
        Me.label1.TabIndex = 25
        Me.label1.Text = "Login"
        '
        'txtPass
        '
        Me.txtPass.Border.Class = "TextBoxBorder"
        Me.txtPass.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPass.FocusHighlightEnabled = True
        Me.txtPass.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass.Location = New System.Drawing.Point(135, 169)
        Me.txtPass.MaxLength = 250
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(267, 23)
        Me.txtPass.TabIndex = 1
        '
        'txtUser
        '
        Me.txtUser.Border.Class = "TextBoxBorder"
        Me.txtUser.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUser.FocusHighlightEnabled = True
        Me.txtUser.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(135, 121)
        Me.txtUser.MaxLength = 250
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(267, 23)
        Me.txtUser.TabIndex = 0
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Font = New System.Drawing.Font("Verdana", 9.25!)
        Me.lblPass.ForeColor = System.Drawing.Color.White
        Me.lblPass.Location = New System.Drawing.Point(24, 172)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(70, 16)
        Me.lblPass.TabIndex = 1
        Me.lblPass.Text = "Password"
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.25!)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Location = New System.Drawing.Point(24, 124)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(78, 16)
        Me.lblUser.TabIndex = 0
        Me.lblUser.Text = "User Name"
        '
        'imgCompLogo
        '
        Me.imgCompLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgCompLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgCompLogo.Image = CType(resources.GetObject("imgCompLogo.Image"), System.Drawing.Image)
        Me.imgCompLogo.Location = New System.Drawing.Point(30, 23)
        Me.imgCompLogo.Name = "imgCompLogo"
        Me.imgCompLogo.Size = New System.Drawing.Size(135, 48)
        Me.imgCompLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgCompLogo.TabIndex = 176
        Me.imgCompLogo.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(123, 77)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(290, 85)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgLogo.TabIndex = 178
        Me.imgLogo.TabStop = False
        '
        'imgModel
        '
        Me.imgModel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.imgModel.BackColor = System.Drawing.Color.Transparent
        Me.imgModel.BackgroundImage = CType(resources.GetObject("imgModel.BackgroundImage"), System.Drawing.Image)
        Me.imgModel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgModel.Location = New System.Drawing.Point(3, 77)
        Me.imgModel.Name = "imgModel"
        Me.imgModel.Size = New System.Drawing.Size(488, 387)
        Me.imgModel.TabIndex = 179
        Me.imgModel.TabStop = False
        Me.imgModel.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(497, -6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(5, 668)
        Me.PictureBox1.TabIndex = 180
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(510, 588)
        Me.Controls.Add(Me.pnlLogin)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblCopy)
        Me.Controls.Add(Me.lblFasli)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.imgModel)
        Me.Controls.Add(Me.imgCompLogo)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Font = New System.Drawing.Font("Diamond", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CalroNia - Login"
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        CType(Me.btnOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCompLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabAReg As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tabChitta As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tabAdangal As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblCopy As System.Windows.Forms.Label
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblFasli As Label
    Friend WithEvents pnlLogin As Panel
    Private WithEvents txtPass As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtUser As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblPass As Label
    Friend WithEvents lblUser As Label
    Private WithEvents label1 As Label
    Friend WithEvents btnOK As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents imgCompLogo As PictureBox
    Friend WithEvents imgLogo As PictureBox
    Friend WithEvents imgModel As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
End Class
