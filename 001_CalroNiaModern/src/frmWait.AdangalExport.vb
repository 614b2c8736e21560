' Fills a DevExpress worksheet with the land records of one land type (iLType 1 to 4), read from
' QryAdangal and, for type 3, from enclosure and memo tables, then borders and formats the used
' rows. Output is laid out in fixed blocks of intNoOfLines rows. intRowIdx is the absolute sheet
' row being written and intBRow counts the rows used in the current block. When a block fills, or
' the land type, source or group changes, a TOT row with SUM formulas closes it. Preferences from
' Tbl_Pref row PIDX 1 decide which optional parts appear, and for type 3 the records are fetched
' once per class group from Tbl_Class. Progress goes through UpdateDialog, and any exception ends
' the export with a message through Msg.
Option Compare Text

Imports AutoUpdaterDotNET
Imports System.Windows
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Export
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraSpreadsheet

Imports Telerik.WinControls

Partial Public Class frmWait
	Inherits Telerik.WinControls.UI.RadForm

	''' <summary>
	''' xlSheet must already hold the layout: data starts at row 6, and a shape named txtLandType
	''' receives the land-type text if it exists. intSF_From and intSF_To limit G_No only for types
	''' other than 3. When their sum is not positive, no range filter is added.
	''' </summary>
	Private Sub AdangalExport_Procedure(ByRef xlSheet As Worksheet, iLType As Byte, intSF_From As Integer, intSF_To As Integer)
		MousePointer(1)
		Dim strSQL As String = ""
		Dim strHead1 As String = ""
		Dim strSFNo As String = "", strSubDiv As String = "", strSF_No As String = "", strExt As String = ""
		Dim dblTheervai As Double = 0
		Dim intBRow As Integer = 0
		Dim strClassName As String = ""
		Dim lngENCCount As Long = 0
		Dim strLandType As String = ""
		Dim bytUseType As Byte = IIf(iLType = 3, 1, 2)

		Dim intRowIdx As Integer, bytPgDiff As Integer
		Dim dtAdangal As DataTable
		Dim lngRecCount As Long, lngPrnCount As Long
		Dim strPNo As String, strPName As String, strRemName As String, strName_Rem As String
		Dim strSrcName As String, strLastSrc As String, strClassGrp As String
		Dim blnShowBDEnc As Boolean, blnShowBDCrop As Boolean, blnShowBDSnd As Boolean, blnShowSrc As Boolean
		Dim blnPorOldNew As Boolean, blnShowRecHead As Boolean, blnCls_Grp_BrCheck As Boolean, blnShowTot As Boolean
		Dim bytLineBreakPLines As Integer, lngADCount As Integer
		Dim blnExpand As Boolean
		Dim bytTmp As Integer
		Dim blnCropsPori As Boolean, bln_Rem_US As Boolean, bln_Rem_NS As Boolean, bln_Rem_Porom As Boolean
		Dim blnRemUni As Boolean, blnADPNameUni As Boolean
		Dim bytLine As Integer
		Dim bytEncNo As Integer
		Dim intArrClassGrp As List(Of Integer)

		Try
			' Row 1 header: cells C1, G1, J1 and O1 take values held outside this method, and S1
			' is filled below once the land type is known.
			xlSheet.Range("C1").Value = Fasli
			xlSheet.Range("C1").Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
			xlSheet.Range("C1").Font.Size = 14
			xlSheet.Range("C1").Font.Bold = True

			xlSheet.Range("G1").Value = District
			xlSheet.Range("J1").Value = Taluk
			xlSheet.Range("O1").Value = VillCode & "." & VillNameWithCode
			xlSheet.DefaultRowHeight = intRowHeight

			' strHead1 is the plain label used in progress messages, and strLandType is the text
			' placed in S1 and in the txtLandType shape. An iLType outside 1 to 4 leaves both
			' empty.
			Select Case iLType
				Case 1
					strHead1 = "-Punchai-"
					strLandType = "g[d;bra;"
				Case 2
					strHead1 = "-Nanchai-"
					strLandType = "ed;bra;"
				Case 3
					strHead1 = "-Poromboke-"
					strLandType = "g[wk;Bghf;F"
				Case 4
					strHead1 = "-Punchai-Maanavari-"
					strLandType = "khdhthup"
			End Select

			xlSheet.Range("S1").Value = "fpuhkj;jpy; tUlthup g[ythup rhFgo " & strLandType & " mlA;fy; fzf;F vz;: 2"

			' [d] Text Box "txtLandType"
			For Each shp As DevExpress.Spreadsheet.Shape In xlSheet.Shapes
				' Shape names are trimmed and lower-cased before the compare, so case and stray
				' spaces in the layout's shape name do not matter.
				If shp.Name.Trim.ToLower = "txtlandtype" Then shp.ShapeText.Characters.Text = strLandType
			Next

			UpdateDialog("Processing " & strHead1 & " Adangal ...", PG.Maximum, 100)

			Dim strPrevPNo As String = ""

			' Row 6 is the first data row; the rows above belong to the header.
			intRowIdx = 6
			bytPgDiff = 0

			dtAdangal = Nothing
			lngRecCount = 0
			lngPrnCount = 0

			strPNo = ""
			strPName = ""
			strRemName = ""
			strName_Rem = ""
			strSrcName = ""
			strLastSrc = ""
			strClassGrp = ""

			blnShowBDEnc = False
			blnShowBDCrop = False
			blnShowBDSnd = False
			blnShowSrc = False
			blnPorOldNew = False
			blnShowRecHead = False
			blnCls_Grp_BrCheck = False
			blnShowTot = True
			bytLineBreakPLines = 0
			lngADCount = 0
			blnExpand = False
			bytTmp = 0

			intBRow = 0

			MousePointer(1)

			Dim blnNameUni As Boolean = False
			blnCropsPori = False
			bln_Rem_US = False
			bln_Rem_NS = False
			bln_Rem_Porom = False
			blnRemUni = True
			blnADPNameUni = True
			bytLine = 0

			Dim rowPref As DataRow = Nothing
			' Only the PIDX = 1 row is read. When it is missing, enclosure names, crops,
			' structures and page totals are switched on and the other flags stay False. Otherwise
			' each flag comes from its own column through cGen.TrimQ.
			rowPref = cDB.GetRowValueAt("Select * from Tbl_Pref Where PIDX = 1", CN)

			If rowPref Is Nothing Then
				blnShowBDEnc = True
				blnShowBDCrop = True
				blnShowBDSnd = True
				blnShowTot = True
			Else
				blnShowTot = cGen.TrimQ(rowPref("Page_Tot"), False, True)
				If iLType = 3 Then
					blnShowBDEnc = cGen.TrimQ(rowPref("Porom_Names"), False, True)
					blnShowBDCrop = cGen.TrimQ(rowPref("Porom_Crops"), False, True)
					blnShowBDSnd = cGen.TrimQ(rowPref("Porom_Struct"), False, True)
					blnPorOldNew = cGen.TrimQ(rowPref("Class_Title"), False, True)
					blnCls_Grp_BrCheck = cGen.TrimQ(rowPref("Group_Break"), False, True)

					' Group_Pages is the number of whole blocks skipped before each of the first
					' four class groups when group breaks are on.
					bytLineBreakPLines = Val(cGen.TrimQ(rowPref("Group_Pages"), False, True))

					bln_Rem_Porom = cGen.TrimQ(rowPref("RI_Rem_Porom"), False, True)

					' Crop and structure lines are printed inside the enclosure loop, so asking
					' for either of them forces enclosure names on.
					If blnShowBDCrop Or blnShowBDSnd Then blnShowBDEnc = True
				ElseIf iLType = 2 Then
					blnShowSrc = cGen.TrimQ(rowPref("Print_Source"), False, True)

					bln_Rem_NS = cGen.TrimQ(rowPref("RI_Rem_Nanchai"), False, True)

				ElseIf iLType = 1 Or iLType = 4 Then

					bln_Rem_US = cGen.TrimQ(rowPref("RI_Rem_Punchai"), False, True)

				End If
			End If

			rowPref = Nothing

			' bytEncNo is the upper bound of the group loop below. A value of 0 gives a single
			' pass for types 1, 2 and 4, and type 3 replaces it with the index of the last class
			' group.
			bytEncNo = IIf(iLType = 3, 4, 0)

			intArrClassGrp = New List(Of Integer)

			Dim dtClassGrp As DataTable
			Dim bytjGrp As Integer

			' Group indexes are collected in ascending order and a trailing 0 is added, so records
			' with Grp_Idx = 0 come out last. For example, groups 1, 2, 3 give the list 1, 2, 3, 0
			' and bytEncNo = 3, which means four passes. When Tbl_Class has no group, the list
			' stays empty, bytEncNo becomes -1 and the loop does not run.
			If iLType = 3 Then
				dtClassGrp = New DataTable
				dtClassGrp = cDB.FillData("Select  * from Tbl_Class Where Grp_IDX > 0 Order by Grp_IDX ASC", CN, True)
				If dtClassGrp.Rows.Count > 0 Then
					For bytjGrp = 0 To dtClassGrp.Rows.Count - 1
						intArrClassGrp.Add(dtClassGrp.Rows(bytjGrp)("Grp_IDX"))
					Next
					intArrClassGrp.Add(0)
				End If
				dtClassGrp = Nothing
				bytEncNo = intArrClassGrp.Count - 1
			End If

			For bytGrpLoop As Integer = 0 To bytEncNo
				MousePointer(1)
				' On the trailing group 0, class-title headings are switched off, and the flag is
				' not set back afterwards.
				If iLType = 3 Then If intArrClassGrp(bytGrpLoop) = 0 Then blnPorOldNew = False
				' Without blnLicensed, only the first 20 matching rows are fetched for each pass.
				strSQL = "Select  " & IIf(blnLicensed, "", "Top 20 ") & " * From QryAdangal Where G_No > 0 "

				' Type 1 also pulls in type 4 rows unless blnMana is set. This is why the record
				' loop watches for LType changes.
				If iLType = 1 Then
					If blnMana Then
						strSQL = strSQL & " And LType = " & iLType
					Else
						strSQL = strSQL & " And LType IN (1,4) "
					End If
				Else
					strSQL = strSQL & " And LType = " & iLType
				End If
				If iLType = 3 Then
					strSQL = strSQL & " And Grp_Idx = " & intArrClassGrp(bytGrpLoop)
				Else
					If intSF_From + intSF_To > 0 Then
						strSQL = strSQL & " And (G_No between " & intSF_From & " And " & intSF_To & ") "
					End If
				End If
				' Ordering by LType first keeps type 1 and type 4 rows in separate runs. Type 2 is
				' also ordered by source and Bogam, so all rows of one source heading are
				' adjacent.
				strSQL = strSQL & " Order By LType," & IIf(iLType = 2, "SrcOrd,Bogam,", "SrcID,") & "G_No, OrdNo "

				dtAdangal = cDB.FillData(strSQL, CN, True)

				Dim bytENCLineAft As Integer = 0
				Dim intLType As Integer = iLType
				If dtAdangal.Rows.Count > 0 Then
					' For each of the first four class groups with group breaks on, the start
					' moves down by Group_Pages whole blocks. For example, Group_Pages 2 with 30
					' lines per block skips 60 rows.
					If iLType = 3 And bytGrpLoop < 4 And blnCls_Grp_BrCheck Then
						For intPgLoop As Integer = 1 To bytLineBreakPLines
							intRowIdx = intRowIdx + intNoOfLines
						Next
					End If

					PG.Maximum = dtAdangal.Rows.Count + 1
					For intCount As Integer = 0 To dtAdangal.Rows.Count - 1

						' A change of LType within one result can only come from type 1 mixed with
						' type 4. The current block is closed so that the other type starts on a
						' fresh block under its own label.
						If intLType <> Val(dtAdangal.Rows(intCount)("LType")) Then
							intLType = Val(dtAdangal.Rows(intCount)("LType"))

							If intLType = 1 Then
								strHead1 = "-Punchai-"
							Else
								strHead1 = "-Punchai-Maanavari-"
							End If

							bytPgDiff = 0
							' When intBRow is past intNoOfLines, the rows overflowed the block,
							' and the TOT goes on the block's last row, found by stepping back by
							' the overflow. For example, 30 lines, intBRow 32 and intRowIdx 100
							' put the TOT on row 98.
							If intBRow > intNoOfLines Then
								If blnShowTot Then
									lngADCount = intRowIdx - (intBRow - intNoOfLines)
									xlSheet.Range("B" & lngADCount).Value = "TOT"
									' The R1C1 formula sums the intNoOfLines - 1 rows directly
									' above the TOT row, which is the rest of the block. With 30
									' lines it becomes =SUM(R[-29]C:R[-1]C).
									xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
									xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
									xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

									' The sheet is recalculated so that the extent total can be
									' read back. A total of zero or less is blanked rather than
									' printed, while a positive one is made bold and italic.
									xlSheet.Calculate()
									If Val(xlSheet.Range("D" & lngADCount).Value.ToString) <= 0 Then
										xlSheet.Range("B" & lngADCount & ":E" & lngADCount).ClearContents()
									Else
										xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
										xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True
									End If
								End If
								Dim bytExTra As Byte = 0
								' An overflow of exactly two rows skips one more row. Type 3
								' carries the overflow into the next block as rows already used,
								' while other types restart the count at 0.
								If intBRow = intNoOfLines + 2 Then
									bytExTra = bytExTra + 1
									intRowIdx = intRowIdx + 1
								End If
								If iLType = 3 Then
									intBRow = intBRow - intNoOfLines + bytExTra
								Else
									intBRow = 0
								End If
							Else
								' Otherwise bytPgDiff is the number of rows left up to and
								' including the block's TOT row. For example, 30 lines with
								' intBRow 12 gives 19, so the TOT lands 18 rows below intRowIdx
								' and the next type starts after it.
								If intBRow > 0 Then bytPgDiff = intNoOfLines - intBRow + 1
							End If

							If bytPgDiff > 0 Then
								If blnShowTot Then
									lngADCount = intRowIdx + bytPgDiff - 1
									xlSheet.Range("B" & lngADCount).Value = "TOT"
									xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
									xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
									xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

									xlSheet.Calculate()
									If Val(xlSheet.Range("D" & lngADCount).Value.ToString) <= 0 Then
										xlSheet.Range("B" & lngADCount & ":E" & lngADCount).ClearContents()
									Else
										xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
										xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True
									End If
								End If

								intRowIdx = intRowIdx + bytPgDiff
								intBRow = 0
							End If
						End If

						UpdateDialog("Exporting Records of " & strHead1 & " Adangal", intCount + 1, 100)
						MousePointer(1)
						strSFNo = cGen.TrimQ(dtAdangal.Rows(intCount)("SFNo"), False, True)
						strSubDiv = cGen.TrimQ(dtAdangal.Rows(intCount)("SubDiv"), False, True)
						strSF_No = cGen.TrimQ(dtAdangal.Rows(intCount)("SF_No"), False, True)
						' Ext is kept as a four-decimal string, so it can be written as text below
						' and shown with the 0.00.00 format.
						strExt = Val(dtAdangal.Rows(intCount)("Ext")).ToString("0.0000")

						dblTheervai = Val(dtAdangal.Rows(intCount)("Theervai"))

						strSrcName = ""
						strClassGrp = ""

						' Name_Uni and RemUni decide, together with cGen.IsUnicode, whether owner
						' names and remarks are switched to the Diamond font.
						blnADPNameUni = IIf(dtAdangal.Rows(intCount)("Name_Uni"), 1, 0)
						blnRemUni = IIf(dtAdangal.Rows(intCount)("RemUni"), 1, 0)

						' A block that is exactly full before this record is written gets its TOT
						' on the current row, which is the block's last row because intBRow -
						' intNoOfLines is 0. The branch at intBRow = intNoOfLines below then moves
						' the record to the next row.
						If blnShowTot And intBRow = intNoOfLines Then
							lngADCount = intRowIdx - (intBRow - intNoOfLines)
							xlSheet.Range("B" & lngADCount).Value = "TOT"
							xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
							xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
							xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
							xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
							xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True

							xlSheet.Calculate()
						End If

						Dim strSrcUni As String = ""
						If iLType = 2 Then
							' The source name is cut to 50 characters. When IncBogam is set, one
							' of two suffixes, chosen by whether Bogam is 1, is appended, and the
							' pair forms the heading key.
							strSrcName = Microsoft.VisualBasic.Left(cGen.TrimQ(dtAdangal.Rows(intCount)("SourceName"), False, True), 50)
							If dtAdangal.Rows(intCount)("IncBogam") Then
								strSrcUni = IIf(Val(cGen.TrimQ(dtAdangal.Rows(intCount)("Bogam"), False, True)) = 1, " xU Bghfk;", " nU Bghfk;")
							End If

							' A source heading that differs from the previous record's skips the
							' rest of the current block, so the new source starts at the top of a
							' fresh block. For example, 30 lines with intBRow 10 moves down 21
							' rows.
							If intCount > 0 And intBRow > 0 And strLastSrc <> Microsoft.VisualBasic.Trim(strSrcName) & strSrcUni Then
								intRowIdx = intRowIdx + (intNoOfLines - intBRow + 1)
								intBRow = 0
							End If
						ElseIf iLType = 3 Then
						End If

						bytLine = Val(dtAdangal.Rows(intCount)("SrcID"))

						' strLastSrc is kept for the next record's comparison and also serves as
						' the heading text for type 2.
						If cGen.TrimQ(dtAdangal.Rows(intCount)("IncBogam"), False, True) Then
							strLastSrc = Microsoft.VisualBasic.Trim(strSrcName) & strSrcUni
						Else
							strLastSrc = Microsoft.VisualBasic.Trim(strSrcName)
						End If
						strClassGrp = cGen.TrimQ(dtAdangal.Rows(intCount)("ClassName"), False, True)
						blnShowRecHead = False

						' At the start of a block (intBRow 0 or 1), or when the block is full, a
						' heading row is requested: the source for type 2 or the class group for
						' type 3, each only when its preference is on. A full block first advances
						' one row, past its TOT row, and restarts the count at 1.
						If intBRow <= 1 Then
							If intBRow = 0 Then intBRow = intBRow + 1
							If iLType = 2 And blnShowSrc And Microsoft.VisualBasic.Trim(strSrcName) <> "" Then blnShowRecHead = True
							If iLType = 3 And blnPorOldNew And Microsoft.VisualBasic.Trim(strClassGrp) <> "" Then blnShowRecHead = True
						ElseIf intBRow = intNoOfLines Then
							intRowIdx = intRowIdx + 1
							intBRow = 1

							If iLType = 2 And blnShowSrc And Microsoft.VisualBasic.Trim(strSrcName) <> "" Then blnShowRecHead = True
							If iLType = 3 And blnPorOldNew And Microsoft.VisualBasic.Trim(strClassGrp) <> "" Then blnShowRecHead = True
						End If

						' With a remark preference on, the first record of a block writes two
						' fixed texts twice in column V, at offsets 1 and 3 from the block top and
						' at intNoOfLines - 4 and intNoOfLines - 2.
						If bln_Rem_US Or bln_Rem_NS Or bln_Rem_Porom Then
							If (bln_Rem_US Or bln_Rem_NS Or bln_Rem_Porom) AndAlso intBRow = 1 Then
								xlSheet.Range("V" & intRowIdx + 1).Value = "ghu;itaplg;gl;lJ"
								xlSheet.Range("V" & intRowIdx + 3).Value = "tUtha; Ma;thsu;"

								xlSheet.Range("V" & intRowIdx + intNoOfLines - 4).Value = "ghu;itaplg;gl;lJ"
								xlSheet.Range("V" & intRowIdx + intNoOfLines - 2).Value = "tUtha; Ma;thsu;"
							End If
						End If

						' The heading takes one row of the block, so both counters advance before
						' the record itself is written.
						If blnShowRecHead Then
							xlSheet.Range("B" & intRowIdx).Font.Size = 12
							xlSheet.Range("B" & intRowIdx).Font.Bold = True
							xlSheet.Range("B" & intRowIdx).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Left
							xlSheet.Range("B" & intRowIdx).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
							xlSheet.Range("B" & intRowIdx).Value = IIf(iLType = 2, strLastSrc, strClassGrp).ToString
							' Text that cGen.IsUnicode rejects is shown in the Diamond font, and
							' the same check is repeated for the text cells below.
							If Not cGen.IsUnicode(IIf(iLType = 2, strLastSrc, strClassGrp)) Then xlSheet.Range("B" & intRowIdx).Font.Name = "Diamond"
							intBRow = intBRow + 1

							intRowIdx = intRowIdx + 1
						End If

						xlSheet.Range("B" & intRowIdx).Value = strSFNo
						xlSheet.Range("C" & intRowIdx).Value = strSubDiv

						' SetValueFromText lets the spreadsheet parse the four-decimal string as a
						' number, so the SUM formulas in the TOT rows can add it.
						xlSheet.Range("D" & intRowIdx).SetValueFromText(strExt)
						xlSheet.Range("D" & intRowIdx).NumberFormat = "0.00.00"

						xlSheet.Range("E" & intRowIdx).SetValue(IIf(dblTheervai > 0, dblTheervai, 0))
						xlSheet.Range("E" & intRowIdx).NumberFormat = "0.00"

						strClassName = "" : strRemName = "" : strName_Rem = ""
						lngENCCount = 0

						strRemName = cGen.TrimQ(dtAdangal.Rows(intCount)("Remarks"), False, True)
						strName_Rem = IIf(Microsoft.VisualBasic.Trim(strRemName) <> "", Microsoft.VisualBasic.Trim(strRemName), "")

						' Type 3 puts the class name and the remarks in column U, or the remarks
						' alone when class titles are on for a real group. The number of lines
						' after the record is the larger of EncNos and the count of Tbl_Enc_Det
						' rows for this survey number.
						If iLType = 3 Then
							strClassName = cGen.TrimQ(dtAdangal.Rows(intCount)("ClassName"), False, True)
							If blnPorOldNew And intArrClassGrp(bytGrpLoop) <> 0 Then
								xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(strName_Rem, 50)
								If Not cGen.IsUnicode(strName_Rem) And Not dtAdangal.Rows(intCount)("RemUni") Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
							Else
								xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(strClassName, 50)
								If Not cGen.IsUnicode(strClassName) Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
								xlSheet.Range("U" & intRowIdx + 1).Value = Microsoft.VisualBasic.Left(strName_Rem, 50)
								If Not cGen.IsUnicode(strName_Rem) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx + 1).Font.Name = "Diamond"
							End If

							Dim bytENCCnt As Integer = 0
							bytENCCnt = Val(cGen.TrimQ(dtAdangal.Rows(intCount)("EncNos"), False, True))

							' Single quotes are doubled so that the survey number stays inside the
							' SQL string literal.
							lngENCCount = cDB.RecordCount("Select Count (*) from Tbl_Enc_Det Where SF_N = '" & Replace(strSF_No, "'", "''") & "'", CN)
							bytENCLineAft = IIf(lngENCCount > bytENCCnt, lngENCCount, bytENCCnt)
						Else
							' For the other types, Bogam goes to column F only when it is
							' positive. The patta number is padded to five characters by LSet, and
							' the owner name is split on spaces.
							xlSheet.Range("F" & intRowIdx).Value = IIf(dtAdangal.Rows(intCount)("Bogam") > 0, dtAdangal.Rows(intCount)("Bogam"), "").ToString
							strPNo = LSet(cGen.TrimQ(dtAdangal.Rows(intCount)("PattaNo"), False, True), 5)
							strPName = cGen.TrimQ(dtAdangal.Rows(intCount)("OwnerName"), False, True)
							Dim strPattaNoName As String = strPNo & " "
							Dim DSplitX() As String = Split(strPName, " ", , CompareMethod.Text)

							' Name words are packed two per line into column G, starting after the
							' patta number. After each odd-indexed word, the line is final,
							' bytNLine moves down, and the next line starts with "- ".
							' Even-indexed words rewrite the same row, so a trailing odd word
							' count still shows. For example, "12" with A B C gives "12    A B "
							' then "- C ".
							Dim bytNLine As Byte = 0
							For intCnt As Integer = 0 To DSplitX.Length - 1
								strPattaNoName = strPattaNoName & Microsoft.VisualBasic.Trim(DSplitX(intCnt)) & " "
								If intCnt Mod 2 <> 0 Then
									xlSheet.Range("G" & intRowIdx + bytNLine).Value = strPattaNoName

									If Not cGen.IsUnicode(strPattaNoName) And Not blnADPNameUni Then xlSheet.Range("G" & intRowIdx + bytNLine).Font.Name = "Diamond"
									bytNLine = bytNLine + 1
									If intCnt + 1 = DSplitX.Length Then
										If Trim(DSplitX(intCnt)) = "(t)" Or Trim(DSplitX(intCnt)) = "(வ)" Then strPattaNoName = strPattaNoName & Microsoft.VisualBasic.Trim(DSplitX(intCnt))
									Else
										strPattaNoName = "- "
									End If
								Else
									xlSheet.Range("G" & intRowIdx + bytNLine).Value = strPattaNoName
									If Not cGen.IsUnicode(strPattaNoName) And Not blnADPNameUni Then xlSheet.Range("G" & intRowIdx + bytNLine).Font.Name = "Diamond"
								End If
							Next

							' Without WaterRes, the remark goes into U. With it, WaterRes takes U
							' and a non-empty remark moves one row down.
							If cGen.TrimQ(dtAdangal.Rows(intCount)("WaterRes"), False, True) = "" Then
								xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(strRemName, 50)
								If Not cGen.IsUnicode(strRemName) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
							Else
								xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(cGen.TrimQ(dtAdangal.Rows(intCount)("WaterRes"), False, True), 50)
								If Not cGen.IsUnicode(cGen.TrimQ(dtAdangal.Rows(intCount)("WaterRes"), False, True)) Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
								If strRemName <> "" Then
									xlSheet.Range("U" & intRowIdx + 1).Value = Microsoft.VisualBasic.Left(strRemName, 50)
									If Not cGen.IsUnicode(strRemName) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx + 1).Font.Name = "Diamond"
								End If
							End If

							' LinesAfter sets how many extra rows the record occupies for types
							' other than 3.
							bytENCLineAft = dtAdangal.Rows(intCount)("LinesAfter")
						End If

						' blnExpand records, before any rows are added, whether the record will
						' run past the block end. Only then may a type 3 record continue onto the
						' next block.
						blnExpand = intBRow + bytENCLineAft > intNoOfLines

						' One is added for the record's own row, so the loop below covers that row
						' plus the extra lines.
						bytENCLineAft = bytENCLineAft + 1

						Dim blnInvExt As Boolean = False

						Dim intExStart As Byte = 0, intExEnd As Byte = 1, bytFntw As Byte = 1
						Dim strEncName As String = ""
						Dim intEnc As Integer = 0
						Dim intRId As Integer = 0

						' Each pass moves down one row. When the block overflows, it is closed
						' with a TOT, and the loop stops for types other than 3 or for records
						' that do not expand.
						For intEnc = 1 To bytENCLineAft
							intRowIdx = intRowIdx + 1
							intBRow = intBRow + 1
							If intBRow > intNoOfLines Then
								If blnShowTot Then
									lngADCount = intRowIdx - (intBRow - intNoOfLines)
									xlSheet.Range("B" & lngADCount).Value = "TOT"
									xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
									xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
									xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

									xlSheet.Calculate()
									If Val(xlSheet.Range("D" & lngADCount).Value.ToString) <= 0 Then
										xlSheet.Range("B" & lngADCount & ":E" & lngADCount).ClearContents()
									Else
										xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
										xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True
									End If
								End If
								If Not iLType = 3 Then Exit For
								If Not blnExpand Then Exit For
								' When the count reaches the first row of a continuation block,
								' the record's survey number, subdivision, extent and Theervai are
								' repeated with a marker row below, so a continued record is
								' identified at the top of each new block. intExEnd counts how
								' many blocks the record has reached. With 30 lines, this fires at
								' intBRow 31, then 61.
								If intBRow = intNoOfLines * intExEnd + 1 Then
									If blnShowRecHead Then
										xlSheet.Range("B" & intRowIdx).Font.Size = 12
										xlSheet.Range("B" & intRowIdx).Font.Bold = True
										xlSheet.Range("B" & intRowIdx).Font.Italic = True
										xlSheet.Range("B" & intRowIdx).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Left
										xlSheet.Range("B" & intRowIdx).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
										xlSheet.Range("B" & intRowIdx).Value = IIf(iLType = 2, strLastSrc, strClassGrp).ToString
										If Not cGen.IsUnicode(IIf(iLType = 2, strLastSrc, strClassGrp)) Then xlSheet.Range("B" & intRowIdx).Font.Name = "Diamond"
										intBRow = intBRow + 1

										intRowIdx = intRowIdx + 1
									End If

									If (bln_Rem_US Or bln_Rem_NS Or bln_Rem_Porom) AndAlso intBRow > intNoOfLines Then
										xlSheet.Range("V" & intRowIdx + 1).Value = "ghu;itaplg;gl;lJ"
										xlSheet.Range("V" & intRowIdx + 3).Value = "tUtha; Ma;thsu;"

										xlSheet.Range("V" & intRowIdx + intNoOfLines - 4).Value = "ghu;itaplg;gl;lJ"
										xlSheet.Range("V" & intRowIdx + intNoOfLines - 2).Value = "tUtha; Ma;thsu;"
									End If

									xlSheet.Range("B" & intRowIdx).Value = strSFNo
									xlSheet.Range("C" & intRowIdx).Value = strSubDiv
									' Here the extent is written as text: the four-decimal string
									' gets a dot before its last two digits, so "1.2345" becomes
									' "1.23.45".
									xlSheet.Range("D" & intRowIdx).Value = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Mid(strExt, 1, Microsoft.VisualBasic.Len(strExt) - 2) & "." & Microsoft.VisualBasic.Right(strExt, 2))
									xlSheet.Range("E" & intRowIdx).SetValue(IIf(dblTheervai > 0, dblTheervai, 0))
									xlSheet.Range("E" & intRowIdx).NumberFormat = "0.00"
									xlSheet.Range("B" & intRowIdx & ":E" & intRowIdx + 1).Font.Italic = True
									xlSheet.Range("B" & intRowIdx + 1 & ":D" & intRowIdx + 1).Font.Name = "Diamond"
									xlSheet.Range("B" & intRowIdx + 1 & ":D" & intRowIdx + 1).Merge()
									xlSheet.Range("B" & intRowIdx + 1 & ":D" & intRowIdx + 1).Value = "--(bjhlu;r;rp)--"
									If blnPorOldNew And intArrClassGrp(bytGrpLoop) <> 0 Then
										xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(strName_Rem, 50)
										If Not cGen.IsUnicode(strName_Rem) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
									Else
										xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(strClassName, 50)
										If Not cGen.IsUnicode(strClassName) Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
										xlSheet.Range("U" & intRowIdx + 1).Value = Microsoft.VisualBasic.Left(strName_Rem, 50)
										If Not cGen.IsUnicode(strName_Rem) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx + 1).Font.Name = "Diamond"
									End If
									intExEnd = intExEnd + 1
									' On the loop's last pass, the marker row is counted as well,
									' so the next record starts below it.
									If intEnc = bytENCLineAft Then
										intRowIdx = intRowIdx + 1
										intBRow = intBRow + 1
									End If
								End If
							End If

							' Enclosure rows whose SlNo equals the pass number are written one row
							' above intRowIdx, because the row was already advanced at the top of
							' the pass.
							If blnShowBDEnc And iLType = 3 Then
								Dim dblCropExtt As Double = 0
								Dim dtEnc As DataTable = Nothing
								strSQL = "Select * from Tbl_Enc_Det Where SF_N = '" & Replace(strSF_No, "'", "''") & "' and SlNo = " & intEnc & " Order by SlNo ASC "
								dtEnc = cDB.FillData(strSQL, CN, True)
								strEncName = ""
								intRId = dtEnc.Rows.Count
								If intRId > 0 Then
									For intEncRow As Integer = 0 To dtEnc.Rows.Count - 1
										strEncName = cGen.TrimQ(dtEnc.Rows(intEncRow)("EncName"), False, True)
										If strEncName <> "" Then
											' intBRow equal to intNoOfLines * bytFntw + 2 means
											' this enclosure falls just after a continuation
											' break, so the record data and the marker are
											' repeated there. bytFntw counts these repeats.
											If intBRow = intNoOfLines * bytFntw + 2 Then
												xlSheet.Range("B" & intRowIdx - 1).Value = strSFNo
												xlSheet.Range("C" & intRowIdx - 1).Value = strSubDiv
												xlSheet.Range("D" & intRowIdx - 1).Value = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Mid(strExt, 1, Microsoft.VisualBasic.Len(strExt) - 2) & "." & Microsoft.VisualBasic.Right(strExt, 2))
												xlSheet.Range("E" & intRowIdx - 1).SetValue(IIf(dblTheervai > 0, dblTheervai, 0))
												xlSheet.Range("E" & intRowIdx - 1).NumberFormat = "0.00"
												xlSheet.Range("B" & intRowIdx - 1 & ":E" & intRowIdx).Font.Italic = True
												xlSheet.Range("B" & intRowIdx & ":D" & intRowIdx).Font.Name = "Diamond"
												xlSheet.Range("B" & intRowIdx & ":D" & intRowIdx).Merge()
												xlSheet.Range("B" & intRowIdx & ":D" & intRowIdx).Value = "--(bjhlu;r;rp)--"
												If blnPorOldNew And intArrClassGrp(bytGrpLoop) <> 0 Then
													xlSheet.Range("U" & intRowIdx - 1).Value = Microsoft.VisualBasic.Left(strName_Rem, 50)
													If Not cGen.IsUnicode(strName_Rem) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx - 1).Font.Name = "Diamond"
												Else
													xlSheet.Range("U" & intRowIdx - 1).Value = Microsoft.VisualBasic.Left(strClassName, 50)
													If Not cGen.IsUnicode(strClassName) Then xlSheet.Range("U" & intRowIdx - 1).Font.Name = "Diamond"
													xlSheet.Range("U" & intRowIdx).Value = Microsoft.VisualBasic.Left(strName_Rem, 50)
													If Not cGen.IsUnicode(strName_Rem) And Not blnRemUni Then xlSheet.Range("U" & intRowIdx).Font.Name = "Diamond"
												End If
												bytFntw = bytFntw + 1
											End If

											xlSheet.Range("G" & intRowIdx - 1).Value = strEncName
											If Not cGen.IsUnicode(strEncName) Then xlSheet.Range("G" & intRowIdx - 1).Font.Name = "Diamond"

											Dim dtBMem As DataTable = Nothing
											' Only memo rows with a positive structure or crop
											' extent are read. The extent shown is StExtt when it
											' is positive, otherwise CropExtt.
											strSQL = "Select * from QryBMemo_Det Where SF_No = '" & Replace(strSF_No, "'", "''") & "' and EncNo = " & intEnc & " and (StExtt + CropExtt) > 0 Order by Sl_No, Code DESC "
											dtBMem = cDB.FillData(strSQL, CN, True)
											If dtBMem.Rows.Count > 0 Then
												Dim blnPrinted As Boolean = False
												For intBM As Integer = 0 To dtBMem.Rows.Count - 1
													blnPrinted = False
													dblCropExtt = IIf(Val(dtBMem.Rows(intBM)("StExtt")) > 0, Val(dtBMem.Rows(intBM)("StExtt")), Val(dtBMem.Rows(intBM)("CropExtt")))
													If cGen.TrimQ(dtBMem.Rows(intBM)("Encroach"), False, True) <> "" And (blnShowBDCrop Or blnShowBDSnd) Then
														' Code S rows fill columns J and K when structures
														' are shown. Code C rows, when crops are shown, also
														' put CropMonth plus a fixed suffix in column I.
														If cGen.TrimQ(dtBMem.Rows(intBM)("Code"), False, True) = "S" Then
															If blnShowBDSnd Then
																blnPrinted = True
																xlSheet.Range("J" & intRowIdx - 1).Value = cGen.TrimQ(dtBMem.Rows(intBM)("Encroach"), False, True)
																If Not cGen.IsUnicode(cGen.TrimQ(dtBMem.Rows(intBM)("Encroach"), False, True)) Then xlSheet.Range("J" & intRowIdx - 1).Font.Name = "Diamond"
																If dblCropExtt > 0 Then
																	xlSheet.Range("K" & intRowIdx - 1).SetValueFromText(CStr(dblCropExtt))
																	xlSheet.Range("K" & intRowIdx - 1).NumberFormat = "0.00.00"
																End If
															End If
														End If
														If cGen.TrimQ(dtBMem.Rows(intBM)("Code"), False, True) = "C" Then
															If blnShowBDCrop Then
																blnPrinted = True
																xlSheet.Range("I" & intRowIdx - 1).Value = cGen.TrimQ(dtBMem.Rows(intBM)("CropMonth"), False, True) & "kh"
																xlSheet.Range("J" & intRowIdx - 1).Value = cGen.TrimQ(dtBMem.Rows(intBM)("Encroach"), False, True)
																If Not cGen.IsUnicode(cGen.TrimQ(dtBMem.Rows(intBM)("Encroach"), False, True)) Then xlSheet.Range("J" & intRowIdx - 1).Font.Name = "Diamond"
																If dblCropExtt > 0 Then
																	xlSheet.Range("K" & intRowIdx - 1).SetValueFromText(CStr(dblCropExtt))
																	xlSheet.Range("K" & intRowIdx - 1).NumberFormat = "0.00.00"
																End If
															End If
														End If
														' Each printed memo row except the last moves down
														' one row, so the memo rows of one enclosure stack
														' downward.
														If blnPrinted Then
															If intBM < dtBMem.Rows.Count - 1 Then
																intRowIdx = intRowIdx + 1
																intBRow = intBRow + 1
															End If
														End If
													End If
												Next
											Else
												' An enclosure with no memo rows still uses one
												' extra row.
												intRowIdx = intRowIdx + 1
												intBRow = intBRow + 1
											End If
										End If
									Next
								End If
							End If
						Next

						' After the record's rows, an overflowing block is closed as at the LType
						' change. Otherwise a provisional TOT is written on the row where intBRow
						' would equal intNoOfLines, the same row a later full-block TOT uses.
						If intBRow > intNoOfLines Then
							If blnShowTot Then
								lngADCount = intRowIdx - (intBRow - intNoOfLines)
								xlSheet.Range("B" & lngADCount).Value = "TOT"
								xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
								xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
								xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

								xlSheet.Calculate()
								If Val(xlSheet.Range("D" & lngADCount).Value.ToString) <= 0 Then
									xlSheet.Range("B" & lngADCount & ":E" & lngADCount).ClearContents()
								Else
									xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
									xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True
								End If
							End If
							Dim bytExTra As Byte = 0
							If intBRow = intNoOfLines + 2 Then
								bytExTra = bytExTra + 1
								intRowIdx = intRowIdx + 1
							End If
							If iLType = 3 Then
								intBRow = intBRow - intNoOfLines + bytExTra
							Else
								intBRow = 0
							End If
						Else
							If intBRow > 0 Then
								bytPgDiff = intNoOfLines - intBRow + 1
								If blnShowTot Then
									Dim intTotRow As Integer = 0
									' For example, intRowIdx 50 and intBRow 20 with 30 lines put
									' the provisional TOT on row 60.
									intTotRow = intRowIdx + (intNoOfLines - intBRow)
									xlSheet.Range("B" & intTotRow).Value = "TOT"
									xlSheet.Range("D" & intTotRow).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
									xlSheet.Range("D" & intTotRow).NumberFormat = "0.00.00"
									xlSheet.Range("E" & intTotRow).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

									xlSheet.Calculate()
									If Val(xlSheet.Range("D" & intTotRow).Value.ToString) <= 0 Then
										xlSheet.Range("B" & intTotRow & ":E" & intTotRow).ClearContents()
									Else
										xlSheet.Range("A" & intTotRow & ":E" & intTotRow).Font.Bold = True
										xlSheet.Range("A" & intTotRow & ":E" & intTotRow).Font.Italic = True
									End If
								End If
							End If
						End If

					Next

					' After a group's last record, when group breaks are on, the partly filled
					' block is closed so that the next group starts on a fresh block.
					If intBRow > 0 Then bytPgDiff = intNoOfLines - intBRow + 1 Else bytPgDiff = 0
					If bytPgDiff > 0 And blnCls_Grp_BrCheck Then
						If blnShowTot Then
							bytPgDiff = intNoOfLines - intBRow + 1
							lngADCount = intRowIdx + (intNoOfLines - intBRow)
							xlSheet.Range("B" & lngADCount).Value = "TOT"
							xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
							xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
							xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
							xlSheet.Calculate()
							If Val(xlSheet.Range("D" & lngADCount).Value.ToString) <= 0 Then
								xlSheet.Range("B" & lngADCount & ":E" & lngADCount).ClearContents()
							Else
								xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
								xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True
							End If
						End If
						intRowIdx = intRowIdx + bytPgDiff
						intBRow = 0
					End If
				End If
			Next

			' After all groups, a block that ended full or overflowing gets its TOT on its last
			' row, found the same way as in the record loop.
			If Not intBRow < intNoOfLines Then
				lngADCount = intRowIdx - (intBRow - intNoOfLines)
				If blnShowTot Then
					xlSheet.Range("B" & lngADCount).Value = "TOT"
					xlSheet.Range("D" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
					xlSheet.Range("D" & lngADCount).NumberFormat = "0.00.00"
					xlSheet.Range("E" & lngADCount).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
				End If
				xlSheet.Calculate()
				If Val(xlSheet.Range("D" & lngADCount).Value.ToString) <= 0 Then
					xlSheet.Range("B" & lngADCount & ":E" & lngADCount).ClearContents()
				Else
					xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Bold = True
					xlSheet.Range("A" & lngADCount & ":E" & lngADCount).Font.Italic = True
				End If
			Else

			End If

			Dim lngLastRow As Integer

			' BottomRowIndex is zero-based, so adding 1 gives the one-based row number used in the
			' A1 addresses below.
			lngLastRow = xlSheet.GetUsedRange.BottomRowIndex + 1

			' SetBorder is applied to columns B to M and P to W, from row 6 down to the last used
			' row.
			SetBorder(xlSheet, "B", "M", 6, lngLastRow, True, False, False, False, 10)
			SetBorder(xlSheet, "P", "W", 6, lngLastRow, True, False, False, False, 10)

			xlSheet.Range("B6:G" & lngLastRow).Font.Size = 11

			xlSheet.Range("J6:K" & lngLastRow).Font.Size = 11

			xlSheet.Range("I6:I" & lngLastRow).Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Center
			xlSheet.Range("A6:Z" & lngLastRow).Alignment.Vertical = DevExpress.Spreadsheet.SpreadsheetVerticalAlignment.Center
			xlSheet.Range("C6:C" & lngLastRow).Alignment.WrapText = True

			xlSheet.Range("U6:U" & lngLastRow).Font.Size = 11
			xlSheet.Range("U6:U" & lngLastRow).Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Left
			xlSheet.Range("U6:U" & lngLastRow).Alignment.Vertical = DevExpress.Spreadsheet.SpreadsheetVerticalAlignment.Top

			' Column G is widened to 110 when any type 1 or 2 record in tbl_Adangal has a SubDiv
			' of eight or more characters, and for every type 3 export.
			If cDB.RecFound("Select * from tbl_Adangal Where LType <= 2 and Len(SubDiv) >= 8 ", CN) Then xlSheet.Range("G:G").ColumnWidth = 110

			If iLType = 3 Then
				xlSheet.Range("G:G").ColumnWidth = 110
				xlSheet.Range("G6:G" & lngLastRow).Alignment.Indent = 1
				xlSheet.Range("U6:U" & lngLastRow).Alignment.Indent = 1
			Else
				xlSheet.Range("U6:U" & lngLastRow).Alignment.Indent = 2
			End If

			xlSheet.Range("V6:V" & lngLastRow).Alignment.Indent = 2
			xlSheet.Rows(4).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
			xlSheet.Rows(4).Font.Name = "Calibri"
			xlSheet.Rows(4).Font.Size = 8
			' Columns D and E are auto-fitted last, after all values and totals are in place.
			xlSheet.Range("D:E").AutoFitColumns()

			UpdateDialog("Exported " & strHead1 & " Adangal ...", PG.Maximum, 100)
		Catch ex As Exception
			' An error stops the export at that point. Rows already written stay on the sheet, and
			' only the message is shown.
			Msg(ex.Message, False, "", True)
		End Try

	End Sub

End Class
