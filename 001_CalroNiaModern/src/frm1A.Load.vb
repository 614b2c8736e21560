' Prepares the crop-register rows and shows them in a grid, with sum rows under it, and lets a row
' be opened for editing. Load reads preferences and sets the crop table's cultivation months to 0
' where they are NULL or out of range. It then deletes crop rows whose survey number has no
' QryAdangal row, before LoadCrops fills grdCrop. CalcSTotal replaces the bottom summary row of
' four grids, and it runs both inside LoadCrops and again at the end of Load. Double-clicking a
' data row passes that row's survey number to the shared edit dialog.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Imports System.IO
Imports lanbeTra


Partial Public Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

    Private WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdAcct1 As DevComponents.DotNetBar.ButtonX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents cboMon As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents btnRefresh As DevComponents.DotNetBar.ButtonX
    Private WithEvents cboSet As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents cmdAcct1A As DevComponents.DotNetBar.ButtonX

    Dim lRow As Long = 0
    ''' <summary>
    ''' Starts at 7, but Load overwrites it with FromMon from preference row 1. Val turns a
    ''' non-numeric value into 0.
    ''' </summary>
    Dim iFromMonth As Integer = 7

    Public Sub New()

        InitializeComponent()
        pnlTitle.BackColor = softBackColor
        pnlTitle2.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor
    End Sub

    Private Sub frm1A_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CloseExcelRunning()

        cmdAcct1.Enabled = blnLicensed
        cmdAcct1A.Enabled = blnLicensed

        SetWidth(Me, False, False, False)
        LockGrid(grdCrop)
        LockGrid(grdSumm)

        lblStatus.Text = ""

        btnExp.Enabled = blnLicensed

        cDB.SetComboList(CN, cboMon, "Select * from Tbl_Mon Order by MIdx ASC", "TamMon", "Monthh", False)
        If cboMon.Items.Count > 0 Then
            ' Selects the second month in MIdx order, not the first.
            cboMon.SelectedIndex = 1
        End If

        ' Both preference reads use row PIdx = 1. blnFromJuly picks the year-start thresholds used
        ' by the two resets below.
        blnFromJuly = CBool(cDB.GetValueAt(CN, "Select * from Tbl_Pref Where PIdx = 1", "From_July"))
        iFromMonth = CInt(Val(cDB.GetValueAt(CN, "Select * from Tbl_Pref Where PIdx = 1", "FromMon")))

        ' Turns NULL months into 0, so every row has a number before the range resets below.
        cDB.ExecuteQuery("Update Tbl_Adangal_CropNew Set CultMon = 0 Where CultMon IS NULL", CN)

        ' With blnFromJuly set, CropMonth 9 and CultMon 8 give 8 < 9 and 8 > 6, so CultMon becomes
        ' 0. Without it the lower bound is 3.
        cDB.UpdateDB("Update Tbl_Adangal_CropNew Set CultMon = 0  WHERE (CultMon < CropMonth) and (CultMon > " & IIf(blnFromJuly, "6", "3") & ") ", CN)
        ' With blnFromJuly set, CropMonth 2 (< 7) and CultMon 8 (> 6) are reset to 0. Without it
        ' the limits are 4 and 3.
        cDB.UpdateDB("Update Tbl_Adangal_CropNew Set CultMon = 0  WHERE (CropMonth < " & IIf(blnFromJuly, "7", "4") & ") and (CultMon > " & IIf(blnFromJuly, "6", "3") & ") ", CN)

        ' Runs before LoadCrops, so the rows qry1A_err lists (crop rows whose survey number has no
        ' QryAdangal row) never reach the grid. Its own SF_No columns can't be named here: a
        ' Tbl_Adangal_CropNew.SF_No in the subquery binds to the outer row and deleted every row.
        cDB.UpdateDB("Delete from Tbl_Adangal_CropNew WHERE NOT EXISTS (select QryAdangal.SF_No from QryAdangal Where QryAdangal.SF_No = Tbl_Adangal_CropNew.SF_No) ", CN, True)

        LoadCrops()


        cboSet.Items.Clear()
        cboSet.Items.Add("kl;Lk;")
        cboSet.Items.Add("tiu")

        cboSet.SelectedIndex = 0

        CalcSTotal()

        Dim cFile As New clsFileOP

        ' Makes sure a per-village export folder exists under the application path.
        If Not cFile.FolderIsExists(cGen.AppPath & "Exported\" & VillCode) Then
            cFile.CreateDirectory(cGen.AppPath & "Exported\" & VillCode, False)
        End If

    End Sub

    Private Sub LoadCrops()

        ' Rows with Crop_Ext of 0 or less are left out. LandType joins LType and LTName with a
        ' dot, for example "1" and "Wet" give "1.Wet".
        Dim sSQL As String = "Select MonYr, LType & '.' & LTName as LandType, SourceName, PattaNo, Bogam, GrpNo, SF_No, Monthh, IrrName, CropID, CropName, Crop_Ext, CultMon " &
        "from Qry_1A_Scr_New Where Crop_Ext > 0 "

        sSQL &= " ORDER BY GrpNo, OrdNo, MIdx, Bogam"

        ' The captions are comma-separated, one for each selected column in the same order. A
        ' column added to the SELECT needs a caption at the same position.
        LoadDet(grdCrop, sSQL, "khjk;-tUlk;, tifghL, ghrdk;, gl;lh vz;, Bghfk;, bjhFg;g[ vz;,ru;Bt vz;, rhFgo khjk;, eP.gh, gapu; vz;, gaph;, gug;g[, mWtil khjk;", "", 0, True, True)

        ' Count - 2 is the second-to-last column, which is Crop_Ext while CultMon stays last.
        ' Reordering the SELECT moves this N4 format to another column.
        CType(grdCrop.Columns(grdCrop.Columns.Count - 2), GridViewDataColumn).FormatString = "{0:N4}"

        CalcSTotal()

        getABS()

    End Sub

    Private Sub grdCrop_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdCrop.CellDoubleClick
        ' A negative RowIndex means a non-data row, such as the header, so nothing opens.
        If e.RowIndex < 0 Then Exit Sub
        EditAdangal()
    End Sub

    Private Sub EditAdangal()

        Dim sFSNo As String = ""

        If grdCrop.SelectedRows.Count > 1 Then Exit Sub
        If grdCrop.CurrentRow.Index < 0 Then Exit Sub


        ' SF_No is the only key passed to the dialog. A blank value stops here.
        sFSNo = cGen.TrimQ(grdCrop.CurrentRow.Cells("SF_No").Value, False, True)


        If sFSNo = "" Then Exit Sub

        ' Uses the shared default instance from My.Forms. The "E" tag is set before InitData runs,
        ' and txtSFNo.Tag only after it.
        Dim sForm As frmAdangalEdit = My.Forms.frmAdangalEdit
        sForm.Tag = "E"

        sForm.cmdNew.Visible = False

        sForm.InitData()
        sForm.txtSFNo.Tag = sFSNo

        sForm.ShowDialog()
        sForm = Nothing

    End Sub

    ''' <summary>
    ''' Gives each of four grids a single bottom Sum row. grdCrop sums Crop_Ext, and grdSumm, grdIrr
    ''' and grdAbs sum CropExtt.
    ''' </summary>
    Private Sub CalcSTotal()

        With grdCrop

            For i = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(i)
            Next
            For i = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(i)
            Next

            Dim oGR As New GridViewSummaryRowItem
            oGR.Add(New GridViewSummaryItem("Crop_Ext", "  {0:N4}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(oGR)

        End With

        With grdSumm

            For i = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(i)
            Next
            For i = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(i)
            Next

            Dim oGR As New GridViewSummaryRowItem
            oGR.Add(New GridViewSummaryItem("CropExtt", "  {0:N4}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(oGR)

        End With


        With grdIrr

            For i = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(i)
            Next
            For i = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(i)
            Next

            Dim oGR As New GridViewSummaryRowItem
            oGR.Add(New GridViewSummaryItem("CropExtt", "  {0:N4}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(oGR)

        End With


        With grdAbs

            For i = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(i)
            Next
            For i = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(i)
            Next

            Dim oGR As New GridViewSummaryRowItem
            oGR.Add(New GridViewSummaryItem("CropExtt", "  {0:N4}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(oGR)

        End With

    End Sub


End Class
