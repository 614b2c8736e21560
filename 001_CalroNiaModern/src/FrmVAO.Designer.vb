<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVAO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVAO))
        Me.imgModel = New System.Windows.Forms.PictureBox()
        Me.lblWeb = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        CType(Me.imgModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgModel
        '
        Me.imgModel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgModel.BackColor = System.Drawing.Color.Transparent
        Me.imgModel.BackgroundImage = CType(resources.GetObject("imgModel.BackgroundImage"), System.Drawing.Image)
        Me.imgModel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgModel.Location = New System.Drawing.Point(109, 12)
        Me.imgModel.Name = "imgModel"
        Me.imgModel.Size = New System.Drawing.Size(346, 405)
        Me.imgModel.TabIndex = 148
        Me.imgModel.TabStop = False
        '
        'lblWeb
        '
        Me.lblWeb.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblWeb.AutoSize = True
        Me.lblWeb.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.lblWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWeb.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeb.ForeColor = System.Drawing.Color.LavenderBlush
        Me.lblWeb.Location = New System.Drawing.Point(257, 465)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(168, 36)
        Me.lblWeb.TabIndex = 165
        Me.lblWeb.Text = "Secured File !!!"
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.LabelX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelX1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Yellow
        Me.LabelX1.Location = New System.Drawing.Point(12, 52)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(216, 161)
        Me.LabelX1.TabIndex = 166
        Me.LabelX1.Text = "Don't try to Open DVAO Secured File !!!"
        Me.LabelX1.WordWrap = True
        '
        'imgLogo
        '
        Me.imgLogo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.BackgroundImage = CType(resources.GetObject("imgLogo.BackgroundImage"), System.Drawing.Image)
        Me.imgLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgLogo.Location = New System.Drawing.Point(3, 415)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(291, 81)
        Me.imgLogo.TabIndex = 176
        Me.imgLogo.TabStop = False
        Me.imgLogo.UseWaitCursor = True
        '
        'FrmVAO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(458, 508)
        Me.Controls.Add(Me.lblWeb)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.imgModel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVAO"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UnAuthorized Access"
        CType(Me.imgModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgModel As PictureBox
    Friend WithEvents lblWeb As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents imgLogo As PictureBox
End Class
