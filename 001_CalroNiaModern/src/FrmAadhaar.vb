''' <summary>
''' Form with soft-tinted title and bottom panels; Cancel closes it, and closing also disposes it.
''' </summary>
Public Class FrmAadhaar

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTitle.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAadhaar_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Disposing here frees the form's controls once the window has closed, so callers need a
        ' new instance to show it again.
        Me.Dispose()
    End Sub

    Private Sub grdName_CellEditorInitialized(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles grdName.CellEditorInitialized

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

    End Sub
End Class
