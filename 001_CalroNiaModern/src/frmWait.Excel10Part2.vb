' Exports the 10-Part-2 land figures for the current village and fasli into a copy of a
' spreadsheet template, then opens the saved file. Excel10Part2 makes sure the output folder
' exists, extracts the template from the packaged zip into the user's application-data folder and
' copies it to a per-village file name; only then is the workbook loaded. The first sheet gets one
' row per patta, each with its own formulas, and a totals row that is either summed on the sheet
' or read from Tbl_Abstract. The second sheet gets abstract amounts only when Tbl_Abstract has
' rows and the copy is licensed. The workbook is saved in Finally, so a cancelled or failed export
' still writes whatever was filled in.
Imports Telerik.WinControls
Imports Telerik.Data.Core
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports DevExpress.Spreadsheet

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

#Region " Excel 2010 Export "
    Private Sub Excel10Part2()
        Dim oWB As New Workbook
        Dim oWs As DevExpress.Spreadsheet.Worksheet
        ' Output name gets a village-number prefix only when VillNo is above zero, e.g. VillNo 3
        ' gives "3-" before the fasli; VillNo 0 gives no prefix.
        Dim sNewFile As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-10Part2.xlsx"
        ' Data rows on the first sheet start at row 5; iStart keeps that row for the border range
        ' after xPos has moved past the totals row.
        Dim xPos As Integer = 5
        Dim iStart As Integer = xPos

        Dim dtTotal As New DataTable
        Dim cFile As New lanbeTra.clsFileOP

        ' The template copy below writes into this village folder, so the folder is created when
        ' absent.
        If Not cFile.FolderIsExists(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode) Then
            cFile.CreateDirectory(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode, False)
        End If

        If Not cF.FolderIsExists(cGen.AddSlash(Environ("APPDATA"), "\") & "Template") Then
            cF.CreateDirectory(cGen.AddSlash(Environ("APPDATA"), "\") & "Template", False)
        End If

        Dim sTemplateFile As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template\10Part2.xlsx"
        Dim cZip As New lanbeTra.clsZip

        If Not cF.FileIsExists(cGen.AppPath & "Template\Template.zip") Then
            Msg("Template File Not Found !", False, "", True)
            Exit Sub
        Else
            ' Only entries matching 10Part2*.xlsx are extracted, into the same Template folder
            ' that sTemplateFile points at.
            cZip.UnZipIT_New(cGen.AppPath & "Template\Template.zip", cGen.AddSlash(Environ("APPDATA"), "\") & "Template", "<ZIP_PASSWORD>", "10Part2*.xlsx")
        End If

        ' The extraction may still not produce the file, so it is checked before copying.
        If Not cFile.FileIsExists(sTemplateFile) Then
            Msg("Source File not Found !", False, "", True)
            Exit Sub
        Else
            cFile.CopyFile(sTemplateFile, sNewFile, True, False, False)
        End If

        If Not cFile.FileIsExists(sNewFile) Then
            Msg("Destination File not Found !", False, "", True)
            Exit Sub
        End If

        MousePointer(1)
        Try

            Dim sStat As String = ""
            StatusMsg("Exporting 10-Part-2 Details.. Please wait ...")
            UpdateDialog("Exporting 10-Part-2 Details... Please wait ...", 0, 100)
            MousePointer(1)

            ' The copy is loaded, not the template, so the template stays unchanged and the save
            ' in Finally writes to sNewFile.
            oWB.LoadDocument(sNewFile)

            ' R1C1 style is needed because every formula below uses relative RC notation, e.g.
            ' "=RC[-1]*5" in column E means column D of the same row.
            oWB.DocumentSettings.R1C1ReferenceStyle = True
            oWs = oWB.Sheets(0)
            oWs.Range("B1").Value = VillCode & "." & VillNameWithCode & " fpuhkj;jpd; " & Fasli & "-k; grypf;fhd 10-y; 2 gl;oay; "

            ' Unlicensed runs take only the first 20 rows by Patta_No, which the trial message at
            ' the end reports; rows with Patta_No 0 are left out.
            Dim sSQL As String = "Select " & IIf(blnLicensed, "", " Top 20 ") & " Patta_No, PattaNo, OwnerName, NanchaiExt, (NanchaiExt * 12) As NanchaiValue, PunchaiExt, (PunchaiExt * 5) As PunchaiValue, (NanchaiExt + PunchaiExt) As TotalExt, (NanchaiValue + PunchaiValue) As TotalValue, Int(TotalValue) + 1 As Roundedd from Tbl_10Part2 Where Patta_No <> 0 Order by Patta_No "
            dtTotal = cDB.FillData(sSQL, CN, True)
            PG.Maximum = dtTotal.Rows.Count

            For I As Integer = 0 To dtTotal.Rows.Count - 1

                oWs.Range("B" & xPos).SetValue(dtTotal.Rows(I)("PattaNo"))
                oWs.Range("C" & xPos).SetValue(dtTotal.Rows(I)("OwnerName"))
                ' Sheet layout per row: D punchai extent, E = D×5, F nanchai extent, G = F×12, H =
                ' E+G, I = H rounded up. Example: punchai 2 and nanchai 1.5 give E 10, G 18, H 28,
                ' I 28.
                oWs.Range("D" & xPos).SetValue(dtTotal.Rows(I)("PunchaiExt"))
                oWs.Range("E" & xPos).Formula = "=RC[-1]*5"
                oWs.Range("F" & xPos).SetValue(dtTotal.Rows(I)("NanchaiExt"))
                oWs.Range("G" & xPos).Formula = "=RC[-1]*12"
                oWs.Range("H" & xPos).Formula = "=RC[-3]+RC[-1]"
                oWs.Range("I" & xPos).Formula = "=ROUNDUP(RC[-1], 0)"

                UpdateDialog("Exporting 10-Part-2 Details. Please wait ...", I + 1, 100)

                xPos = xPos + 1

                ' Exit Sub inside Try still runs Finally, so the partial workbook is saved and
                ' disposed, but the file is not opened.
                If blnExit = True Then
                    StatusMsg("")
                    Exit Sub
                End If

            Next
            UpdateDialog("Finalizing 10-Part-2 Details. Please wait ...", PG.Maximum, 100)

            ' Skips one row, leaving a blank row between the last patta and the totals row.
            xPos = xPos + 1

            oWs.Range("C" & xPos).Value = "Mf bkhj;jk;"

            If frm10Part2.chkAbs.Checked = False Then
                ' The offset xPos-5 reaches back to row 5. Example: 3 patta rows fill rows 5–7,
                ' xPos ends the loop at 8 and becomes 9, so R[-4]C:R[-1]C sums rows 5–8, the blank
                ' row included.
                oWs.Range("D" & xPos).Formula = "=SUM(R[-" & xPos - 5 & "]C:R[-1]C)"
                oWs.Range("E" & xPos).Formula = "=SUM(R[-" & xPos - 5 & "]C:R[-1]C)"
                oWs.Range("F" & xPos).Formula = "=SUM(R[-" & xPos - 5 & "]C:R[-1]C)"
                oWs.Range("G" & xPos).Formula = "=SUM(R[-" & xPos - 5 & "]C:R[-1]C)"
                oWs.Range("H" & xPos).Formula = "=SUM(R[-" & xPos - 5 & "]C:R[-1]C)"
                oWs.Range("I" & xPos).Formula = "=SUM(R[-" & xPos - 5 & "]C:R[-1]C)"
            Else
                ' Abstract totals use the same multipliers as the row formulas: OrdNo 1 extent ×5
                ' into E, OrdNo 2 extent ×12 into G, and H holds both values added.
                Dim dClassExt As Double = 0
                Dim dClassValTot As Double = 0

                dClassExt = Val(cDB.GetValueAt(CN, "Select ClassExt from Tbl_Abstract Where OrdNo = 1", ""))

                oWs.Range("D" & xPos).SetValue(dClassExt)
                dClassValTot = dClassExt * 5
                oWs.Range("E" & xPos).SetValue(dClassValTot)

                dClassExt = Val(cDB.GetValueAt(CN, "Select ClassExt from Tbl_Abstract Where OrdNo = 2", ""))
                oWs.Range("F" & xPos).SetValue(dClassExt)
                oWs.Range("G" & xPos).SetValue(dClassExt * 12)

                dClassValTot += dClassExt * 12
                oWs.Range("H" & xPos).SetValue(dClassValTot)

                oWs.Range("I" & xPos).Formula = "=ROUNDUP(RC[-1], 0)"
            End If

            oWs.Range("A" & xPos & ":O" & xPos).Font.Bold = True
            oWs.Range("D" & xPos & ":O" & xPos).Font.Size = 12

            ' Formula results are computed before the sheet is saved.
            oWs.Calculate()

            ' Borders run from the first data row through the totals row across columns B to I.
            oWs.Range("B" & iStart & ":I" & xPos).Borders.SetAllBorders(System.Drawing.Color.Black, BorderLineStyle.Thin)

            UpdateDialog("Abstracting 10-Part-2 Details. Please wait ...", PG.Minimum, 200)

            ' The second sheet of the template holds the abstract.
            oWs = oWB.Sheets(1)
            oWs.Range("A1").Value = Taluk & " tl;lk;, " & VillCode & "." & VillNameWithCode
            oWs.Range("H1").Value = Fasli & "-k; gryp - 10-y; 2 bjhFg;g[ "
            If cDB.RecFound("Select * from Tbl_Abstract", CN) And blnLicensed Then
                Dim dtProceed As DataTable = Nothing

                dtProceed = cDB.FillData("Select Top 2 * from Tbl_Abstract Order by OrdNo", CN, True)
                ' cc starts at 65, the code for column A; each abstract row fills two adjacent
                ' cells on row 5, extent then value, so two rows fill A5 to D5.
                Dim cc = 65
                For I As Integer = 0 To dtProceed.Rows.Count - 1
                    oWs.Range(Chr(cc) & "5").SetValue(dtProceed.Rows(I)("ClassExt"))
                    cc += 1
                    oWs.Range(Chr(cc) & "5").SetValue(dtProceed.Rows(I)("ClassValue"))
                    cc += 1
                Next

                dtProceed = Nothing
                Dim dCitizen As Double = 0
                Dim dApplicant As Double = 0
                Dim dRoundApp As Double = 0
                Dim dRoundCit As Double = 0
                Dim iAbsSum As Integer = 0
                Dim drReader As DataRow = Nothing

                ' dCitizen first holds the summed total value, written to J5; dApplicant holds the
                ' summed rounded value.
                sSQL = "Select Sum(TotalValue) as TotVal, Sum(Roundedd) as RoundVal from QryBMemo_14 "
                drReader = cDB.GetRowValueAt(sSQL, CN)
                If drReader IsNot Nothing Then
                    dCitizen = Val(cGen.TrimQ(drReader("TotVal"), False, True))
                    dApplicant = Val(cGen.TrimQ(drReader("RoundVal"), False, True))
                End If
                drReader = Nothing

                If dCitizen > 0 Then

                    oWs.Range("J5").Value = dCitizen

                End If

                sSQL = "Select LR_Amt, TwoC from Tbl_Pref Where PIdx = 1"
                drReader = cDB.GetRowValueAt(sSQL, CN)
                If drReader IsNot Nothing Then
                    dRoundApp = Val(drReader("LR_Amt"))
                    ' dCitizen is reused here, so after this point it holds TwoC, not the total
                    ' value written to J5.
                    dCitizen = Val(drReader("TwoC"))
                End If
                drReader = Nothing

                ' Each amount is also written in H9 to H11 with SpellNumber's wording, and is
                ' skipped when zero or less.
                If dRoundApp > 0 Then
                    oWs.Range("I7").SetValue(dRoundApp)
                    oWs.Range("H9").Value = "Rs." & dRoundApp & "/- (" & cGen.SpellNumber(dRoundApp.ToString) & ") "
                End If

                If dApplicant > 0 Then
                    oWs.Range("J7").SetValue(dApplicant)
                    oWs.Range("H10").Value = "Rs." & dApplicant & "/- (" & cGen.SpellNumber(dApplicant.ToString) & ") "
                End If

                If dCitizen > 0 Then
                    oWs.Range("H11").Value = "Rs." & dCitizen & "/- (" & cGen.SpellNumber(dCitizen.ToString) & ") "
                End If

            End If

            oWs.Calculate()
            UpdateDialog("Abstracting 10-Part-2 Details. Please wait ...", PG.Maximum, 100)

            ' The first sheet is made active so the saved file opens on the detail rows.
            oWB.Worksheets.ActiveWorksheet = oWB.Worksheets(0)

            MousePointer(0)
            StatusMsg("10-Part-2 Exported Successfully !")
            DoEvents()
            UpdateDialog("10-Part-2 Exported Successfully !", PG.Maximum, 100)
            If blnLicensed Then
                Msg("10-Part-2 Details Exported Successfully !", False, "", True)
            Else
                Msg("Trial Version" & vbCrLf & "Only 20 Records of 10-Part-2 Details Exported Successfully !", False, "", True)
            End If
            StatusMsg("")
        Catch ex As Exception
            Msg(ex.Message, False, "", True)

        Finally
            ' Saving in Finally keeps whatever was filled in, even after an exception or
            ' cancellation.
            oWB.SaveDocument(sNewFile)
            oWB.Dispose()

        End Try

        ' The file can be missing here only if the copy or the save did not produce it.
        If cFile.FileIsExists(sNewFile) Then
            lblStatus.Text = "Opening Exported File ..."
            DoEvents()
            cFile.OpenFile(sNewFile)
            lblStatus.Text = ""
        Else
            Msg("Problem In Exporting !!!", False, "", True)
        End If
    End Sub
#End Region


End Class
