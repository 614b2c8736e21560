Option Compare Text

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports DevExpress.Spreadsheet
Imports lanbeTra

Partial Public Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Fills the three summaries for the month in cboMon: grdSumm every crop, grdIrr the irrigated
    ''' crops (SrcIdx 1) and grdAbs the land-type abstract. cboSet's first item takes the month only,
    ''' the second every month of the Fasli up to it. Nothing is loaded while either list has no
    ''' selection, as during Load.
    ''' </summary>
    Private Sub getABS()
        If cboMon.SelectedIndex < 0 Or cboSet.SelectedIndex < 0 Then Exit Sub

        Dim sCond As String = MonthCond(CInt(Val(cboMon.SelectedValue)))

        ' Qry_1A_Excel lists every crop by CropOrd; the month test keeps those with entries.
        LoadDet(grdSumm, "Select CropName, Sum(CropExtt) As CropExtt from Qry_1A_Excel Where " & sCond &
                " Group By CropOrd, CropName Order By CropOrd", "gaph;, gug;g[", "", 0, True, True)
        LoadDet(grdIrr, "Select CropName, Sum(CropExtt) As CropExtt from Qry_1A_LType_CrossTab Where SrcIdx = 1 and " & sCond &
                " Group By CropName", "gaph;, gug;g[", "", 0, True, True)
        LoadDet(grdAbs, "Select LTName, Sum(CropExtt) As CropExtt from Qry_1A_LType_CrossTab Where " & sCond &
                " Group By LTName", "tifghL, gug;g[", "", 0, True, True)

        For Each grd As RadGridView In New RadGridView() {grdSumm, grdIrr, grdAbs}
            If grd.Columns.Count > 1 Then CType(grd.Columns("CropExtt"), GridViewDataColumn).FormatString = "{0:N4}"
        Next
    End Sub

    ''' <summary>
    ''' The month test on Monthh. "Up to" starts at FromMon (July or April by From_July when it is
    ''' not set) and runs over the year end, e.g. from 7 up to 2 gives months 7-12 and 1-2.
    ''' </summary>
    Private Function MonthCond(ByVal iMon As Integer) As String
        If cboSet.SelectedIndex = 0 Then Return " (Monthh = " & iMon & ") "

        Dim iFrom As Integer = IIf(iFromMonth >= 1 And iFromMonth <= 12, iFromMonth, IIf(blnFromJuly, 7, 4))
        If iMon >= iFrom Then Return " (Monthh between " & iFrom & " And " & iMon & ") "
        Return " ((Monthh >= " & iFrom & ") Or (Monthh <= " & iMon & ")) "
    End Function

    Private Sub cboMon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMon.SelectedIndexChanged, cboSet.SelectedIndexChanged
        getABS()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        getABS()
    End Sub

    Private Sub btnRef_Click(sender As Object, e As EventArgs) Handles btnRef.Click
        LoadCrops()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub grdCrop_CellClick(sender As Object, e As GridViewCellEventArgs) Handles grdCrop.CellClick
        ' Header clicks give a negative row index.
        If e.RowIndex < 0 Then Exit Sub

        Dim sSF_No As String = cGen.TrimQ(grdCrop.CurrentRow.Cells("SF_No").Value, False, True)
        btnDel.Enabled = sSF_No <> ""
    End Sub

    Private Sub grdCrop_SelectionChanged(sender As Object, e As EventArgs) Handles grdCrop.SelectionChanged
        If grdCrop.CurrentRow Is Nothing Then
            btnDel.Enabled = False
            Exit Sub
        End If
        If grdCrop.CurrentRow.Index < 0 Then Exit Sub

        btnDel.Enabled = grdCrop.ColumnCount > 0 AndAlso cGen.TrimQ(grdCrop.CurrentRow.Cells("SF_No").Value, False, True) <> ""
    End Sub

    ''' <summary>
    ''' Deletes the selected crop entries, each by survey number, crop, Bogam and month (the key
    ''' frm1AMult deletes by), and reloads the list and the summaries.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If grdCrop.CurrentRow Is Nothing OrElse grdCrop.CurrentRow.Index < 0 Then Exit Sub

        Dim lRows As New List(Of GridViewRowInfo)
        For Each oRow As GridViewRowInfo In grdCrop.SelectedRows
            If oRow.Index >= 0 AndAlso cGen.TrimQ(oRow.Cells("SF_No").Value, False, True) <> "" Then lRows.Add(oRow)
        Next
        If lRows.Count = 0 Then lRows.Add(grdCrop.CurrentRow)

        Dim sSFNos As String = String.Join(", ", lRows.Select(Function(r) cGen.TrimQ(r.Cells("SF_No").Value, False, True)).Distinct())

        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        If MsgBox("Are you sure to Delete " & lRows.Count & " Crop Entries ?" & vbCrLf & "S.F.No - " & sSFNos, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, cGen.AppName) = vbNo Then Exit Sub

        ' The crop column is found in the list's table, whose names ignore case (the query names it
        ' CropID, the saved query CropId); the grid's columns stand in the table's order.
        Dim iCrop As Integer = CType(grdCrop.DataSource, DataTable).Columns("CropID").Ordinal
        For Each oRow As GridViewRowInfo In lRows
            If Not RunParamSQL("Delete from Tbl_Adangal_CropNew Where SF_No = ? and CropIDx = ? and Bogam = ? and CropMonth = ?",
                               cGen.TrimQ(oRow.Cells("SF_No").Value, False, True), CInt(Val(oRow.Cells(iCrop).Value)),
                               CInt(Val(oRow.Cells("Bogam").Value)), CInt(Val(oRow.Cells("Monthh").Value))) Then Exit Sub
        Next

        Msg("Crop Entries of S.F.No - " & sSFNos & " Deleted Successfully !", False, "", True)
        btnDel.Enabled = False
        btnRef.PerformClick()
    End Sub

    ''' <summary>
    ''' Without a licence, clipboard text is cleared on Ctrl+C or Ctrl+X. Del in the crop list
    ''' deletes the selected entries.
    ''' </summary>
    Private Sub grdCrop_KeyDown(sender As Object, e As KeyEventArgs) Handles grdCrop.KeyDown, grdSumm.KeyDown
        If e.Control And e.KeyCode = Keys.C Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        ElseIf e.KeyCode = Keys.Delete And sender Is grdCrop Then
            If btnDel.Enabled Then btnDel.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Telerik reuses cell elements while scrolling. Cells outside the Tamil columns must reset
    ''' their font, or the Diamond font would carry over into other columns.
    ''' </summary>
    Private Sub grdCrop_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrop.CellFormatting, grdSumm.CellFormatting, grdIrr.CellFormatting, grdAbs.CellFormatting
        Static myFont As Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        Select Case e.Column.Name.ToLower
            ' These columns hold text written for the Diamond font.
            Case "monyr", "landtype", "sourcename", "irrname", "cropname", "ltname"
                e.CellElement.Font = myFont

            Case Else
                e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End Select
    End Sub

    Private Sub grdCrop_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrop.ViewCellFormatting, grdSumm.ViewCellFormatting, grdIrr.ViewCellFormatting, grdAbs.ViewCellFormatting
        Static myFont As Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        Static fntSum As Font = New Font(New FontFamily("Segoe UI"), 10, FontStyle.Bold)

        ' The captions given in LoadCrops and getABS are written for the Diamond font.
        If TypeOf e.CellElement Is GridHeaderCellElement Or
            TypeOf e.CellElement Is GridGroupContentCellElement Or
            TypeOf e.CellElement Is GridGroupExpanderCellElement Or
            TypeOf e.CellElement Is GridBrowseCellElement Or
            TypeOf e.CellElement Is GridColumnGroupCellElement Or
            TypeOf e.CellElement Is GridFilterComboBoxCellElement Then
            e.CellElement.Font = myFont
        End If

        ' Summary cells are right-aligned in bold to line up with the extent columns above them.
        If TypeOf e.CellElement Is GridSummaryCellElement Then
            CType(e.CellElement, LightVisualElement).TextAlignment = ContentAlignment.MiddleRight
            e.CellElement.Font = fntSum
        End If
    End Sub

    Private Sub btnExp_Click(sender As Object, e As EventArgs) Handles btnExp.Click
        If grdCrop.RowCount = 0 OrElse grdCrop.DisplayedRowCount(True) = 0 Then
            Msg("No Details found in the Grid to Export !!!", False, "", True)
            Exit Sub
        End If
        MousePointer(1)
        StatusMsg("Exporting Details in the Grid. Please Wait ...")
        ' Example: VillNo 3 and Fasli 1436 give ...Exported\<VillCode>\3-1436-1A_Crops.xlsx; each
        ' export replaces the last.
        Dim FilePath As String = cGen.AppPath & "Exported\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-1A_Crops.xlsx"
        If cF.FileInUse(FilePath) Then
            MousePointer(0)
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        Dim cFileOp As New lanbeTra.clsFileOP()
        Dim exportengine As New Telerik.WinControls.Export.GridViewSpreadExport(grdCrop)
        Dim rendererengine As New Telerik.WinControls.Export.SpreadExportRenderer()

        exportengine.ExportVisualSettings = True
        exportengine.ExportViewDefinition = True
        exportengine.ExportGroupedColumns = True
        exportengine.HiddenRowOption = Telerik.WinControls.UI.Export.HiddenOption.ExportAlways
        exportengine.HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.ExportAlways
        exportengine.ChildViewExportMode = CType(3, Telerik.WinControls.UI.Export.ChildViewExportMode)
        exportengine.RunExport(FilePath, rendererengine)

        MousePointer(0)
        StatusMsg("Exporting Details in the Grid completed.")
        Msg("Exporting Details in the Grid completed.", False, "", True)
        StatusMsg("")
        If cFileOp.FileIsExists(FilePath) Then cFileOp.OpenFile(FilePath) Else Msg("Problem In Exporting !!!", False, "", True)
    End Sub

    Private Sub cmdAcct1_Click(sender As Object, e As EventArgs) Handles cmdAcct1.Click
        ExportAcct1(False)
    End Sub

    Private Sub cmdAcct1A_Click(sender As Object, e As EventArgs) Handles cmdAcct1A.Click
        ExportAcct1(True)
    End Sub

    ''' <summary>
    ''' Writes Village Account 1 (Create_Rec on sheet ACCT1) or 1A (Create_StdCrops and
    ''' Create_Crop_Abs per land type on ACCT1A, Create_Crop_LType_Abs on ABSTRACT) for the month in
    ''' cboMon into a copy of Accts1.xlsx from Template.zip, whose sheets head rows 1-7 and take data
    ''' from row 8. The other account's sheets are left out of the file.
    ''' </summary>
    Private Sub ExportAcct1(ByVal bln1A As Boolean)
        If cboMon.SelectedIndex < 0 Then Exit Sub

        Dim iMon As Integer = CInt(Val(cboMon.SelectedValue))
        Dim sAcct As String = IIf(bln1A, "1A", "1")
        Dim sTempDir As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template"
        Dim sTemplateFile As String = sTempDir & "\Accts1.xlsx"
        Dim sOutDir As String = cGen.AppPath & "Exported\" & VillCode
        ' Example: VillNo 3, Fasli 1436, month 8 give 3-1436-Acct1A-8.xlsx.
        Dim sNewFile As String = sOutDir & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-Acct" & sAcct & "-" & iMon & ".xlsx"

        If Not cF.FolderIsExists(sOutDir) Then cF.CreateDirectory(sOutDir, False)
        If Not cF.FolderIsExists(sTempDir) Then cF.CreateDirectory(sTempDir, False)

        If Not cF.FileIsExists(cGen.AppPath & "Template\Template.zip") Then
            Msg("Template File Not Found !", False, "", True)
            Exit Sub
        End If
        Dim cZip As New clsZip
        cZip.UnZipIT_New(cGen.AppPath & "Template\Template.zip", sTempDir, "<ZIP_PASSWORD>", "Accts1*.xlsx")
        If Not cF.FileIsExists(sTemplateFile) Then
            Msg("Source File not Found !", False, "", True)
            Exit Sub
        End If
        If cF.FileInUse(sNewFile) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        cF.CopyFile(sTemplateFile, sNewFile, True, False, False)

        Dim xlBook As New Workbook
        Dim xlSheet As Worksheet
        Dim sMonth As String = cDB.GetValueAt(CN, "Select TamMon from Tbl_Mon Where Monthh = " & iMon, "")

        MousePointer(1)
        Try
            xlBook.LoadDocument(sNewFile)
            ' The writers' totals are R1C1 formulas such as "=SUM(R[-3]C:R[-1]C)".
            xlBook.DocumentSettings.R1C1ReferenceStyle = True

            If bln1A Then
                lblStatus.Text = "Please wait Exporting Village Accounts 1A ..."
                DoEvents()
                xlSheet = xlBook.Sheets("ACCT1A")
                xlSheet.Range("B2").Value = sMonth
                lRow = 8
                Dim dtLType As DataTable = cDB.FillData("Select LTName from Tbl_LType Where (LIdx between 1 and 4) Order by SeqNo ASC", CN, True)
                For i As Integer = 0 To dtLType.Rows.Count - 1
                    Dim sLType As String = cGen.TrimQ(dtLType.Rows(i).Item("LTName"), False, True)
                    Create_StdCrops(xlSheet, sLType, iMon)
                    Create_Crop_Abs(xlSheet, sLType, iMon, False)
                Next

                xlSheet = xlBook.Sheets("ABSTRACT")
                xlSheet.Range("B2").Value = sMonth
                lRow = 8
                Create_Crop_LType_Abs(xlSheet, iMon)

                xlBook.Worksheets.Remove(xlBook.Sheets("ACCT1"))
            Else
                xlSheet = xlBook.Sheets("ACCT1")
                Create_Rec(xlBook, xlSheet, iMon)

                ' Create_Rec writes its abstracts on ACCT1 itself.
                xlBook.Worksheets.Remove(xlBook.Sheets("ACCT1A"))
                xlBook.Worksheets.Remove(xlBook.Sheets("ABSTRACT"))
            End If

            xlBook.Worksheets.ActiveWorksheet = xlBook.Worksheets(0)
            xlBook.SaveDocument(sNewFile)
            xlBook.Dispose()

            MousePointer(0)
            lblStatus.Text = ""
            Msg("Village Accounts " & sAcct & " Exported Successfully !", True, "", True)
            cF.OpenFile(sNewFile)
        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            MousePointer(0)
            lblStatus.Text = ""
        End Try
    End Sub

End Class
