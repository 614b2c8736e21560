Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Imaging

Partial Public Class frmSettings
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The designer's controls exist only after InitializeComponent runs, so any change to them,
    ''' such as the panel colour below, has to come after that call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlBottom.BackColor = modGen.softBackColor


    End Sub

    ''' <summary>
    ''' A form shown with ShowDialog is only hidden when it closes, not disposed, so disposing here
    ''' frees its controls however it was opened. After this the instance cannot be shown again, and
    ''' callers must create a new frmSettings each time.
    ''' </summary>
    Private Sub frmSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not oDiamondFont Is Nothing Then oDiamondFont.Dispose()
        Me.Dispose()
    End Sub
End Class
