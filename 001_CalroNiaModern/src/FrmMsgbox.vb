' A Telerik RadForm dialog whose button handlers each set DialogResult to Yes, No, OK or Cancel
' and then close the form, so a caller that opened it with ShowDialog gets that value back as the
' user's choice.
Partial Public Class FrmMsgbox
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        Me.InitializeComponent()
        ' pnlBottom only exists after InitializeComponent has run, so the color must be set after
        ' that call.
        Me.pnlBottom.BackColor = softBackColor
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdYes_Click(sender As Object, e As EventArgs) Handles cmdYes.Click
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub cmdNo_Click(sender As Object, e As EventArgs) Handles cmdNo.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub RadPanel1_Paint(sender As Object, e As PaintEventArgs) Handles pnlBottom.Paint

    End Sub

End Class
