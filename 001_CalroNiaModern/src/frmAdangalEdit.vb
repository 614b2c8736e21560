' Designer-side half of an edit form built on a Telerik RadForm: it declares the form's grid,
' combo boxes, integer inputs, buttons, check boxes and panel as event-bound fields, and releases
' the designer's component container when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit dispose call (disposing True) releases the container, and only if
            ' one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In the Finally block so the base form is always disposed, even when disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' event handlers to that control.
    ''' </summary>
    Friend WithEvents grdStruct As Telerik.WinControls.UI.RadGridView
    Friend WithEvents lblSource As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboStruct As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtNos As DevComponents.Editors.IntegerInput
    Friend WithEvents lblNos As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnChitta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtBogam As DevComponents.Editors.IntegerInput
    Friend WithEvents cboSource As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnNameKeys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnRemKeys As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cboAgri As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkDontDel As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents fraPanel As System.Windows.Forms.Panel
    Friend WithEvents chkNameUni As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents chkRemUni As Telerik.WinControls.UI.RadCheckBox

End Class
