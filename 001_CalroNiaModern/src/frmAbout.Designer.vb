<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAbout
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
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.lblCopy = New System.Windows.Forms.Label()
        Me.pnlLic = New System.Windows.Forms.Panel()
        Me.lblCode = New DevComponents.DotNetBar.LabelX()
        Me.lblKey = New DevComponents.DotNetBar.LabelX()
        Me.lblUser = New DevComponents.DotNetBar.LabelX()
        Me.lblMail = New DevComponents.DotNetBar.LabelX()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtKey = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtUser = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.cmdReqLic = New DevComponents.DotNetBar.ButtonX()
        Me.cmdRecvLic = New DevComponents.DotNetBar.ButtonX()
        Me.cmdReg = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlTop.SuspendLayout()
        Me.pnlLic.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.lblCopy)
        Me.pnlTop.Controls.Add(Me.lblVer)
        Me.pnlTop.Controls.Add(Me.lblName)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(440, 110)
        Me.pnlTop.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(12, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(416, 36)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "CalroNia"
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.Color.Transparent
        Me.lblVer.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Location = New System.Drawing.Point(12, 46)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(416, 25)
        Me.lblVer.TabIndex = 1
        Me.lblVer.Text = "Ver-{0}"
        '
        'lblCopy
        '
        Me.lblCopy.BackColor = System.Drawing.Color.Transparent
        Me.lblCopy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopy.ForeColor = System.Drawing.Color.White
        Me.lblCopy.Location = New System.Drawing.Point(12, 78)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(416, 22)
        Me.lblCopy.TabIndex = 2
        Me.lblCopy.Text = "© {0}"
        '
        'pnlLic
        '
        Me.pnlLic.Controls.Add(Me.txtCode)
        Me.pnlLic.Controls.Add(Me.txtKey)
        Me.pnlLic.Controls.Add(Me.txtUser)
        Me.pnlLic.Controls.Add(Me.txtMail)
        Me.pnlLic.Controls.Add(Me.lblCode)
        Me.pnlLic.Controls.Add(Me.lblKey)
        Me.pnlLic.Controls.Add(Me.lblUser)
        Me.pnlLic.Controls.Add(Me.lblMail)
        Me.pnlLic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLic.Location = New System.Drawing.Point(0, 110)
        Me.pnlLic.Name = "pnlLic"
        Me.pnlLic.Size = New System.Drawing.Size(440, 146)
        Me.pnlLic.TabIndex = 1
        '
        'lblCode
        '
        '
        '
        '
        Me.lblCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode.Location = New System.Drawing.Point(12, 12)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(120, 23)
        Me.lblCode.TabIndex = 0
        Me.lblCode.Text = "Activation Code"
        '
        'lblKey
        '
        '
        '
        '
        Me.lblKey.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblKey.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKey.Location = New System.Drawing.Point(12, 46)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(120, 23)
        Me.lblKey.TabIndex = 1
        Me.lblKey.Text = "License Key"
        '
        'lblUser
        '
        '
        '
        '
        Me.lblUser.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(12, 80)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(120, 23)
        Me.lblUser.TabIndex = 2
        Me.lblUser.Text = "User Name"
        '
        'lblMail
        '
        '
        '
        '
        Me.lblMail.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMail.Location = New System.Drawing.Point(12, 114)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(120, 23)
        Me.lblMail.TabIndex = 3
        Me.lblMail.Text = "E-Mail"
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.FocusHighlightEnabled = True
        Me.txtCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(138, 12)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(290, 22)
        Me.txtCode.TabIndex = 4
        '
        'txtKey
        '
        '
        '
        '
        Me.txtKey.Border.Class = "TextBoxBorder"
        Me.txtKey.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtKey.FocusHighlightEnabled = True
        Me.txtKey.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey.Location = New System.Drawing.Point(138, 46)
        Me.txtKey.MaxLength = 250
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(290, 22)
        Me.txtKey.TabIndex = 5
        '
        'txtUser
        '
        '
        '
        '
        Me.txtUser.Border.Class = "TextBoxBorder"
        Me.txtUser.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUser.FocusHighlightEnabled = True
        Me.txtUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(138, 80)
        Me.txtUser.MaxLength = 50
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(290, 22)
        Me.txtUser.TabIndex = 6
        '
        'txtMail
        '
        '
        '
        '
        Me.txtMail.Border.Class = "TextBoxBorder"
        Me.txtMail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMail.FocusHighlightEnabled = True
        Me.txtMail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMail.Location = New System.Drawing.Point(138, 114)
        Me.txtMail.MaxLength = 50
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(290, 22)
        Me.txtMail.TabIndex = 7
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.cmdReqLic)
        Me.pnlBottom.Controls.Add(Me.cmdRecvLic)
        Me.pnlBottom.Controls.Add(Me.cmdReg)
        Me.pnlBottom.Controls.Add(Me.cmdExit)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 256)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(440, 45)
        Me.pnlBottom.TabIndex = 2
        '
        'cmdReqLic
        '
        Me.cmdReqLic.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdReqLic.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdReqLic.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReqLic.Location = New System.Drawing.Point(8, 8)
        Me.cmdReqLic.Name = "cmdReqLic"
        Me.cmdReqLic.Size = New System.Drawing.Size(90, 27)
        Me.cmdReqLic.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdReqLic.TabIndex = 8
        Me.cmdReqLic.Text = "Request"
        Me.cmdReqLic.Tooltip = "Request a License: shows the Activation Code and sends it to the License Server"
        '
        'cmdRecvLic
        '
        Me.cmdRecvLic.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdRecvLic.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdRecvLic.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecvLic.Location = New System.Drawing.Point(104, 8)
        Me.cmdRecvLic.Name = "cmdRecvLic"
        Me.cmdRecvLic.Size = New System.Drawing.Size(90, 27)
        Me.cmdRecvLic.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdRecvLic.TabIndex = 9
        Me.cmdRecvLic.Text = "Receive"
        Me.cmdRecvLic.Tooltip = "Save the License Key received"
        '
        'cmdReg
        '
        Me.cmdReg.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdReg.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdReg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReg.Location = New System.Drawing.Point(200, 8)
        Me.cmdReg.Name = "cmdReg"
        Me.cmdReg.Size = New System.Drawing.Size(90, 27)
        Me.cmdReg.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdReg.TabIndex = 10
        Me.cmdReg.Text = "Register"
        Me.cmdReg.Tooltip = "Save the User Name and E-Mail"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Diamond", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(341, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(90, 27)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "btspBaW"
        Me.cmdExit.Tooltip = "Exit"
        '
        'frmAbout
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(440, 301)
        Me.Controls.Add(Me.pnlLic)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About CalroNia Software"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlLic.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As Panel
    Friend WithEvents lblName As Label
    Friend WithEvents lblVer As Label
    Friend WithEvents lblCopy As Label
    Friend WithEvents pnlLic As Panel
    Friend WithEvents lblCode As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblKey As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblUser As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblMail As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtKey As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtUser As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMail As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents pnlBottom As Panel
    Friend WithEvents cmdReqLic As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdRecvLic As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdReg As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
End Class
