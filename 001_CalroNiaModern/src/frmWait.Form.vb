' Wait form that sits near the lower-right of FrmMain and calls CloseExcelRunning when loaded. On
' closing it deletes the DV folder under cF.GetTempDir; Closing fires before Closed, so this
' cleanup runs before Dispose.
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.Office.History
Imports lanbeTra
Imports System.ComponentModel
Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub frmWait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Offsets use FrmMain's size, not its screen position: FrmMain 800 high and this form 100
        ' high gives Top 650.
        Me.Top = FrmMain.Height - Me.Height - 50
        Me.Left = FrmMain.Width - Me.Width - 25
        CloseExcelRunning()
    End Sub
    Private Sub frmWait_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub frmWait_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim Path As String = cF.GetTempDir & "\DV"
        cF.DeleteFilesDirsandSubDirs(Path, False)
    End Sub
End Class
