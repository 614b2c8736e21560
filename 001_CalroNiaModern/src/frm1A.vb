' Declares the designer-managed controls of a Telerik RadForm (panels, labels, four grids, three
' buttons, a tooltip and a split container) and releases the form's component container when the
' form is disposed.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports Telerik.WinControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are disposed only on an explicit Dispose call, and only when the
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on both explicit and finalizer paths, so base cleanup always happens.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdCrop As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlTitle2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdSumm As Telerik.WinControls.UI.RadGridView
    Friend WithEvents grdAbs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnRef As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdIrr As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnDel As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExp As Telerik.WinControls.UI.RadButton

End Class
