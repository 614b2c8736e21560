' Writes monthly crop-extent rows from Qry_1A into a DevExpress worksheet, one record per row in
' columns B to N, with subtotal, total and grand-total rows built as relative R1C1 SUM formulas.
' Create_Rec drives the main sheet: it starts at row 8 and walks the records grouped by LTName. It
' closes a page block every 24 rows and carries that block's total onto the next page, and it
' calls Create_Crop_Abs after each group and Create_Crop_LType_Abs at the end. All methods write
' at the shared row counter lRow, so each continues where the previous write stopped. Option
' Compare Text makes the string = and <> tests below case-insensitive.
Option Compare Text

Imports Telerik.WinControls.UI
Imports System.Runtime.InteropServices
Imports DevExpress.Spreadsheet
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports Telerik.WinControls.UI.Docking
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraGrid.Columns
Imports Telerik.WinControls

Imports System.IO.Compression
Imports System.Drawing
Imports DevExpress.Spreadsheet.Commands
Imports DevExpress.Office.History
Imports DevExpress.Office
Imports DevExpress.Utils
Imports DevExpress.Utils.Zip
Imports DotNetBarMenus = DevComponents.DotNetBar
Imports DevComponents.DotNetBar
Imports DevExpress.Data.Filtering

Public Partial Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Writes one LTName group at lRow, inserting a SUB TOT row whenever CropName changes and a
    ''' TOTAL row after the last record; lRow is left on the row after the TOTAL. An empty sLType
    ''' returns at once, and a query with no rows writes nothing because iRecs stays 1.
    ''' </summary>
    Private Sub Create_StdCrops_Research(ByRef xlSheet As Worksheet, ByVal sLType As String, intMon As Integer)

        Dim dt1 As DataTable = New DataTable, sSQL As String = "", sCrop As String = ""
        ' iRecs counts records towards the 25-row page break; C counts data rows since the last
        ' subtotal, plus one, so C - 1 is the height of the range to sum.
        Dim iRecs As Integer = 1
        Dim C As Integer = 1

        If Trim(sLType) = "" Then Exit Sub

        ' This fixed literal selects an aggregated query that sums CropExt per patta, crop and
        ' SF_No and keeps only Std_Crops rows; any other type lists individual rows with a
        ' positive extent, excluding Class_ID 2.
        If sLType = "g[wk;Bghf;F" Then
            sSQL = "Select Monthh, TamMon, LTName, PattaNo, CropId, CropName, SF_No, Bogam, Sum(CropExt) as Crop_Ext, Std_Crops, GrpNo, CultMon, SrcIdx from Qry_1A
                    Where LTName = 'g[wk;Bghf;F' and Monthh = " & intMon & " and Std_Crops = TRUE Group By Monthh, TamMon, LTName, PattaNo, CropId, CropName, SF_No, Bogam, Std_Crops, GrpNo, CultMon, SrcIdx 
                    Order by CropId, GrpNo "

        Else
            ' Single quotes in sLType are doubled so the value stays inside the SQL string
            ' literal.
            sSQL = "Select *, CropExt as Crop_Ext from Qry_1A Where LTName = '" & Replace(sLType, "'", "''") & "' and Monthh = " & intMon & " and Class_ID <> 2 and CropExt > 0 
                    Order by CropID, GrpNo, OrdNo "

        End If

        dt1 = cDB.FillData(sSQL, CN, True)

        With xlSheet
            For lRec As Integer = 0 To dt1.Rows.Count - 1

                SetBorder(xlSheet, lRow)
                ' The first record of the call labels its row with the land type and crop name.
                If iRecs = 1 Then
                    .Cells("B" & lRow).Value = sLType
                    .Cells("D" & lRow).Value = cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True)
                End If

                ' On the 25th record a page break is added at lRow, the counter restarts, and the
                ' labels are written one row below the break.
                If iRecs = 25 Then
                    .HorizontalPageBreaks.Add(lRow)
                    iRecs = 1
                    .Cells("B" & lRow + 1).Value = sLType
                    .Cells("D" & lRow + 1).Value = cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True)
                End If

                ' A crop change closes the previous crop with a SUB TOT row; for the first crop
                ' sCrop is empty, so only sCrop is set.
                If sCrop <> cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True) Then
                    If sCrop <> "" Then
                        .Range("F" & lRow).Value = "SUB TOT"
                        .Range("F" & lRow).Font.Bold = True
                        ' With C = 4 after three rows of a crop, this becomes =SUM(R[-3]C:R[-1]C),
                        ' the three rows directly above in the same column.
                        .Range("H" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                        .Range("H" & lRow).Font.Bold = True
                        .Range("J" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                        .Range("J" & lRow).Font.Bold = True
                        .Range("L" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                        .Range("L" & lRow).Font.Bold = True
                        .Range("N" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                        .Range("N" & lRow).Font.Bold = True
                        C = 1
                        ' The subtotal takes the current row, so the new crop's first record is
                        ' written on the next row, which gets its own labels.
                        lRow += 1
                        .Cells("B" & lRow).Value = sLType

                        .Cells("D" & lRow).Value = cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True)
                    End If
                    sCrop = cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True)
                    SetBorder(xlSheet, lRow)
                End If

                .Cells("F" & lRow).Value = cGen.TrimQ(dt1.Rows(lRec).Item("SF_No"), False, True)

                ' Bogam 1 sends the extent to H, any other value to J; Val treats a non-numeric
                ' value as 0, so such rows land in J.
                If Val(dt1.Rows(lRec).Item("Bogam")) = 1 Then
                    .Cells("H" & lRow).SetValueFromText(cGen.TrimQ(dt1.Rows(lRec).Item("Crop_Ext"), False, True))
                Else
                    .Cells("J" & lRow).SetValueFromText(cGen.TrimQ(dt1.Rows(lRec).Item("Crop_Ext"), False, True))
                End If

                ' Rows whose SrcIdx is 1 have their extent written a second time into L or N, so
                ' those columns total only that subset.
                If dt1.Rows(lRec).Item("SrcIdx") = 1 Then
                    If Val(dt1.Rows(lRec).Item("Bogam")) = 1 Then
                        .Cells("L" & lRow).SetValueFromText(cGen.TrimQ(dt1.Rows(lRec).Item("Crop_Ext"), False, True))
                    Else
                        .Cells("N" & lRow).SetValueFromText(cGen.TrimQ(dt1.Rows(lRec).Item("Crop_Ext"), False, True))
                    End If
                End If


                lRow += 1
                iRecs += 1
                C += 1
            Next

            ' Runs only when at least one record was written; the TOTAL covers the C - 1 rows
            ' since the last SUB TOT, so it adds up the last crop only.
            If iRecs > 1 Then
                SetBorder(xlSheet, lRow)
                .Range("F" & lRow).Value = "TOTAL"
                .Range("F" & lRow).Font.Bold = True
                .Range("H" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                .Range("H" & lRow).Font.Bold = True
                .Range("J" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                .Range("J" & lRow).Font.Bold = True
                .Range("L" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                .Range("L" & lRow).Font.Bold = True
                .Range("N" & lRow).Formula = "=SUM(R[-" & C - 1 & "]C:R[-1]C)"
                .Range("N" & lRow).Font.Bold = True
                .HorizontalPageBreaks.Add(lRow)
                lRow += 1
                iRecs += 1
                C += 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fills the main sheet for month intMon, starting at row 8, and when rows exist it switches
    ''' the caller's xlSheet to the workbook's second sheet. Because xlSheet is ByRef, the caller's
    ''' variable ends up pointing at that sheet. With no rows, only B2 and the status label change.
    ''' </summary>
    Private Sub Create_Rec(ByRef xlWb As Workbook, ByRef xlSheet As Worksheet, intMon As Integer)

        Dim sSQL As String = "", sSheet As String = "", sCrop As String = ""
        Dim sLType As String = ""
        Dim iRecs As Integer = 1
        Dim dt1 As DataTable = New DataTable

        lblStatus.Text = "Please wait Exporting Village Accounts 1 ..."
        ' Lets the status text paint before the export loop runs.
        DoEvents()
        lblStatus.Refresh()

        lRow = 8

        ' The sheet is looked up again in xlWb by its upper-cased name, and xlSheet is replaced
        ' with that instance.
        sSheet = xlSheet.Name.ToUpper.ToString
        xlSheet = xlWb.Sheets(sSheet)
        xlSheet.Range("B2").Value = cDB.GetValueAt(CN, "Select TamMon from Tbl_Mon Where Monthh = " & intMon, "")

        ' Only Class_ID 1 and 3 rows with a positive CropID are read, sorted by Class_ID first.
        sSQL = "Select * from Qry_1A Where (Class_ID = 1 or Class_ID= 3) and Monthh = " & intMon & " and CropID > 0 "

        sSQL &= " ORDER BY Class_ID, CropID, GrpNo, OrdNo "

        dt1 = cDB.FillData(sSQL, CN, True)

        If dt1.Rows.Count > 0 Then
            With xlSheet

                For lRec As Integer = 0 To dt1.Rows.Count - 1
                    SetBorder(xlSheet, lRow)

                    ' A new group starts whenever LTName differs from the previous row's, so
                    ' grouping follows the ORDER BY rather than distinct names. lRow > 8 skips the
                    ' closing step for the very first group.
                    If sLType <> cGen.TrimQ(dt1.Rows(lRec).Item("LTName"), False, True) Then
                        If lRow > 8 Then
                            .Range("F" & lRow).Value = "GRAND TOTAL"
                            ' iRecs - 1 rows are summed back to the previous B/F row or the group
                            ' start. When iRecs is 26, the row just above is a page TOTAL, so the
                            ' range ends at R[-2] to leave it out. Example: iRecs 26 gives
                            ' R[-25]C:R[-2]C, the 24 data rows.
                            .Range("H" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                            .Range("H" & lRow).Font.Bold = True
                            .Range("J" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                            .Range("J" & lRow).Font.Bold = True
                            .Range("L" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                            .Range("L" & lRow).Font.Bold = True
                            .Range("N" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                            .Range("N" & lRow).Font.Bold = True

                            .HorizontalPageBreaks.Add(lRow)
                            lRow += 1

                            sCrop = ""
                            iRecs = 1
                            ' sLType still holds the group being closed here, because it is only
                            ' replaced afterwards, so the abstract is written for that previous
                            ' type.
                            Create_Crop_Abs(xlSheet, sLType, intMon, False)
                            .HorizontalPageBreaks.Add(lRow)
                            lRow += 1
                            SetBorder(xlSheet, lRow)
                        End If
                        sLType = cGen.TrimQ(dt1.Rows(lRec).Item("LTName"), False, True)
                        .Cells("B" & lRow).Value = sLType
                    Else
                        ' iRecs is 26 only right after a page TOTAL. The next row of the same type
                        ' starts with a B/F row that copies that TOTAL via =R[-1]C, and iRecs
                        ' restarts at 2 so later sums include the B/F row.
                        If iRecs = 26 Then
                            .Calculate()
                            .Range("F" & lRow).Value = "B/F"
                            .Range("H" & lRow).Formula = "=R[-1]C"
                            .Range("H" & lRow).Font.Bold = True
                            .Range("J" & lRow).Formula = "=R[-1]C"
                            .Range("J" & lRow).Font.Bold = True
                            .Range("L" & lRow).Formula = "=R[-1]C"
                            .Range("L" & lRow).Font.Bold = True
                            .Range("N" & lRow).Formula = "=R[-1]C"
                            .Range("N" & lRow).Font.Bold = True
                            lRow += 1
                            SetBorder(xlSheet, lRow)
                            .Cells("B" & lRow).Value = sLType
                            iRecs = 2

                        End If
                    End If

                    ' The crop name is written only on the first row of each crop, or again after
                    ' a page TOTAL clears sCrop.
                    If sCrop <> cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True) Then
                        .Cells("D" & lRow).Value = cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True)
                        sCrop = cGen.TrimQ(dt1.Rows(lRec).Item("CropName"), False, True)
                    End If
                    .Cells("F" & lRow).Value = cGen.TrimQ(dt1.Rows(lRec).Item("SF_No"), False, True)


                    If Val(dt1.Rows(lRec).Item("Bogam")) = 1 Then
                        .Cells("H" & lRow).SetValueFromText(dt1.Rows(lRec).Item("CropExt"))
                    Else
                        .Cells("J" & lRow).SetValueFromText(dt1.Rows(lRec).Item("CropExt"))
                    End If

                    If dt1.Rows(lRec).Item("SrcIdx") = 1 Then
                        If Val(dt1.Rows(lRec).Item("Bogam")) = 1 Then
                            .Cells("L" & lRow).SetValueFromText(dt1.Rows(lRec).Item("CropExt"))
                        Else
                            .Cells("N" & lRow).SetValueFromText(dt1.Rows(lRec).Item("CropExt"))
                        End If
                    End If

                    lRow += 1

                    iRecs += 1

                    ' iRecs reaches 25 after 24 data rows, or after a B/F row plus 23 data rows,
                    ' so R[-24] covers the whole page block. Example: B/F then 23 rows sums the
                    ' carried value and those 23 extents.
                    If iRecs = 25 Then
                        SetBorder(xlSheet, lRow)
                        .Cells("F" & lRow).Value = "TOTAL"
                        .Cells("H" & lRow).Formula = "=SUM(R[-24]C:R[-1]C)"
                        .Cells("H" & lRow).Font.Bold = True
                        .Cells("J" & lRow).Formula = "=SUM(R[-24]C:R[-1]C)"
                        .Cells("J" & lRow).Font.Bold = True
                        .Cells("L" & lRow).Formula = "=SUM(R[-24]C:R[-1]C)"
                        .Cells("L" & lRow).Font.Bold = True
                        .Cells("N" & lRow).Formula = "=SUM(R[-24]C:R[-1]C)"
                        .Cells("N" & lRow).Font.Bold = True
                        ' Pushing iRecs to 26 signals the B/F step on the next row, and clearing
                        ' sCrop repeats the crop name on the new page.
                        iRecs += 1
                        lRow += 1
                        sCrop = ""
                    End If

                Next

                ' The closing grand total for the last LTName uses the same range rule as the one
                ' written when the type changes.
                SetBorder(xlSheet, lRow)
                .Cells("F" & lRow).Value = "GRAND TOTAL"
                .Cells("H" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                .Range("H" & lRow).Font.Bold = True
                .Cells("J" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                .Range("J" & lRow).Font.Bold = True
                .Cells("L" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                .Range("L" & lRow).Font.Bold = True
                .Cells("N" & lRow).Formula = "=SUM(R[-" & iRecs - 1 & "]C:R[-" & If(iRecs = 26, 2, 1) & "]C)"
                .Range("N" & lRow).Font.Bold = True

                .HorizontalPageBreaks.Add(lRow)
                lRow += 1
                Create_Crop_Abs(xlSheet, sLType, intMon, False)
                .HorizontalPageBreaks.Add(lRow)
                lRow += 1
                ' Called once, after the last group's abstract, at the row following that
                ' abstract.
                Create_Crop_LType_Abs(xlSheet, intMon)

            End With

            RangeExtensions.AutoFitColumns(xlSheet.Range("A:O"))

            xlSheet = xlWb.Sheets.Item(2)
            xlWb.Worksheets.ActiveWorksheet = xlSheet
        End If
    End Sub

    ''' <summary>
    ''' Writes a TOTAL row at lRow summing the iLines - 2 rows directly above in H to K, and also in
    ''' L to O unless blnAbs is True. Example: iLines 7 gives =SUM(R[-5]C:R[-1]C). lRow is not
    ''' advanced here, so the caller moves past the row.
    ''' </summary>
    Private Sub Set_Total_Manavari(ByRef xlSheet As Worksheet, iLines As Integer, Optional blnAbs As Boolean = False)
        SetBorder(xlSheet, lRow)
        With xlSheet
            .Cells("F" & lRow).Value = "TOTAL"
            .Cells("H" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
            .Cells("H" & lRow).Font.Bold = True
            .Cells("I" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
            .Cells("I" & lRow).Font.Bold = True
            .Cells("J" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
            .Cells("J" & lRow).Font.Bold = True
            .Range("K" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
            .Cells("K" & lRow).Font.Bold = True
            If blnAbs = False Then
                .Cells("L" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
                .Cells("L" & lRow).Font.Bold = True
                .Cells("M" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
                .Cells("M" & lRow).Font.Bold = True
                .Cells("N" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
                .Cells("N" & lRow).Font.Bold = True
                .Cells("O" & lRow).Formula = "=SUM(R[-" & iLines - 2 & "]C:R[-1]C)"
                .Cells("O" & lRow).Font.Bold = True
            End If

        End With
    End Sub

End Class
