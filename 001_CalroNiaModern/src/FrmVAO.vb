''' <summary>
''' Sets the form's background to the shared soft color once designer setup has run, calls AppClose
''' when Escape is pressed, and disposes the form when it closes.
''' </summary>
Public Class FrmVAO
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = modGen.softBackColor
    End Sub
    Private Sub FrmVAO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Once disposed, this instance can't be shown again, so the form must be created anew to
        ' reopen it.
        Me.Dispose()
    End Sub

    Private Sub FrmVAO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            AppClose()
        End If
    End Sub

    Private Sub FrmVAO_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
