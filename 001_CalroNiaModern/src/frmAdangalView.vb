' Declares the designer-side half of a Telerik RadForm: the controls it holds and the cleanup of
' its component container. Several RadGridView grids sit in SplitPanels of nested
' RadSplitContainers, alongside labels, plain panels, buttons, split buttons with menu items and
' separators, a print document and a save dialog. Besides the controls, the class keeps instance
' fields for building a PDF with PdfFileWriter (document, page, contents and three fonts), plus
' counters, flags and strings, so that this state persists between method calls on the same form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAdangalView
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base dispose run even if releasing the component container throws.
        Try
            ' Components are released only on an explicit dispose (disposing is True), not when
            ' called from finalization; the null check covers a form whose designer code never
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base RadForm releases the window handle and its child controls here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses, and Friend
    ''' makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents RadPanel2 As Panel
    Friend WithEvents grdAdangal As Telerik.WinControls.UI.RadGridView
    Friend WithEvents myRad As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents pnlTop As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents grdNames As Telerik.WinControls.UI.RadGridView
    Friend WithEvents grdChitta As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnAEdit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCEdit As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents radRight As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel4 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents pnlTopLeft As Panel
    Friend WithEvents btnNew As Telerik.WinControls.UI.RadButton
    Friend WithEvents SplitPanel5 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents grdCrops As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlTopRight As Panel
    Friend WithEvents radSplit As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel6 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel7 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents grdStruct As Telerik.WinControls.UI.RadGridView
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblNames As Label
    Friend WithEvents pnlBottomLeft As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents pnlBottomRight As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents RadPrintDocument1 As Telerik.WinControls.UI.RadPrintDocument
    Friend WithEvents btnBMemoNum As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnDel As Telerik.WinControls.UI.RadButton
    Friend WithEvents FileSave As SaveFileDialog
    Friend WithEvents btnEditCrop As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExcel As Telerik.WinControls.UI.RadSplitButton
    Friend WithEvents mnu7Part1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents mnuBMemoList As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem2 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenuSeparatorItem3 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenuSeparatorItem4 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents mnuSelected As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuUnSelected As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuAll As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuNotice As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents btnReset As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadSplitButton
    Friend WithEvents btnLineSpace As Telerik.WinControls.UI.RadButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cboType As ComboBox

    ''' <summary>
    ''' Dim at class level declares private fields: the strings start as Nothing and the integer as
    ''' zero until assigned.
    ''' </summary>
    Dim strPatta As String
    Dim strSFNo As String
    Dim intFine As Integer

    ''' <summary>
    ''' These integers start at zero.
    ''' </summary>
    Private iCT As Integer
    Private lRow As Integer
    Private iSlNo As Integer
    ''' <summary>
    ''' Held as fields rather than locals so that one document, its current page with that page's
    ''' contents, and the fonts stay available across methods while a PDF is built; each is Nothing
    ''' until assigned.
    ''' </summary>
    Dim Document As PdfFileWriter.PdfDocument
    Dim Page As PdfFileWriter.PdfPage
    Dim Contents As PdfFileWriter.PdfContents
    Dim NormalFont As PdfFileWriter.PdfFont
    Dim TableTitleFont As PdfFileWriter.PdfFont
    Dim SFFont As PdfFileWriter.PdfFont
    ''' <summary>
    ''' These four flags start as False.
    ''' </summary>
    Dim blnPunchai As Boolean
    Dim blnNanchai As Boolean
    Dim blnPoromboke As Boolean
    Dim blnNatham As Boolean
    Dim strSFNos As String


    ''' <summary>
    ''' Public fields, so code outside the form can read and set them directly; the string starts as
    ''' Nothing and the count as zero.
    ''' </summary>
    Public sTag As String
    Public intCheckedRows As Integer

End Class
