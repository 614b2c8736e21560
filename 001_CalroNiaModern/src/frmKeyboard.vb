Option Compare Text

''' <summary>
''' The Tamil keyboard of GetKeyValue: txtTName, in the Diamond font, holds the text being edited;
''' OK (or Enter) keeps it, Cancel (or Esc) leaves the caller's text as it was. The caller reads
''' DialogResult and txtTName, then disposes the form.
''' </summary>
Public Class frmKeyboard

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        panelBottom.BackColor = softBackColor
    End Sub

    Private Sub frmKeyboard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The caret stays where the caller put it (after the text).
        txtTName.Focus()
    End Sub

End Class
