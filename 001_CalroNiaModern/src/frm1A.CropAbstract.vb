' Writes crop summary blocks onto a spreadsheet worksheet from crosstab queries, moving the shared
' row field lRow down as each row is written. Create_Crop_Abs handles one LTName and one month. It
' gets that month's crop codes, turns them into matching name and ID lists with GetCropNames and
' GetCropIDs, saves and reads a pivot query, and writes a paged block followed by a Bogam table.
' Create_Crop_Abs_AsOn writes only a Bogam table, summed over the months from the year's start up
' to iMonth. Both move lRow past what they write so blocks follow one another, and both show
' exceptions through Msg instead of raising them; Option Compare Text makes the string comparisons
' here case-insensitive.
Option Compare Text

Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraSpreadsheet.Commands
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.Spreadsheet
Imports System

Partial Public Class frm1A
	Inherits Telerik.WinControls.UI.RadForm

	''' <summary>
	''' Returns the names of the crops in the comma-separated strCropCodes as one comma-joined
	''' string in CropOrd order; strCropCodes goes into the IN clause as it is, and no matching
	''' crops gives "".
	''' </summary>
	Private Function GetCropNames(ByVal strCropCodes As String) As String
		Dim sFullCrop As String = ""
		Dim CropData As DataTable = Nothing
		CropData = cDB.FillData("Select CropName,CropID from Tbl_Crop Where CropID > 0 and CropId IN (" & strCropCodes & ") Order by CropOrd ASC", CN, True)
		For I As Integer = 0 To CropData.Rows.Count - 1
			sFullCrop = sFullCrop & IIf(sFullCrop = "", "", ",") & cGen.TrimQ(CropData.Rows(I).Item(0), False, True)
		Next I
		CropData.Clear()
		Return sFullCrop
	End Function

	''' <summary>
	''' Runs the same query and order as GetCropNames but joins CropID, so the Nth entry of each
	''' result is the same crop; Create_Crop_Abs relies on that pairing of positions.
	''' </summary>
	Private Function GetCropIDs(ByVal strCropCodes As String) As String
		Dim sFullCode As String = ""
		Dim CropData As DataTable = Nothing
		CropData = cDB.FillData("Select CropName,CropID from Tbl_Crop Where CropID > 0 and CropId IN (" & strCropCodes & ") Order by CropOrd ASC", CN, True)
		For I As Integer = 0 To CropData.Rows.Count - 1
			sFullCode = sFullCode & IIf(sFullCode = "", "", ",") & cGen.TrimQ(CropData.Rows(I).Item(1), False, True)
		Next I
		CropData.Clear()
		Return sFullCode
	End Function

	Private Sub Create_Crop_Abs(ByRef xlSheet As Worksheet, ByVal sLTName As String, ByVal iMonth As Integer, Optional blnManavari As Boolean = False)
		Dim TmpDT As New DataTable
		Dim GrpNo As Integer = lRow
		Dim RowIndex As Integer = 1
		Dim blnYes As Boolean = False
		Dim blnLoadRow As Boolean = False
		Dim sAvailCropCodes As String = ""
		Dim sAvailManavariCrops As String = ""

		' The month's crop list from Tbl_Mon drives both the header columns and the IN filter of
		' the pivot query.
		sAvailCropCodes = cDB.GetValueAt(CN, "Select Crops from Tbl_Mon Where Monthh = " & iMonth, "")
		sAvailManavariCrops = GetCropNames(sAvailCropCodes)
		' When GetCropNames finds no crops, Split returns one empty element, so the column loops
		' below still run once.
		Dim sFullCrops() As String = Split(sAvailManavariCrops, ",", , CompareMethod.Text)
		Dim sFullCode() As String = Split(GetCropIDs(sAvailCropCodes), ",", , CompareMethod.Text)


		Try
			Dim SQL As String = ""

			' The TRANSFORM/PIVOT crosstab gives one row per SF_No, LTName, Monthh, GrpNo and
			' OrdNo, and one column per CropId that has CropExt > 0, named by the ID; a crop with
			' no data gets no column.
			SQL = "TRANSFORM Sum(Qry_1A.CropExt) " &
						  "AS SumOfCropExt " &
						  "SELECT Qry_1A.SF_No, " &
						  "Qry_1A.LTName, " &
						  "Qry_1A.Monthh, " &
						  "Qry_1A.GrpNo, " &
						  "Qry_1A.OrdNo, " &
						  "Sum(Qry_1A.CropExt) AS CropExtTotal " &
						  " FROM Qry_1A WHERE Qry_1A.Class_ID = 2 AND Qry_1A.CropExt > 0" &
						  " and Qry_1A.LTName = '" & Replace(sLTName, "'", "''") & "' and Qry_1A.Monthh = " & iMonth &
						  " and Qry_1A.CropId IN (" & sAvailCropCodes & ") " &
						  " Group BY Qry_1A.SF_No, Qry_1A.LTName, Qry_1A.Monthh, Qry_1A.GrpNo, Qry_1A.OrdNo " &
						  "PIVOT Qry_1A.CropId  "


			' Saved as Qry_Maanavari and then read back below, ordered by GrpNo and OrdNo.
			cDB.CreateProc("Qry_Maanavari", SQL, CN)

			SleepNow(200)

			SQL = "Select * from Qry_Maanavari Order by GrpNo, OrdNo"

			TmpDT = cDB.FillData(SQL, CN, True)

			If TmpDT.Rows.Count > 0 Then

				With xlSheet

					For RI As Integer = 0 To TmpDT.Rows.Count - 1
						blnYes = False

						' RowIndex counts rows in the current block from 1, so a block takes 24
						' rows; the block's total is then written and a new block starts, with
						' blnLoadRow asking for a brought-forward row.
						If RowIndex = 25 Then
							Set_Total_Manavari(xlSheet, RowIndex, False)
							lRow += 1
							RowIndex = 1
							blnLoadRow = True
						End If

						' Header row: LTName in B, a fixed label in D and each crop name in its
						' own column from H onward.
						If RowIndex = 1 Then
							SetBorder(xlSheet, lRow)
							.Range("D" & lRow & ":O" & lRow).Font.Bold = True
							.Range("B" & lRow).Value = sLTName
							.Range("D" & lRow).Value = "khdhtup "
							For FI As Integer = 0 To sFullCrops.Length - 1
								' Chr(72 + FI) turns a crop's position into a column letter: 72 is
								' H, so FI = 0 gives H and FI = 7 gives O, the end of the bold D:O
								' range.
								.Range(Chr(72 + FI) & lRow).Value = sFullCrops(FI)
								.Range(Chr(72 + FI) & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
								.Range(Chr(72 + FI) & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Bottom
							Next FI
							lRow += 1
							RowIndex += 1
							If blnLoadRow Then
								' Recalculates before and after writing the carried formulas so
								' their values are current.
								.Calculate()
								Call SetBorder(xlSheet, lRow)
								.Range("F" & lRow).Value = "B/F"
								' R1C1 formula reading the cell two rows up, which skips the
								' header just written and picks up the row before it; only H to O
								' are carried.
								.Range("H" & lRow).Formula = "=R[-2]C"
								.Range("H" & lRow).Font.Bold = True
								.Range("I" & lRow).Formula = "=R[-2]C"
								.Range("I" & lRow).Font.Bold = True
								.Range("J" & lRow).Formula = "=R[-2]C"
								.Range("J" & lRow).Font.Bold = True
								.Range("K" & lRow).Formula = "=R[-2]C"
								.Range("K" & lRow).Font.Bold = True
								.Range("L" & lRow).Formula = "=R[-2]C"
								.Range("L" & lRow).Font.Bold = True
								.Range("M" & lRow).Formula = "=R[-2]C"
								.Range("M" & lRow).Font.Bold = True
								.Range("N" & lRow).Formula = "=R[-2]C"
								.Range("N" & lRow).Font.Bold = True
								.Range("O" & lRow).Formula = "=R[-2]C"
								.Range("O" & lRow).Font.Bold = True
								.Calculate()

								blnLoadRow = False
								lRow += 1
								RowIndex += 1
							End If

						End If
						SetBorder(xlSheet, lRow)
						For FCI As Integer = 0 To sFullCrops.Length - 1
							' A crop is written only if its ID is a pivot column, and it lands
							' under its own header because sFullCode and sFullCrops share
							' positions.
							If cDB.FieldExists(TmpDT, sFullCode(FCI)) Then
								blnYes = True
								.Range(Chr(72 + FCI) & lRow).SetValueFromText(cGen.TrimQ(TmpDT.Rows(RI).Item(sFullCode(FCI)), False, True))
							End If
						Next FCI

						' A record with no matching crop column moves neither lRow nor RowIndex,
						' so the next record writes over the same row, which already has its
						' border.
						If blnYes Then
							.Range("F" & lRow).Value = cGen.TrimQ(TmpDT.Rows(RI).Item("SF_No"), False, True)
							RowIndex += 1
							lRow += 1
						End If

					Next RI

					' RowIndex > 2 means something follows the header: in the first block at least
					' one data row, and in later blocks always, since the B/F row alone brings
					' RowIndex to 3.
					If RowIndex > 2 Then
						Set_Total_Manavari(xlSheet, RowIndex, False)
						.HorizontalPageBreaks.Add(lRow)
						lRow += 1
					End If
				End With

			End If

			'Bogam
			Dim BogamData As DataTable
			Dim sSrcSql As String = ""

			' Bogam crosstab: one row per crop, with season columns named "1" and "2" when
			' present.
			SQL = "Select * from Qry_1A_Crop_Bogam_CrossTab " &
				"Where LTName = '" & Replace(sLTName, "'", "''") & "' and Monthh = " & iMonth & " and CropID > 0 "


			BogamData = cDB.FillData(SQL, CN, True)

			With xlSheet

				If BogamData.Rows.Count > 0 Then
					RowIndex = 1
					Call SetBorder(xlSheet, lRow)
					.Range("D" & lRow & ":H" & lRow).Merge
					.Range("D" & lRow).Value = sLTName & " rhFgo bjhFg;g[ tptuk;"
					.Range("D" & lRow).Font.Bold = True
					.Cells("D" & lRow).Font.UnderlineType = UnderlineType.Single
					.Cells("D" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
					.Range("D" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center

					lRow += 1

					Dim sCropName As String = ""
					Dim dAvg As Double = 0
					Dim iRowI As Integer = 1
					Dim dr As DataRow = Nothing

					For RI As Integer = 0 To BogamData.Rows.Count - 1
						Call SetBorder(xlSheet, lRow)
						sCropName = cGen.TrimQ(BogamData.Rows(RI).Item("CropName"), False, True)
						.Range("D" & lRow).Value = sCropName
						'1 st Season
						If cDB.FieldExists(BogamData, "1") Then .Cells("H" & lRow).SetValueFromText(cGen.TrimQ(BogamData.Rows(RI).Item("1"), False, True))
						'2 nd Season
						If cDB.FieldExists(BogamData, "2") Then .Cells("J" & lRow).SetValueFromText(cGen.TrimQ(BogamData.Rows(RI).Item("2"), False, True))

						' For each crop, the source crosstab row with SrcIdx = 1 fills L and N,
						' beside the overall season figures in H and J; when there is no such row,
						' L and N stay empty.
						sSrcSql = "Select * from Qry_1A_Crop_Bogam_Src_CrossTab " &
							"Where LTName = '" & Replace(sLTName, "'", "''") & "' and Monthh = " & iMonth & " and CropID > 0 " &
							"and CropName = '" & Replace(sCropName, "'", "''") & "' and SrcIdx = 1"

						dr = cDB.GetRowValueAt(sSrcSql, CN)

						If Not dr Is Nothing Then
							'1 st Season
							If cDB.FieldExists(BogamData, "1") Then .Cells("L" & lRow).SetValueFromText(cGen.TrimQ(dr.Item("1"), False, True))
							'2 nd Season
							If cDB.FieldExists(BogamData, "2") Then .Cells("N" & lRow).SetValueFromText(cGen.TrimQ(dr.Item("2"), False, True))
						End If

						dr = Nothing
						lRow += 1
						RowIndex += 1
					Next RI


					If RowIndex > 2 Then
						SetBorder(xlSheet, lRow)
						.Cells("D" & lRow).Value = "bkhj;jk; "
						.Range("D" & lRow).Font.Bold = True

						' The sum covers exactly the crop rows. RowIndex starts at 1 and rises
						' once per crop, so 3 crops give RowIndex 4 and =SUM(R[-3]C:R[-1]C).
						' Because of RowIndex > 2, a total appears only with two or more crops.
						.Cells("H" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Cells("H" & lRow).Font.Bold = True
						.Cells("J" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Cells("J" & lRow).Font.Bold = True
						.Cells("L" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Cells("L" & lRow).Font.Bold = True
						.Cells("N" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Cells("N" & lRow).Font.Bold = True

						.HorizontalPageBreaks.Add(lRow)
						lRow += 1
					End If

				End If
			End With


		Catch ex As Exception
			' The error is shown, not raised again; lRow stays where writing stopped, so the next
			' block starts there.
			Call Msg(ex.Message, False, "", True)
		Finally
		End Try
	End Sub

	''' <summary>
	''' Cumulative Bogam table: sums each crop over all months from the year's start up to iMonth,
	''' with no LTName filter, so all LTNames count together.
	''' </summary>
	Private Sub Create_Crop_Abs_AsOn(ByRef xlSheet As Worksheet, ByVal iMonth As Integer, Optional blnManavari As Boolean = False)
		Dim TmpDT As New DataTable
		Dim NewDT As New DataTable
		Dim RowIndex As Integer = 1
		Dim blnYes As Boolean = False
		Dim blnLoadRow As Boolean = False
		Dim sAvailCropCodes As String = ""
		Dim sAvailManavariCrops As String = ""

		Try
			Dim SQL As String = ""
			Dim SrcSQl As String = ""
			Dim StrCon As String = ""
			Dim GrpCon As String = ""
			Dim SumFields As String = ""

			' Reads the crosstab only to learn which season columns exist, so SumFields names just
			' those; each entry ends in a comma so it fits before Sum(Crop_Ext_Total).
			SQL = "Select * from Qry_1A_Crop_Bogam_CrossTab Where CropID > 0 "
			NewDT = cDB.FillData(SQL, CN, True)

			If cDB.FieldExists(NewDT, "1") Then SumFields &= " Sum([1]) As 1Src, "
			If cDB.FieldExists(NewDT, "2") Then SumFields &= " Sum([2]) As 2Src, "

			NewDT = Nothing

			SQL = "Select CropID, CropName, " & SumFields & " Sum(Crop_Ext_Total) As CropTot From Qry_1A_Crop_Bogam_CrossTab Where CropID > 0 "

			' The year starts in July when blnFromJuly is set, otherwise in April. With April,
			' iMonth 2 gives months 4 to 12 plus 1 to 2, iMonth 4 gives month 4 only, and iMonth 9
			' gives 4 to 9; an iMonth outside 1 to 12 leaves the sub with nothing written.
			Select Case iMonth
				Case 1 To IIf(blnFromJuly, 6, 3)
					StrCon = " and ((Monthh between " & IIf(blnFromJuly, "7", "4") & " And 12) Or (Monthh <= " & iMonth & ")) "
				Case Is = IIf(blnFromJuly, 7, 4)
					StrCon = " and (Monthh = " & iMonth & ") "
				Case IIf(blnFromJuly, 8, 5) To 12
					StrCon = " and (Monthh between " & IIf(blnFromJuly, "7", "4") & " And " & iMonth & ") "
				Case Else
					Exit Sub
			End Select

			GrpCon &= " Group by CropID, CropName"

			'Bogam
			Dim BogamData As DataTable
			Dim sSrcSql As String = ""
			BogamData = cDB.FillData(SQL & StrCon & GrpCon, CN, True)

			With xlSheet

				If BogamData.Rows.Count > 0 Then
					RowIndex = 1
					Call SetBorder(xlSheet, lRow)
					.Range("D" & lRow & ":H" & lRow).Merge
					.Range("D" & lRow).Value = "ehsJ tiu rhFgo bjhFg;g[ tptuk;"
					.Range("D" & lRow).Font.Bold = True
					.Range("D" & lRow).Font.UnderlineType = UnderlineType.Single
					.Range("D" & lRow).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
					.Range("D" & lRow).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
					lRow += 1

					Dim sCropName As String = ""
					Dim dAvg As Double = 0
					Dim iRowI As Integer = 1
					Dim dr As DataRow = Nothing

					For RI As Integer = 0 To BogamData.Rows.Count - 1
						Call SetBorder(xlSheet, lRow)
						sCropName = cGen.TrimQ(BogamData.Rows(RI).Item("CropName"), False, True)
						.Range("D" & lRow).Value = sCropName
						'1 st Season
						If cDB.FieldExists(BogamData, "1Src") Then .Range("H" & lRow).SetValueFromText(cGen.TrimQ(BogamData.Rows(RI).Item("1Src"), False, True))
						'2 nd Season
						If cDB.FieldExists(BogamData, "2Src") Then .Range("J" & lRow).SetValueFromText(cGen.TrimQ(BogamData.Rows(RI).Item("2Src"), False, True))
						' The crop total stands in H only when the crosstab has no season column.
						If SumFields = "" Then .Range("H" & lRow).SetValueFromText(cGen.TrimQ(BogamData.Rows(RI).Item("CropTot"), False, True))

						' The source query also groups by SrcIdx, appended after GrpCon because it
						' selects SrcIdx, and it reuses StrCon so its month span matches the main
						' figures.
						SrcSQl = "Select CropID, CropName, " & SumFields & " SrcIdx, Sum(Crop_Ext_Total) As CropTot From Qry_1A_Crop_Bogam_Src_CrossTab " &
							 "Where CropID > 0 "

						sSrcSql = SrcSQl & " and CropName = '" & Replace(sCropName, "'", "''") & "' and SrcIdx = 1 " & StrCon & GrpCon & ", SrcIdx"

						dr = cDB.GetRowValueAt(sSrcSql, CN)

						If Not dr Is Nothing Then
							'1 st Season
							If cDB.FieldExists(BogamData, "1Src") Then .Range("L" & lRow).SetValueFromText(cGen.TrimQ(dr.Item("1Src"), False, True))
							'2 nd Season
							If cDB.FieldExists(BogamData, "2Src") Then .Range("N" & lRow).SetValueFromText(cGen.TrimQ(dr.Item("2Src"), False, True))
						End If

						dr = Nothing
						lRow += 1
						RowIndex += 1
					Next RI

					If RowIndex > 2 Then

						SetBorder(xlSheet, lRow)
						.Range("D" & lRow).Value = "bkhj;jk; "
						.Range("D" & lRow).Font.Bold = True
						' Same totals rule as in Create_Crop_Abs: RowIndex - 1 equals the number
						' of crop rows written above.
						.Range("H" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Range("H" & lRow).Font.Bold = True
						.Range("J" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Range("J" & lRow).Font.Bold = True
						.Range("L" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Range("L" & lRow).Font.Bold = True
						.Range("N" & lRow).Formula = "=SUM(R[-" & RowIndex - 1 & "]C:R[-1]C)"
						.Range("N" & lRow).Font.Bold = True
						.HorizontalPageBreaks.Add(lRow)
						lRow += 1
					End If

				End If
			End With


		Catch ex As Exception
			' As in Create_Crop_Abs, the error is only shown, and lRow keeps whatever value it had
			' reached.
			Call Msg(ex.Message, False, "", True)
		Finally
		End Try
	End Sub

End Class
