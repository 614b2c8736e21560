<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkingOn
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
        Me.lblStatus = New Telerik.WinControls.UI.RadLabel()
        Me.Dots = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(23, 23)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(185, 25)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Loading ... Please Wait ..."
        Me.lblStatus.UseWaitCursor = True
        '
        'Dots
        '
        Me.Dots.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.Dots.GradientStyle = Telerik.WinControls.GradientStyles.Linear
        Me.Dots.Name = "Dots"
        Me.Dots.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.Dots.UseCompatibleTextRendering = False
        '
        'frmWorkingOn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(224, 63)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWorkingOn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Wait ..."
        Me.TopMost = True
        Me.UseWaitCursor = True
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Dots As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement

End Class
