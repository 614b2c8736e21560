' Shows the crop and structure details stored in the current row of frmAdangalEdit.grdMem in two
' editable grids, and writes them back when OK is pressed. On load, FillDet fills the combo
' columns through GetCrops, adds a fixed number of blank rows, copies grdMem cells into them by
' column range, and adds sum rows. cmdOK_Click blanks the same row's detail cells, then packs the
' grid rows back into them in order. When chkCrop or chkStruct is checked, it also copies the crop
' or structure block down to every later row. Both load and OK read
' frmAdangalEdit.grdMem.CurrentRow, so that grid must have a current row while this form is open.
Imports System.Data.SqlClient
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TelerikExport
Imports DevComponents.DotNetBar
Imports System.Drawing.printing

Public Class frmEncDet

    ''' <summary>
    ''' Cell ranges in frmAdangalEdit.grdMem: crop rows start every 6 cells from 3 up to 65, and
    ''' structure rows take 2 cells each from 72 to 81; cmdOK_Click copies crops only up to
    ''' iColStructSt - 1, which is 71.
    ''' </summary>
    Private iColCropSt As Integer = 3
    Private iColCropEnd As Integer = 65
    Private iColStructSt As Integer = 72
    Private iColStructEnd As Integer = 81
    ' One Diamond font shared by all cell formatting handlers.
    Private fntDiamond As New Font(New FontFamily("Diamond"), 9.0!, FontStyle.Regular)
    Public Sub New()

        ' This call is required for the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlBottom.BackColor = softBackColor
        ' Both grids share one editor handler, which tells them apart by sender.
        AddHandler grdEnc.CellEditorInitialized, AddressOf grdCrops_CellEditorInitialized
        AddHandler grdCrops.CellEditorInitialized, AddressOf grdCrops_CellEditorInitialized
    End Sub
    Private Sub GetCrops()
        ' Each combo column gets its list only if the column exists, so a renamed column is
        ' skipped rather than failing.
        Dim col As Telerik.WinControls.UI.GridViewComboBoxColumn = grdCrops.Columns.Item("colCrops")
        If Not col Is Nothing Then
            cDB.SetComboList(CN, col, "Select * from Tbl_Crop Order by CropOrd ASC", "CropName", "CropId", False)
        End If
        col = Nothing

        col = grdCrops.Columns.Item("colSrc")
        If Not col Is Nothing Then
            cDB.SetComboList(CN, col, "Select * from Tbl_Irr Order by IrrID ASC", "IrrName", "IrrId", False)
        End If
        col = Nothing

        ' These captions are drawn with the Diamond font by the ViewCellFormatting handlers below.
        With grdCrops
            .Columns(0).HeaderText = "Bghfk;"
            .Columns(1).HeaderText = "rh.khjk;"
            .Columns(2).HeaderText = "eP.gh"
            .Columns(3).HeaderText = "gapu;fs;"
            .Columns(4).HeaderText = "gug;g["
            .Columns(5).HeaderText = "m.khjk;"
        End With

        col = grdEnc.Columns.Item("colStruct")
        If Not col Is Nothing Then
            cDB.SetComboList(CN, col, "Select * from Tbl_BuildType Where BIdx > 0 Order by BIdX ASC", "BName", "BIdx", False)
        End If
        With grdEnc
            .Columns(0).HeaderText = "nju Mf;ukzA;fs;"
            .Columns(1).HeaderText = "gug;g["
        End With
    End Sub

    ''' <summary>
    ''' Removes summary rows, then adds a bottom row that sums sColName with sFormat; with "
    ''' {0:N3}", a total of 12.5 shows as "  12.500".
    ''' </summary>
    Private Sub CalcTotal(ByVal grdObj As RadGridView, ByVal sColName As String, ByVal sFormat As String)
        With grdObj
            Dim i As Integer
            For i = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(i)
            Next
            For i = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(i)
            Next
            Dim summaryRowItem As GridViewSummaryRowItem = New GridViewSummaryRowItem()
            summaryRowItem.Add(New GridViewSummaryItem(sColName, sFormat, GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(summaryRowItem)
        End With
    End Sub
    ''' <summary>
    ''' Columns 2 and 3 use the Diamond font, the same columns that grdCrops_CellEditorInitialized
    ''' gives to its editor.
    ''' </summary>
    Private Sub grdCrops_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrops.CellFormatting
        Dim font As Font = fntDiamond
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            e.CellElement.Font = font
        End If
    End Sub
    Private Sub grdCrops_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrops.ViewCellFormatting
        Dim font As Font = fntDiamond
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = font
        End If
    End Sub
    ''' <summary>
    ''' Only column 0 uses the Diamond font here, matching the grdEnc case in the editor handler.
    ''' </summary>
    Private Sub grdEnc_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdEnc.CellFormatting
        Dim font As Font = fntDiamond
        If e.ColumnIndex = 0 Then
            e.CellElement.Font = font
        End If
    End Sub
    Private Sub grdEnc_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdEnc.ViewCellFormatting
        Dim font As Font = fntDiamond
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = font
        End If
    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdEnc_CellFormatting and grdCrops_CellFormatting give their columns.
    ''' </summary>
    Private Sub grdCrops_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs)
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        If (sender Is grdEnc And e.ColumnIndex = 0) Or (sender Is grdCrops And (e.ColumnIndex = 2 Or e.ColumnIndex = 3)) Then
            oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Else
            ' One editor serves every column, so the other columns drop the font again.
            oElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    Private Sub frmEncDet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means each opening needs a new instance of the form.
        Me.Dispose()
    End Sub

    Private Sub frmEncDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FillDet()
    End Sub
    ''' <summary>
    ''' Needs frmAdangalEdit.grdMem.CurrentRow to be set, because every cell read goes through it.
    ''' </summary>
    Private Sub FillDet()
        Dim i As Integer = 0
        Dim lval As Double = 0

        Call GetCrops()
        With grdCrops
            ' Ten blank rows are the most crop rows the dialog can hold; the loop below stops once
            ' every row has been filled.
            For i = 1 To 10
                .Rows.AddNew()
            Next
            Call DoEvents()
            .Rows(0).IsCurrent = True
            Dim cCnt As Integer = 0
            Dim k As Integer = 0
            ' Crop row cCnt reads the cells starting at 3 + 6 × cCnt, one per grdCrops column; row
            ' 1 column 0, for example, reads cell 9. Nothing-valued cells leave the grid cell
            ' blank.
            For a = iColCropSt To iColCropEnd Step 6
                For k = 0 To .ColumnCount - 1
                    If Not frmAdangalEdit.grdMem.CurrentRow.Cells(a + k).Value Is Nothing Then
                        lval = Val(cGen.TrimQ(frmAdangalEdit.grdMem.CurrentRow.Cells(a + k).Value.ToString, False, True))
                        .Rows(cCnt).Cells(k).Value = Val(cGen.TrimQ(frmAdangalEdit.grdMem.CurrentRow.Cells(a + k).Value.ToString, False, True))
                    End If
                Next
                cCnt += 1
                If cCnt = .RowCount Then Exit For
            Next
        End With

        i = 0
        lval = 0
        With grdEnc
            ' Five rows match the five pairs from 72 to 81: 72, 74, 76, 78 and 80.
            For i = 1 To 5
                .Rows.AddNew()
            Next
            Call DoEvents()
            .Rows(0).IsCurrent = True
            Dim cCnt As Integer = 0
            Dim k As Integer = 0
            For a = iColStructSt To iColStructEnd Step 2
                For k = 0 To 1
                    If Not frmAdangalEdit.grdMem.CurrentRow.Cells(a + k).Value Is Nothing Then
                        lval = Val(cGen.TrimQ(frmAdangalEdit.grdMem.CurrentRow.Cells(a + k).Value.ToString, False, True))
                        .Rows(cCnt).Cells(k).Value = Val(cGen.TrimQ(frmAdangalEdit.grdMem.CurrentRow.Cells(a + k).Value, False, True))
                    End If
                Next
                cCnt += 1
                If cCnt = .RowCount Then Exit For
            Next
        End With

        ' Totals are added after the values are filled, and both grids sum their colAres column.
        Call CalcTotal(grdCrops, "colAres", "  {0:N3}")
        Call CalcTotal(grdEnc, "colAres", "  {0:N3}")

        grdCrops.Focus()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim iC As Integer = iColCropSt
        Dim iRowInd As Integer = frmAdangalEdit.grdMem.CurrentRow.Index
        With grdCrops
            ' Blanks cells 3 to 100 of the current row first, so cells left over from a longer
            ' earlier list do not remain.
            For j As Integer = iC To 100
                frmAdangalEdit.grdMem.CurrentRow.Cells(j).Value = ""
            Next
            For i As Integer = 0 To .Rows.Count - 1
                ' Rows are written only up to the first row whose column 0 is 0 or empty. With two
                ' filled rows and six columns, cells 3 to 14 are written and the rest stay blank.
                If Val(.Rows(i).Cells(0).Value) = 0 Then Exit For
                For k As Integer = 0 To grdCrops.ColumnCount - 1
                    frmAdangalEdit.grdMem.CurrentRow.Cells(iC).Value = Val(.Rows(i).Cells(k).Value)
                    iC += 1
                Next
            Next
        End With

        ' Copies cells 3 to 71 of the edited row to every row below it; rows above it are not
        ' changed.
        If chkCrop.Checked = True Then
            With frmAdangalEdit.grdMem

                For i As Integer = iRowInd To .RowCount - 1
                    For j As Integer = iColCropSt To iColStructSt - 1
                        .Rows(i).Cells(j).Value = .Rows(iRowInd).Cells(j).Value
                    Next
                Next
            End With
        End If


        ' The structure block restarts at 72 no matter how many crop cells were written, so the
        ' two blocks never overlap.
        iC = iColStructSt
        With grdEnc
            For i As Integer = 0 To .Rows.Count - 1
                If Val(.Rows(i).Cells(0).Value) = 0 Then Exit For
                For k As Integer = 0 To 1
                    frmAdangalEdit.grdMem.CurrentRow.Cells(iC).Value = Val(.Rows(i).Cells(k).Value)
                    iC += 1
                Next
            Next
        End With
        ' Unlike the crop copy, this copies every cell from 72 up to the last column of grdMem.
        If chkStruct.Checked = True Then
            With frmAdangalEdit.grdMem

                For i As Integer = iRowInd To .RowCount - 1
                    For j As Integer = iColStructSt To frmAdangalEdit.grdMem.ColumnCount - 1
                        .Rows(i).Cells(j).Value = .Rows(iRowInd).Cells(j).Value
                    Next
                Next
            End With
        End If
        Me.Close()
    End Sub

    Private Sub grdCrops_UserDeletedRow(sender As Object, e As GridViewRowEventArgs) Handles grdCrops.UserDeletedRow
        ' On Error Resume Next lets a failing AddNew pass without stopping the handler.
        On Error Resume Next
        Dim iCnt As Integer = e.Rows.Count()
        ' One blank row is added for each deleted row, so the grid keeps its row count.
        For i As Integer = 1 To iCnt
            grdCrops.Rows.AddNew()
        Next
    End Sub

    Private Sub grdCrops_Click(sender As Object, e As EventArgs) Handles grdCrops.Click

    End Sub

    Private Sub Page1_Paint(sender As Object, e As PaintEventArgs) Handles Page1.Paint

    End Sub

    Private Sub RadPageView1_SelectedPageChanged(sender As Object, e As EventArgs) Handles RadPageView1.SelectedPageChanged

    End Sub

    Private Sub grdEnc_Click(sender As Object, e As EventArgs) Handles grdEnc.Click

    End Sub

    ''' <summary>
    ''' chkStruct is read only when OK is pressed, so toggling it has no effect here.
    ''' </summary>
    Private Sub RadCheckBox1_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkStruct.ToggleStateChanged

    End Sub

    Private Sub Page2_Paint(sender As Object, e As PaintEventArgs) Handles Page2.Paint

    End Sub
End Class
