' Builds one land type's block of a monthly crop-extent worksheet. It queries Qry_1A for that type
' and month and writes one row per record: survey number in F, extent in H or J by Bogam, and the
' same extent again in L or N when SrcIdx is 1. A SUMIF subtotal row is added whenever the crop
' name changes. Pages are cut at a line count read from the INI file, with a TOTAL row, a page
' break and a B/F row carrying that total forward. Writing starts at the shared row cursor lRow
' and leaves it on the next free row, so a later call continues below. Option Compare Text makes
' the type and crop-name comparisons case-insensitive.
Option Compare Text

#Region "Imports"
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports GemBox.Spreadsheet
Imports lanbeTra
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSpreadsheet
Imports System.Configuration.ConfigurationManager
Imports DevExpress.Spreadsheet.Charts
Imports DevExpress.XtraSpreadsheet.Commands
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Data.OleDb
Imports Org.BouncyCastle.Asn1.Cms
Imports PdfFileWriter

#End Region

Partial Public Class frm1A
    Inherits Telerik.WinControls.UI.RadForm

#Region "Create_StdCrops"
    ''' <summary>
    ''' xlSheet receives the rows, sLType both filters Qry_1A.LTName and is written as the label in
    ''' column B, and intMon is matched against Monthh.
    ''' </summary>
    Private Sub Create_StdCrops(ByRef xlSheet As DevExpress.Spreadsheet.Worksheet, sLType As String, intMon As Integer)

        Dim dtQry As New DataTable
        Dim sSQL As String = ""
        Dim sPrev As String = ""
        ' If the setting is not numeric, Val gives 0; because intSNo starts at 1, the in-loop page
        ' break then never fires.
        Dim intNoOfLines As Integer = Val(cIni.IniRead(sINI, "Accts1", "NoOfLines", "25"))
        Dim intSNo As Integer = 1
        ' intSNo is one more than the lines written on the current page, subtotal and B/F rows
        ' included. intCount is one more than the rows since the last subtotal, so each R[-(n-1)]
        ' formula reaches back exactly over those rows.
        Dim intCount As Integer = intSNo

        ' A blank type returns before any query, leaving the sheet and lRow untouched.
        If Trim(sLType) = "" Then Exit Sub

        ' For this one type value the query groups the rows and sums CropExt, so repeated rows
        ' with the same keys collapse into one line. Every other type gets its rows as stored,
        ' also ordered by OrdNo.
        If sLType = "g[wk;Bghf;F" Then
            sSQL = "Select Monthh, TamMon, LTName, PattaNo, CropId, CropName, SF_No, Bogam, Sum(CropExt) as Crop_Ext, Std_Crops, GrpNo, CultMon, SrcIdx from Qry_1A
                    Where LTName = 'g[wk;Bghf;F' and Monthh = " & intMon & " and Class_ID <> 2 and CropExt > 0 Group By Monthh, TamMon, LTName, PattaNo, CropId, CropName, SF_No, Bogam, Std_Crops, GrpNo, CultMon, SrcIdx 
                    Order by CropId, GrpNo "

        Else
            sSQL = "Select *, CropExt as Crop_Ext from Qry_1A Where LTName = '" & Replace(sLType, "'", "''") & "' and Monthh = " & intMon & " and Class_ID <> 2 and CropExt > 0 
                    Order by CropID, GrpNo, OrdNo "
        End If

        ' With no rows the loop is skipped and both counters stay at 1, so neither closing block
        ' writes anything.
        dtQry = cDB.FillData(sSQL, CN, True)

        With xlSheet
            For i = 0 To dtQry.Rows.Count - 1
                SetBorder(xlSheet, lRow)

                ' The first line of the block and the first line after a B/F row carry the type
                ' and crop labels.
                If intSNo = 1 Then
                    .Cells("B" & lRow).Value = sLType
                    .Cells("D" & lRow).Value = cGen.TrimQ(dtQry.Rows(i).Item("CropName"), False, True)
                End If

                ' On the first row sPrev is empty, so the crop name is only recorded and no
                ' subtotal is written.
                If sPrev <> cGen.TrimQ(dtQry.Rows(i).Item("CropName"), False, True) Then
                    If sPrev <> "" Then
                        .Range("F" & lRow).Value = "SUB TOT."
                        .Range("F" & lRow).Font.Bold = True
                        .Range("F" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
                        ' With 3 detail rows since the last subtotal, intCount is 4 and the range
                        ' is R[-3] to R[-1]. The criteria sit on column F, and "<>*." skips rows
                        ' whose F text ends in a period (SUB TOT., TOTAL., B/F.). J, L and N shift
                        ' their offsets so the criteria stay on F.
                        .Range("H" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-2]:R[-1]C[-1], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                        .Range("H" & lRow).Font.Bold = True
                        .Range("J" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-4]:R[-1]C[-3], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                        .Range("J" & lRow).Font.Bold = True

                        .Range("L" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-6]:R[-1]C[-5], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                        .Range("L" & lRow).Font.Bold = True
                        .Range("N" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-8]:R[-1]C[-7], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                        .Range("N" & lRow).Font.Bold = True
                        intCount = 1
                        lRow += 1
                        intSNo += 1

                        .Cells("B" & lRow).Value = sLType
                        .Cells("D" & lRow).Value = cGen.TrimQ(dtQry.Rows(i).Item("CropName"), False, True)
                        SetBorder(xlSheet, lRow)
                    End If
                    sPrev = cGen.TrimQ(dtQry.Rows(i).Item("CropName"), False, True)
                End If

                ' The line that reaches the page limit becomes a TOTAL row, and the current record
                ' moves below the break.
                If intSNo = intNoOfLines Then
                    .Range("F" & lRow).Value = "TOTAL."
                    .Range("F" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
                    ' Rows whose F starts with SUB are skipped, so the page's detail rows plus its
                    ' B/F row are added up. Each page total is therefore cumulative.
                    .Range("H" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-2]:R[-1]C[-1], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                    .Range("H" & lRow).Font.Bold = True
                    .Range("J" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-4]:R[-1]C[-3], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                    .Range("J" & lRow).Font.Bold = True

                    .Range("L" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-6]:R[-1]C[-5], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                    .Range("L" & lRow).Font.Bold = True
                    .Range("N" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-8]:R[-1]C[-7], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                    .Range("N" & lRow).Font.Bold = True

                    .HorizontalPageBreaks.Add(lRow)
                    intSNo = 1
                    lRow += 1
                    ' intCount still grows across the TOTAL and B/F rows so the open subtotal
                    ' keeps spanning the whole crop group. Their F text ends in a period, so SUMIF
                    ' leaves them out.
                    intCount += 1

                    '===========================================================

                    SetBorder(xlSheet, lRow)
                    ' Recalculates the sheet at each break, before the B/F row is added.
                    .Calculate()
                    .Range("F" & lRow).Value = "B/F."
                    .Range("F" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
                    ' B/F copies the TOTAL directly above it in the same column, carrying it to
                    ' the top of the new page.
                    .Range("H" & lRow).Formula = "=R[-1]C"
                    .Range("H" & lRow).Font.Bold = True
                    .Range("J" & lRow).Formula = "=R[-1]C"
                    .Range("J" & lRow).Font.Bold = True
                    .Range("L" & lRow).Formula = "=R[-1]C"
                    .Range("L" & lRow).Font.Bold = True
                    .Range("N" & lRow).Formula = "=R[-1]C"
                    .Range("N" & lRow).Font.Bold = True

                    lRow += 1
                    intSNo += 1
                    intCount += 1

                    .Cells("B" & lRow).Value = sLType
                    .Cells("D" & lRow).Value = cGen.TrimQ(dtQry.Rows(i).Item("CropName"), False, True)
                    SetBorder(xlSheet, lRow)
                End If


                ' The extent is written through SetValueFromText, so numeric text is stored as a
                ' number that the SUMIF formulas can add.
                .Cells("F" & lRow).Value = cGen.TrimQ(dtQry.Rows(i).Item("SF_No"), False, True)
                If Val(dtQry.Rows(i).Item("Bogam")) = 1 Then
                    .Cells("H" & lRow).SetValueFromText(cGen.TrimQ(dtQry.Rows(i).Item("Crop_Ext"), False, True))
                Else
                    .Cells("J" & lRow).SetValueFromText(cGen.TrimQ(dtQry.Rows(i).Item("Crop_Ext"), False, True))
                End If

                ' SrcIdx 1 rows are counted twice: in H or J and again in L or N, using the same
                ' Bogam split.
                If dtQry.Rows(i).Item("SrcIdx") = 1 Then
                    If Val(dtQry.Rows(i).Item("Bogam")) = 1 Then
                        .Cells("L" & lRow).SetValueFromText(cGen.TrimQ(dtQry.Rows(i).Item("Crop_Ext"), False, True))
                    Else
                        .Cells("N" & lRow).SetValueFromText(cGen.TrimQ(dtQry.Rows(i).Item("Crop_Ext"), False, True))
                    End If
                End If

                lRow += 1
                intSNo += 1
                intCount += 1
            Next

            '========================================
            If intCount > 1 Then
                SetBorder(xlSheet, lRow)
                .Range("F" & lRow).Value = "SUB TOT."
                .Range("F" & lRow).Font.Bold = True
                .Range("F" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
                .Range("H" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-2]:R[-1]C[-1], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                .Range("H" & lRow).Font.Bold = True
                .Range("J" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-4]:R[-1]C[-3], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                .Range("J" & lRow).Font.Bold = True

                .Range("L" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-6]:R[-1]C[-5], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                .Range("L" & lRow).Font.Bold = True
                .Range("N" & lRow).Formula = "=SUMIF(R[-" & intCount - 1 & "]C[-8]:R[-1]C[-7], ""<>*."",R[-" & intCount - 1 & "]C:R[-1]C)"
                .Range("N" & lRow).Font.Bold = True
                ' A subtotal that lands on the page's last line also gets a page break.
                If intSNo = intNoOfLines Then .HorizontalPageBreaks.Add(lRow)

                intSNo = intSNo + 1
                lRow += 1
            End If

            ' The final TOTAL covers the last page (including its B/F row) and is always followed
            ' by a page break.
            If intSNo > 1 Then
                SetBorder(xlSheet, lRow)
                .Range("F" & lRow).Value = "TOTAL."
                .Range("F" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
                .Range("H" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-2]:R[-1]C[-1], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                .Range("H" & lRow).Font.Bold = True

                .Range("J" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-4]:R[-1]C[-3], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                .Range("J" & lRow).Font.Bold = True

                .Range("L" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-6]:R[-1]C[-5], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                .Range("L" & lRow).Font.Bold = True
                .Range("N" & lRow).Formula = "=SUMIF(R[-" & intSNo - 1 & "]C[-8]:R[-1]C[-7], ""<>SUB*"",R[-" & intSNo - 1 & "]C:R[-1]C)"
                .Range("N" & lRow).Font.Bold = True

                .HorizontalPageBreaks.Add(lRow)

                lRow += 1
                intSNo = intSNo + 1
            End If
        End With
    End Sub
#End Region

End Class
