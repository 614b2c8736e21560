Imports DevComponents.DotNetBar
Imports GemBox.Spreadsheet
Imports Telerik.WinControls.UI

Public Class FrmPDFViewer
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FrmPDFViewer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub

End Class
