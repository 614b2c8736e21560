' Writes the crop and land-type summary sections of a monthly report into a worksheet, advancing
' the form-level row cursor lRow as each row is filled. Create_Crop_LType_Abs lays out one month's
' crop rows from a crosstab query in page-sized blocks, each with a total and a carried-forward
' row. It then calls Create_Crop_Abs_AsOn, and Print_Land_ABS three times, so the land-type tables
' follow in a fixed order: the month itself, the period up to the previous month, and the period
' up to this month. Every table starts at whatever row lRow holds on entry. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text
Imports DevExpress.XtraSpreadsheet.Import.Xlsx
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSpreadsheet.Model
Imports DevExpress.Office.Utils
Imports DevExpress.Office
Imports DevExpress.XtraSpreadsheet
Partial Public Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Fills columns D to K from Qry_1A_Crop_CrossTab for iMonth. c counts the rows in the current
    ''' page block and decides when a page total is written, while lRow is the sheet cursor shared
    ''' with the other section writers.
    ''' </summary>
    Private Sub Create_Crop_LType_Abs(ByRef xlSheet As DevExpress.Spreadsheet.Worksheet, ByVal iMonth As Integer)
        Dim dt As New DataTable
        Dim sSQL As String
        Dim c As Integer = 1
        Dim blnBfWritten As Boolean = False

        Try
            sSQL = ""
            sSQL = "Select * from Qry_1A_Crop_CrossTab Where Monthh = " & iMonth
            dt = cDB.FillData(sSQL, CN, True)

            ' With no crop rows the crop table is skipped, but the sections after this block still
            ' run.
            If dt.Rows.Count > 0 Then
                With xlSheet
                    For i As Integer = 0 To dt.Rows.Count - 1
                        ' The title and header are written here only for i = 0. A block reset at c
                        ' = 25 writes its own header in the same pass and leaves c above 1, so
                        ' this branch is not reached again.
                        If c = 1 Then
                            SetBorder(xlSheet, lRow)

                            If i = 0 Then
                                ' The title is merged across D:H, but the centring below is
                                ' applied to the wider D:K range.
                                .Range("D" & lRow & ":H" & lRow).Merge()
                                .Range("D" & lRow).Value = "bkhj;j rhFgo bjhFg;g[ tptuk;"
                                .Range("D" & lRow).Font.Bold = True
                                .Range("D" & lRow).Font.UnderlineType = DevExpress.Spreadsheet.UnderlineType.Single
                                .Range("D" & lRow & ":K" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                                .Range("D" & lRow & ":K" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
                                c = c + 1
                                lRow += 1

                                SetBorder(xlSheet, lRow)
                            End If

                            ' This is the column header row: D names the crop, H to J head the
                            ' three category columns and K holds the total.
                            .Range("D" & lRow & ":K" & lRow).Font.Bold = True
                            .Range("D" & lRow & ":K" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                            .Range("D" & lRow & ":K" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center

                            .Range("D" & lRow).Value = "gapu;fs;"
                            .Range("D" & lRow).Font.Bold = True
                            .Range("H" & lRow).Value = "ed;ir"
                            .Range("I" & lRow).Value = "g[d;ir"
                            .Range("J" & lRow).Value = "g[wk;"
                            .Range("K" & lRow).Value = "bkhj;jk;"
                            .Range("D" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center

                            lRow += 1
                            c = c + 1

                            If blnBfWritten Then
                                SetBorder(xlSheet, lRow)

                                .Range("D" & lRow).Value = "gapu;fs;"
                                .Range("H" & lRow).Value = "ed;ir"
                                .Range("I" & lRow).Value = "g[d;ir"
                                .Range("J" & lRow).Value = "g[wk;"
                                .Range("K" & lRow).Value = "bkhj;jk;"
                                .Range("D" & lRow & ":K" & lRow).Font.Bold = True
                                .Range("D" & lRow & ":K" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                                .Range("D" & lRow & ":K" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center

                                lRow += 1
                                c = c + 1

                                SetBorder(xlSheet, lRow)

                                xlSheet.Calculate()

                                .Range("F" & lRow).Value = "B/F"
                                .Range("H" & lRow).Formula = "=R[-2]C"
                                .Range("H" & lRow).Font.Bold = True
                                .Range("I" & lRow).Formula = "=R[-2]C"
                                .Range("I" & lRow).Font.Bold = True
                                .Range("J" & lRow).Formula = "=R[-2]C"
                                .Range("J" & lRow).Font.Bold = True
                                .Range("K" & lRow).Formula = "=R[-2]C"
                                .Range("K" & lRow).Font.Bold = True
                                .Range("D" & lRow & ":K" & lRow).Font.Bold = True
                                .Range("D" & lRow & ":K" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                                .Range("D" & lRow & ":K" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center

                                blnBfWritten = False

                                lRow += 1
                                c = c + 1
                            End If
                        End If

                        ' This check sets the page size. In the first block, title and header
                        ' bring c to 3 and each data row adds one, so c is 3 + i at the start of
                        ' iteration i and the check fires at i = 22, after 22 crop rows. In later
                        ' blocks, header and B/F bring c to 3 and the first data row brings it to
                        ' 4, so 21 rows fit before the next total.
                        If c = 25 Then
                            Set_Total_Manavari(xlSheet, c, True)

                            lRow += 1
                            ' c restarts at 1 for the new block, and blnBfWritten makes the code
                            ' below open that block with a header and a brought-forward row.
                            c = 1
                            blnBfWritten = True
                        End If

                        ' This opens a continuation block: a header row, then a B/F row whose
                        ' R[-2]C formulas copy H to K from the row just before that header.
                        If blnBfWritten Then
                            SetBorder(xlSheet, lRow)
                            .Range("D" & lRow).Value = "gapu;fs;"
                            .Range("H" & lRow).Value = "ed;ir"
                            .Range("I" & lRow).Value = "g[d;ir"
                            .Range("J" & lRow).Value = "g[wk;"
                            .Range("K" & lRow).Value = "bkhj;jk;"
                            .Range("D" & lRow & ":K" & lRow).Font.Bold = True
                            .Range("D" & lRow & ":K" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                            .Range("D" & lRow & ":K" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center

                            lRow += 1
                            c = c + 1

                            SetBorder(xlSheet, lRow)
                            xlSheet.Calculate()
                            .Range("F" & lRow).Value = "B/F"
                            .Range("H" & lRow).Formula = "=R[-2]C"
                            .Range("H" & lRow).Font.Bold = True
                            .Range("I" & lRow).Formula = "=R[-2]C"
                            .Range("I" & lRow).Font.Bold = True
                            .Range("J" & lRow).Formula = "=R[-2]C"
                            .Range("J" & lRow).Font.Bold = True
                            .Range("K" & lRow).Formula = "=R[-2]C"
                            .Range("K" & lRow).Font.Bold = True
                            .Range("D" & lRow & ":K" & lRow).Font.Bold = True
                            xlSheet.Calculate()
                            .Range("D" & lRow & ":K" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                            .Range("D" & lRow & ":K" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
                            blnBfWritten = False
                            lRow += 1
                            c = c + 1
                        End If

                        SetBorder(xlSheet, lRow)
                        ' Category cells use SetValueFromText, so numeric text is stored as
                        ' numbers and the total formulas can add them.
                        .Range("D" & lRow).Value = cGen.TrimQ(dt.Rows(i)("CropName"), False, True)

                        ' A crosstab column may be absent from the result, so each one is checked
                        ' first. A missing column leaves its cell empty instead of throwing on the
                        ' row indexer.
                        If cDB.FieldExists(dt, "ed;ir") Then .Range("H" & lRow).SetValueFromText(cGen.TrimQ(dt.Rows(i)("ed;ir"), False, True))
                        If cDB.FieldExists(dt, "g_d;ir") Then .Range("I" & lRow).SetValueFromText(cGen.TrimQ(dt.Rows(i)("g_d;ir"), False, True))
                        If cDB.FieldExists(dt, "g_wk;Bghf;F") Then .Range("J" & lRow).SetValueFromText(cGen.TrimQ(dt.Rows(i)("g_wk;Bghf;F"), False, True))

                        ' CropExtt is read without a check, so the query must always return that
                        ' column.
                        .Range("K" & lRow).SetValueFromText(cGen.TrimQ(dt.Rows(i)("CropExtt"), False, True))
                        c = c + 1
                        lRow += 1
                    Next
                    ' After the last crop row, c is bumped once more before the closing total. A
                    ' page break at lRow then separates the crop table from the sections that
                    ' follow.
                    c = c + 1
                    Set_Total_Manavari(xlSheet, c, True)

                    .HorizontalPageBreaks.Add(lRow)

                    lRow += 1
                End With
            End If
            ' These calls run whether or not crop rows were found. Print_Land_ABS with 1, 2 and 3
            ' appends the month, previous-period and to-date land tables in that order.
            c = c + 1
            Create_Crop_Abs_AsOn(xlSheet, iMonth, False)
            c = c + 1
            Print_Land_ABS(xlSheet, iMonth, 1)
            Print_Land_ABS(xlSheet, iMonth, 2)
            Print_Land_ABS(xlSheet, iMonth, 3)
        Catch ex As Exception
            ' Any failure in the query or the sheet is reported through Msg, and the remaining
            ' sections are not written.
            Msg(ex.Message, False, "", True)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Writes one land-type table for the period chosen by iCmd: 1 is the month itself, 2 is the
    ''' period up to the month before, and 3 is the period up to and including the month. Any other
    ''' iCmd, or an iMonth outside 1 to 12, returns without writing anything.
    ''' </summary>
    Private Sub Print_Land_ABS(ByRef xlSheet As DevExpress.Spreadsheet.Worksheet, ByVal iMonth As Integer, iCmd As Byte)
        Dim c As Integer = 1
        Dim sK As String = ""
        Dim sQ As String = ""
        Dim sWID As String = ""
        Dim sMonth As String = ""
        Dim sSQL As String = ""
        Dim dt As DataTable = New DataTable
        Dim dt2 As DataTable = New DataTable
        Dim iMaxVal As Integer
        Dim i As Integer

        sQ = "Select LTName "
        ' Sum([1]) and Sum([2]) are added only when the crosstab has those columns. For that
        ' reason the later reads of Bogam1 and Bogam2 are guarded the same way.
        If cDB.FieldExists(CN, "Qry_1A_Crop_Bogam_Src_CrossTab", "1") Then sQ = sQ & ", Sum([1]) As Bogam1 "
        If cDB.FieldExists(CN, "Qry_1A_Crop_Bogam_Src_CrossTab", "2") Then sQ = sQ & ", Sum([2]) As Bogam2 "
        sQ = sQ & " from Qry_1A_Crop_Bogam_Src_CrossTab Where "

        iMaxVal = 0

        With xlSheet
            Select Case iCmd
                Case 1
                    sMonth = "nk;khj rhFgo"
                    sWID = " Monthh = " & iMonth

                Case 2 To 3
                    If iCmd = 2 Then
                        sMonth = "Kd; khj rhFgo"
                        ' iMaxVal moves the end month back by one for the previous-period table.
                        iMaxVal = 1
                    Else
                        sMonth = "nk;khjk; tiu"
                        iMaxVal = 0
                    End If

                    ' Periods start in April, or in July when blnFromJuly is set, so early
                    ' calendar months wrap over the year end. With an April start, iMonth 2 and
                    ' iCmd 2 give months 4 to 12 or up to 1. iMonth 9 and iCmd 2 give 4 to 8, and
                    ' iMonth 9 and iCmd 3 give 4 to 9.
                    Select Case iMonth
                        Case 1 To (IIf(blnFromJuly, 6, 3))
                            sWID = " ((Monthh between " & IIf(blnFromJuly, "7", "4") & " And 12) Or (Monthh <= " & (iMonth - iMaxVal) & ")) "
                        ' In the first month of the period, iCmd 2 filters on the fixed value 20
                        ' rather than on a calendar month, and iCmd 3 filters on that month alone.
                        Case (IIf(blnFromJuly, 7, 4))
                            If iCmd = 2 Then
                                sWID = " (Monthh = 20) "
                            Else
                                sWID = " (Monthh = " & iMonth & ") "
                            End If
                        Case (IIf(blnFromJuly, 8, 5)) To 12
                            sWID = " (Monthh between " & IIf(blnFromJuly, "7", "4") & " And " & (iMonth - iMaxVal) & ") "
                        Case Else
                            Exit Sub
                    End Select
                Case Else
                    Exit Sub
            End Select

            sK = ""
            sSQL = ""
            ' Only land types with LIDX from 1 to 4 are listed, in LIDX order. If there are none,
            ' no row is written at all.
            dt = cDB.FillData("Select * from Tbl_LType Where (LIDX between 1 and 4) Order by LIDx ASC", CN, True)
            If dt.Rows.Count > 0 Then
                ' The section title is written only for the month table, above its first land row.
                If iCmd = 1 Then
                    SetBorder(xlSheet, lRow)
                    .Range("D" & lRow & ":F" & lRow).Merge()
                    .Range("D" & lRow).Value = "gapu; rhFgo bjhFg;g[ tptuk;"
                    .Range("D" & lRow).Font.Bold = True
                    .Range("D" & lRow).Font.UnderlineType = DevExpress.Spreadsheet.UnderlineType.Single
                    .Range("D" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
                    .Range("D" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
                    lRow += 1
                    c = c + 1

                    iCmd = iCmd + 1
                End If
                For i = 0 To dt.Rows.Count - 1
                    sK = cGen.TrimQ(dt.Rows(i)("LTName"), False, True)
                    SetBorder(xlSheet, lRow)
                    ' The period label goes in column B on the first land row only.
                    If i = 0 Then .Range("B" & lRow).Value = sMonth
                    .Range("D" & lRow).Value = sK

                    ' Each land name is quoted directly into the SQL, and the period condition
                    ' sWID follows AND before the grouping.
                    sSQL = sQ & " LTName = '" & sK & "' AND " & sWID & " Group by LTName"
                    dt2 = cDB.FillData(sSQL, CN, True)
                    ' H and J take the sums across all sources. L and N repeat the same query
                    ' restricted to SrcIdx = 1.
                    If dt2.Rows.Count > 0 Then
                        If cDB.FieldExists(dt2, "Bogam1") Then .Range("H" & lRow).SetValueFromText(cGen.TrimQ(dt2.Rows(0)("Bogam1"), False, True))
                        If cDB.FieldExists(dt2, "Bogam2") Then .Range("J" & lRow).SetValueFromText(cGen.TrimQ(dt2.Rows(0)("Bogam2"), False, True))

                        sSQL = sQ & " SrcIdx = 1 and LTName = '" & sK & "' AND " & sWID & " Group by LTName"
                        If cDB.FieldExists_SQL(CN, sSQL, "Bogam1") Then .Range("L" & lRow).SetValueFromText(CStr(cDB.GetValueAt(CN, sSQL, "Bogam1")))
                        If cDB.FieldExists_SQL(CN, sSQL, "Bogam2") Then .Range("N" & lRow).SetValueFromText(CStr(cDB.GetValueAt(CN, sSQL, "Bogam2")))

                        lRow += 1
                        c = c + 1
                    Else
                        SetBorder(xlSheet, lRow)
                        If i = 0 Then .Range("B" & lRow).Value = sMonth
                        .Range("D" & lRow).Value = sK
                        lRow += 1
                        c = c + 1
                    End If
                Next i
                SetBorder(xlSheet, lRow)

                .Range("D" & lRow).Value = "bkhj;jk; "
                .Range("D" & lRow).Font.Bold = True
                ' c - 1 counts the rows written since this table began. For iCmd 2 or 3 with four
                ' land types, c is 5, so SUM(R[-4]C:R[-1]C) covers exactly those rows. For iCmd 1
                ' the title row makes c 6 and the range starts at the title, which holds nothing
                ' in these columns.
                .Range("H" & lRow).Formula = "=SUM(R[-" & (c - 1) & "]C:R[-1]C)"
                .Range("H" & lRow).Font.Bold = True
                .Range("J" & lRow).Formula = "=SUM(R[-" & (c - 1) & "]C:R[-1]C)"
                .Range("J" & lRow).Font.Bold = True
                .Range("L" & lRow).Formula = "=SUM(R[-" & (c - 1) & "]C:R[-1]C)"
                .Range("L" & lRow).Font.Bold = True
                .Range("N" & lRow).Formula = "=SUM(R[-" & (c - 1) & "]C:R[-1]C)"
                .Range("N" & lRow).Font.Bold = True

                lRow += 1
                c = c + 1

                ' A bordered empty row separates this table from the next one.
                SetBorder(xlSheet, lRow)

                lRow += 1
                c = c + 1
            End If
        End With
    End Sub

End Class
