' Fills a prepared worksheet with the land records of one land type, read from QryAdangal, and
' lays them out in pages of intNoOfLines rows that start at row 6. Preference flags from Tbl_Pref
' decide which extra content is printed: owner names, encumbrance names with their crop and
' structure details, source or class headings, remark labels, and page totals. The same paging
' counters are carried through every record and every class group. As a result, a "TOT" row with
' SUM formulas lands on the last row of each page, and a record that spills onto the next page has
' its survey details repeated there. Final borders, alignment and column widths are applied after
' all rows are written.
Option Compare Text

Imports DevExpress.Spreadsheet

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' iLType picks the title, the caption and the LType filter; values 1 to 4 are handled. The
    ''' intSF_From to intSF_To range filters G_No only when the two values sum above zero, and it is
    ''' ignored for type 3, which is queried per class group. xlSheet is written in place.
    ''' </summary>
    Private Sub AdangalExport_Procedure_OLD(ByRef xlSheet As DevExpress.Spreadsheet.Worksheet, ByVal iLType As Byte, ByVal intSF_From As Integer, ByVal intSF_To As Integer)
        Call MousePointer(1)
        Dim strSQL As String = "", SFNo As String = "", SubDiv As String = "", SFNoview As String = ""
        Dim strExt As String = ""
        Dim strClassName As String = ""
        Dim dTheer As Double = 0
        Dim intLinesEmpty As Integer = 0
        Dim strExtentchange As String = ""
        Dim lngExtentchange As Long = 0
        Dim strLandType As String = ""

        Dim prData As String = ""
        Dim bLTypes As Byte = IIf(iLType = 3, 1, 2)

        ' Row 6 is the first data row, so rows 1 to 5 are header rows. The border code at the end
        ' relies on the same layout through intHeader = 5.
        Dim intCurRow As Integer = 6
        ' Counts the rows used on the current page. At 0 no page has started; at intNoOfLines the
        ' page is full, and that last row holds the total; above intNoOfLines the position has
        ' spilled onto the next page.
        Dim intSpaces As Integer = 0
        Dim tblADNG As DataTable = Nothing, rowADNG_Link As Long = 0
        Dim rowADNG_SLR As Long = 0, strPattas As String = "", strPattaNames As String = ""
        Dim strRems As String = "", strClass As String = "", strTitle As String = "", prSrcRem As String = ""
        Dim strSourceName As String = ""

        Dim blnNames As Boolean = False, blnCrops As Boolean = False, blnStruc As Boolean = False, blnSource As Boolean = False
        Dim blnClsTitle As Boolean = False, blnTots As Boolean = True
        Dim blnGrpBreak As Boolean = False
        Dim intRowTot As Integer = 0
        Dim blnNeedRowTheer As Boolean = False
        Dim blnEncPrint As Boolean = False
        Dim intGrpPages As Integer = 0
        Dim blnNUni As Boolean = False, blnNRem As Boolean = False
        Dim blnRemPunchai As Boolean = False, blnRemNanchai As Boolean = False, blnRemPorom As Boolean = False
        Dim prRowTot As Integer = 0

        Dim rowPref As DataRow = Nothing
        Dim blnRem As Boolean = False, blnName As Boolean = False
        Dim prClsIDX As Integer = 0

        Try
            Dim sh As DevExpress.Spreadsheet.Shape

            ' Header values go on row 1, in the cells that the right-alignment calls near the end
            ' format.
            xlSheet.Range("C1").Value = Fasli
            xlSheet.Range("G1").Value = District
            xlSheet.Range("J1").Value = Taluk
            xlSheet.Range("O1").Value = VillCode & "." & VillNameWithCode

            xlSheet.DefaultRowHeight = intRowHeight

            ' Sets the progress title and the encoded land-type caption. Any iLType outside 1 to 4
            ' leaves both strings empty.
            Select Case iLType
                Case 1
                    strTitle = "-Punchai-" : strLandType = "g[d;bra;"
                Case 2
                    strTitle = "-Nanchai-" : strLandType = "ed;bra;"
                Case 3
                    strTitle = "-Poromboke-" : strLandType = "g[wk;Bghf;F"
                Case 4
                    strTitle = "-Punchai-Maanavari-" : strLandType = "khdhthup"

            End Select
            xlSheet.Range("S1").Value = "fpuhkj;jpy; tUlthup g[ythup rhFgo " & strLandType & " mlA;fy; fzf;F vz;: 2"

            ' The caption is also copied into any shape whose trimmed name matches txtlandtype, in
            ' any letter case.
            For Each sh In xlSheet.Shapes
                If sh.Name.Trim.ToLower = "txtlandtype" Then sh.ShapeText.Characters.Text = strLandType
            Next

            UpdateDialog("Processing " & strTitle & " Adangal ...", PG.Maximum, 100)

            ' Resets all paging state, so the export always begins at row 6 with an empty page.
            prData = ""
            intCurRow = 6
            intLinesEmpty = 0
            tblADNG = Nothing : rowADNG_Link = 0
            rowADNG_SLR = 0
            strPattas = "" : strPattaNames = "" : strRems = "" : strExtentchange = "" : strSourceName = "" : prSrcRem = "" : strClass = ""
            blnNames = False : blnCrops = False : blnStruc = False : blnSource = False
            blnClsTitle = False : blnNeedRowTheer = False : blnGrpBreak = False : blnTots = True
            intGrpPages = 0 : prRowTot = 0 : blnEncPrint = False : intRowTot = 0 : intSpaces = 0

            Call MousePointer(1)

            blnRem = False : blnName = False
            blnRemPunchai = False : blnRemNanchai = False : blnRemPorom = False : blnNRem = True : blnNUni = True
            prClsIDX = 0 : rowPref = Nothing

            ' Only the preference row with PIDX = 1 is read. When it is missing, names, crops,
            ' structures and totals are switched on, and every other option stays off, including
            ' class titles, group breaks and the remark labels.
            rowPref = cDB.GetRowValueAt("Select * from Tbl_Pref Where PIDX = 1", CN)
            If rowPref Is Nothing Then
                blnNames = True : blnCrops = True : blnStruc = True : blnTots = True
            Else
                ' Each option is converted to Boolean from its stored column value. Only the
                ' options that belong to the requested land type are read.
                blnTots = cGen.TrimQ(rowPref.Item("Page_Tot"), False, True)
                If iLType = 3 Then
                    blnNames = cGen.TrimQ(rowPref.Item("Porom_Names"), False, True)
                    blnCrops = cGen.TrimQ(rowPref.Item("Porom_Crops"), False, True)
                    blnStruc = cGen.TrimQ(rowPref.Item("Porom_Struct"), False, True)
                    blnClsTitle = cGen.TrimQ(rowPref.Item("Class_Title"), False, True)
                    blnGrpBreak = cGen.TrimQ(rowPref.Item("Group_Break"), False, True)
                    intGrpPages = Val(cGen.TrimQ(rowPref.Item("Group_Pages"), False, True))
                    blnRemPorom = cGen.TrimQ(rowPref.Item("RI_Rem_Porom"), False, True)

                    ' Crop and structure details are written only inside the names block further
                    ' down, so turning either of them on forces names on.
                    If blnCrops Or blnStruc Then blnNames = True
                ElseIf iLType = 2 Then
                    blnSource = cGen.TrimQ(rowPref.Item("Print_Source"), False, True)
                    blnRemNanchai = cGen.TrimQ(rowPref.Item("RI_Rem_Nanchai"), False, True)
                ElseIf iLType = 1 Or iLType = 4 Then
                    blnRemPunchai = cGen.TrimQ(rowPref.Item("RI_Rem_Punchai"), False, True)
                End If
            End If
            rowPref = Nothing

            ' Only type 3 runs the loop more than once. For type 3 the loop bound is replaced by
            ' the class list size. With classes 1, 2 and 3 the list becomes {1,2,3,0}, so there
            ' are four passes, and the last pass fetches rows whose Grp_Idx is 0. If Tbl_Class has
            ' no rows, the bound becomes -1 and no rows are exported.
            Dim intGroupTotal As Integer = IIf(iLType = 3, 4, 0)
            Dim lstClass As New List(Of Integer)
            If iLType = 3 Then
                Dim tblClss As New DataTable
                Dim j As Integer = 0

                tblClss = cDB.FillData("Select  * from Tbl_Class Where Grp_IDX > 0 Order by Grp_IDX ASC", CN, True)
                If tblClss.Rows.Count > 0 Then
                    For j = 0 To tblClss.Rows.Count - 1
                        lstClass.Add(tblClss.Rows.Item(j)("Grp_IDX"))
                    Next
                    lstClass.Add(0)
                End If
                tblClss = Nothing

                intGroupTotal = lstClass.Count - 1
            End If

            For intGroups = 0 To intGroupTotal
                Call MousePointer(1)
                ' The Grp_Idx 0 pass has no class heading, so titles are switched off from that
                ' pass on.
                If iLType = 3 AndAlso lstClass.Item(intGroups) = 0 Then blnClsTitle = False
                ' Without a licence, each query returns at most 20 rows.
                strSQL = "Select  " & IIf(blnLicensed, "", "Top 20 ") & " * From QryAdangal Where G_No > 0 "

                ' Type 1 also pulls type 4 rows unless blnMana is set. This is the only case where
                ' one query can return two LType values.
                If iLType = 1 Then
                    If blnMana Then
                        strSQL &= " And LType = " & iLType
                    Else
                        strSQL &= " And LType IN (1,4) "
                    End If
                Else
                    strSQL &= " And LType = " & iLType
                End If

                If iLType = 3 Then
                    strSQL &= " And Grp_Idx = " & lstClass.Item(intGroups)
                Else
                    ' With both bounds at 0 no range is applied. With 10 and 25 the filter is G_No
                    ' between 10 and 25.
                    If intSF_From + intSF_To > 0 Then
                        strSQL &= " And (G_No between " & intSF_From & " And " & intSF_To & ") "
                    End If
                End If

                ' LType is sorted first, so type 1 rows always come before type 4 rows, and the
                ' LType change check below fires at most once per query. Type 2 is grouped by
                ' SrcOrd and Bogam so that rows with the same source heading sit together.
                strSQL &= " Order By LType, " & IIf(iLType = 2, "SrcOrd, Bogam, ", "SrcID, ") & "G_No, OrdNo "

                tblADNG = cDB.FillData(strSQL, CN, True)
                ' prLType starts at the requested type, so the first row triggers the change block
                ' only if its LType differs. That happens, for example, when iLType 1 finds only
                ' type 4 rows.
                Dim intAFTLines As Integer = 0, prLType As Integer = iLType

                If tblADNG.Rows.Count > 0 Then
                    ' With group break on, the first four type 3 groups are preceded by
                    ' intGrpPages blank pages. For example, 2 pages of 20 rows move the start 40
                    ' rows down.
                    If iLType = 3 And intGroups < 4 And blnGrpBreak Then
                        For intPages = 1 To intGrpPages
                            intCurRow += intNoOfLines
                        Next
                    End If
                    PG.Maximum = tblADNG.Rows.Count + 1

                    For rowADNG_Link = 0 To tblADNG.Rows.Count - 1
                        ' A switch from Punchai to Maanavari rows closes the current page before
                        ' the new section starts. The title can only flip between those two,
                        ' because no other LType mix is queried.
                        If prLType <> Val(tblADNG.Rows.Item(rowADNG_Link).Item("LType")) Then
                            prLType = Val(tblADNG.Rows.Item(rowADNG_Link).Item("LType"))
                            If prLType = 1 Then strTitle = "-Punchai-" Else strTitle = "-Punchai-Maanavari-"

                            ' The page has already overflowed, so its total goes on the page's
                            ' last row, which is intCurRow minus the overflow. With intNoOfLines
                            ' 20 and intSpaces 22, one extra row is skipped and type 3 keeps 3
                            ' used rows; every other type restarts at 0.
                            If intSpaces > intNoOfLines Then
                                If blnTots Then
                                    prRowTot = intCurRow - (intSpaces - intNoOfLines)
                                    xlSheet.Range("B" & prRowTot).Value = "TOT"
                                    xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                                    xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                                    xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

                                    If Val(xlSheet.Range("D" & prRowTot).Value.ToString) > 0 Then
                                        xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                                        xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Italic = True
                                        xlSheet.Calculate()
                                    Else
                                        xlSheet.Range("B" & prRowTot & ":" & "E" & prRowTot).ClearContents()
                                    End If
                                End If
                                Dim tmpRows As Byte = 0
                                If intSpaces = intNoOfLines + 2 Then tmpRows += 1 : intCurRow += 1

                                If iLType = 3 Then intSpaces = intSpaces - intNoOfLines + tmpRows Else intSpaces = 0
                            Else
                                ' The page is only partly used, so the remaining rows are skipped.
                                ' With 20 lines and intSpaces 12, intLinesEmpty is 9, the total
                                ' goes on the 9th of those rows, and intCurRow moves past all of
                                ' them.
                                If intSpaces > 0 Then intLinesEmpty = intNoOfLines - intSpaces + 1 Else intLinesEmpty = 0
                            End If

                            If intLinesEmpty > 0 Then
                                If blnTots Then
                                    prRowTot = intCurRow + intLinesEmpty - 1
                                    xlSheet.Range("B" & prRowTot).Value = "TOT"
                                    xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                                    xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                                    xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

                                    If Val(xlSheet.Range("D" & prRowTot).Value.ToString) > 0 Then
                                        xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                                        xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Italic = True
                                        xlSheet.Calculate()
                                    Else
                                        xlSheet.Range("B" & prRowTot & ":" & "E" & prRowTot).ClearContents()
                                    End If
                                End If
                                intCurRow = intCurRow + intLinesEmpty
                                intSpaces = 0
                            End If

                        End If
                        UpdateDialog("Exporting Records of " & strTitle & " Adangal", rowADNG_Link + 1, 100)
                        Call MousePointer(1)

                        SFNo = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("SFNo"), False, True)
                        SubDiv = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("SubDiv"), False, True)
                        SFNoview = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("SF_No"), False, True)
                        ' The extent is fixed to four decimals, so 1.5 becomes "1.5000". The
                        ' continuation rows below rely on the last two digits.
                        strExt = Val(tblADNG.Rows.Item(rowADNG_Link).Item("Ext")).ToString("0.0000")
                        dTheer = Val(tblADNG.Rows.Item(rowADNG_Link).Item("Theervai"))

                        strSourceName = "" : strClass = ""
                        ' These row flags mark the names and remarks as already Unicode. The
                        ' Diamond font is applied only when a flag is off and the text itself is
                        ' not Unicode.
                        blnNUni = IIf(tblADNG.Rows.Item(rowADNG_Link).Item("Name_Uni"), 1, 0)
                        blnNRem = IIf(tblADNG.Rows.Item(rowADNG_Link).Item("RemUni"), 1, 0)

                        ' The page filled up exactly at the end of the previous record. The total
                        ' therefore goes on the current row (intSpaces minus intNoOfLines is 0),
                        ' and the check further down then starts a fresh page one row below.
                        If blnTots And intSpaces = intNoOfLines Then
                            prRowTot = intCurRow - (intSpaces - intNoOfLines)
                            xlSheet.Range("B" & prRowTot).Value = "TOT"
                            xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                            xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                            xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                            xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                            xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True

                            xlSheet.Calculate()
                        End If


                        'Group by Source Name [Bogam] is chosen... then...
                        prData = ""
                        ' For type 2, the heading key is the source name cut to 50 characters,
                        ' plus a Bogam suffix when IncBogam is set.
                        If iLType = 2 Then
                            strSourceName = Strings.Left(cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("SourceName"), False, True), 50)
                            If tblADNG.Rows.Item(rowADNG_Link).Item("IncBogam") Then
                                prData = IIf(Val(cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("Bogam"), False, True)) = 1, " xU Bghfk;", " nU Bghfk;")
                            End If

                            ' A change of heading key in the middle of a page skips to the next
                            ' page, so each source starts a new page. With 20 lines and intSpaces
                            ' 7, the jump is 14 rows. The first row is excluded because it has no
                            ' previous key to compare against.
                            If rowADNG_Link > 0 And intSpaces > 0 Then
                                If prSrcRem <> Trim(strSourceName) & prData Then
                                    intCurRow = intCurRow + (intNoOfLines - intSpaces + 1)
                                    intSpaces = 0
                                End If
                            End If
                        ElseIf iLType = 3 Then
                        End If

                        prClsIDX = Val(tblADNG.Rows.Item(rowADNG_Link).Item("SrcID"))

                        ' The key is updated only after the comparison above, so the next row is
                        ' compared against this one.
                        If cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("IncBogam"), False, True) Then
                            prSrcRem = Trim(strSourceName) & prData
                        Else
                            prSrcRem = Trim(strSourceName)
                        End If

                        strClass = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("ClassName"), False, True)

                        blnNeedRowTheer = False
                        ' intSpaces of 0 or 1 means a page is starting. At exactly intNoOfLines,
                        ' the current row is the total row, so the record moves one row down and
                        ' counts as row 1 of the new page. In both cases a heading is needed when
                        ' a source name or class name exists and its option is on.
                        If intSpaces <= 1 Then
                            If intSpaces = 0 Then intSpaces += 1
                            If iLType = 2 And blnSource Then
                                If Trim(strSourceName) <> "" Then
                                    blnNeedRowTheer = True
                                End If
                            End If

                            If iLType = 3 And blnClsTitle Then
                                If Trim(strClass) <> "" Then
                                    blnNeedRowTheer = True
                                End If
                            End If
                        ElseIf intSpaces = intNoOfLines Then
                            intCurRow += 1 : intSpaces = 1
                            If iLType = 2 And blnSource Then
                                If Trim(strSourceName) <> "" Then
                                    blnNeedRowTheer = True
                                End If
                            End If

                            If iLType = 3 And blnClsTitle Then
                                If Trim(strClass) <> "" Then
                                    blnNeedRowTheer = True
                                End If
                            End If
                        End If

                        ' The remark labels take two cells in column V. They go one and three rows
                        ' below the record when it opens a page or when four rows remain, and on
                        ' the record row and two rows below when three rows remain. With 20 lines:
                        ' intSpaces 16 puts them below, intSpaces 17 starts them on the current
                        ' row.
                        If blnRemPunchai Or blnRemNanchai Or blnRemPorom Then
                            If intSpaces = 1 Or intNoOfLines - intSpaces = 4 Then
                                xlSheet.Range("V" & intCurRow + 1 & ":V" & intCurRow + 3).Font.Name = "Diamond"
                                xlSheet.Range("V" & intCurRow + 1 & ":V" & intCurRow + 3).Font.Size = 10
                                xlSheet.Range("V" & intCurRow + 1).Value = "ghu;itaplg;gl;lJ"
                                xlSheet.Range("V" & intCurRow + 3).Value = "tUtha; Ma;thsu;"
                            ElseIf intNoOfLines - intSpaces = 3 Then
                                xlSheet.Range("V" & intCurRow & ":V" & intCurRow + 2).Font.Name = "Diamond"
                                xlSheet.Range("V" & intCurRow & ":V" & intCurRow + 2).Font.Size = 10
                                xlSheet.Range("V" & intCurRow).Value = "ghu;itaplg;gl;lJ"
                                xlSheet.Range("V" & intCurRow + 2).Value = "tUtha; Ma;thsu;"
                            End If
                        End If


                        'Class Title show.. the Class Name...
                        If blnNeedRowTheer Then
                            'Sourcename caption based on prefession group by...
                            xlSheet.Range("B" & intCurRow).Font.Size = 12 : xlSheet.Range("B" & intCurRow).Font.Bold = True
                            xlSheet.Range("B" & intCurRow).Value = IIf(iLType = 2, prSrcRem, strClass).ToString
                            If Not cGen.IsUnicode(IIf(iLType = 2, prSrcRem, strClass)) Then xlSheet.Range("B" & intCurRow).Font.Name = "Diamond"

                            intSpaces = intSpaces + 1
                            intCurRow = intCurRow + 1
                        End If

                        ' This is the main record row: survey number, subdivision, extent and
                        ' Theervai in columns B to E.
                        xlSheet.Range("B" & intCurRow & ":G" & intCurRow).Font.Name = "Arial Unicode MS"
                        xlSheet.Range("B" & intCurRow & ":G" & intCurRow).Font.Size = 10
                        xlSheet.Range("B" & intCurRow).Value = SFNo
                        xlSheet.Range("C" & intCurRow).Value = SubDiv
                        'Another API Used for Ext... Since Century float value Faced against GMC SFNo.
                        xlSheet.Range("D" & intCurRow).SetValueFromText(strExt)
                        xlSheet.Range("D" & intCurRow).NumberFormat = "0.00.00"
                        ' A zero or negative Theervai is written as 0, so the page SUM never falls
                        ' below zero because of this column.
                        xlSheet.Range("E" & intCurRow).SetValue(IIf(dTheer > 0, dTheer, 0))
                        xlSheet.Range("E" & intCurRow).NumberFormat = "0.00"

                        strClassName = ""
                        strRems = "" : strExtentchange = "" : lngExtentchange = 0

                        strRems = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("Remarks"), False, True)
                        ' The extent-change text is simply the trimmed remarks. It is reused for
                        ' column U on continuation rows.
                        strExtentchange = IIf(Trim(strRems) <> "", Trim(strRems), "")

                        ' For type 3, when a class heading is already shown for a non-zero group,
                        ' column U holds only the remarks. Otherwise the class name goes in U and
                        ' the remarks go one row below, and that second row is centred vertically.
                        If iLType = 3 Then
                            strClassName = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("ClassName"), False, True)

                            If blnClsTitle And lstClass.Item(intGroups) <> 0 Then
                                xlSheet.Range("U" & intCurRow).Value = Strings.Left(strExtentchange, 50)
                                If Not cGen.IsUnicode(strExtentchange) And Not tblADNG.Rows.Item(rowADNG_Link).Item("RemUni") Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                            Else
                                xlSheet.Range("U" & intCurRow).Value = Strings.Left(strClassName, 50)
                                If Not cGen.IsUnicode(strClassName) Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                                xlSheet.Range("U" & intCurRow + 1).Value = Strings.Left(strExtentchange, 50)
                                If Not cGen.IsUnicode(strExtentchange) And Not blnNRem Then xlSheet.Range("U" & intCurRow + 1).Font.Name = "Diamond"
                                xlSheet.Range("A" & intCurRow + 1 & ":" & "Z" & intCurRow + 1).Alignment.Vertical = DevExpress.Spreadsheet.SpreadsheetVerticalAlignment.Center
                            End If

                            ' The number of extra rows for a type 3 record is the larger of the
                            ' EncNos column and the count of Tbl_Enc_Det rows for the survey
                            ' number. For example, EncNos 2 and 3 detail rows give 3.
                            Dim numEnc As Integer = 0
                            numEnc = Val(cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("EncNos"), False, True))

                            lngExtentchange = cDB.RecordCount("Select Count (*) from Tbl_Enc_Det Where SF_N = '" & SFNoview & "'", CN)
                            intAFTLines = IIf(lngExtentchange > numEnc, lngExtentchange, numEnc)
                        Else
                            ' Bogam is shown only when it is positive; otherwise column F gets an
                            ' empty string.
                            xlSheet.Range("F" & intCurRow).Value = IIf(tblADNG.Rows.Item(rowADNG_Link).Item("Bogam") > 0, tblADNG.Rows.Item(rowADNG_Link).Item("Bogam"), "").ToString

                            ' The patta number is padded to 5 characters, and the owner name is
                            ' split on spaces and written two words per row in column G. Patta
                            ' "12" with owners "A B C" gives "12    A B " on the record row and "-
                            ' C " on the next row. Each odd index completes a row, and the text is
                            ' rewritten on every word so that a row with only one word still
                            ' appears.
                            strPattas = LSet(cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("PattaNo"), False, True), 5)
                            strPattaNames = cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("OwnerName"), False, True)

                            Dim tmpOwners As String = strPattas & " "

                            Dim splitName() As String = Split(strPattaNames, Convert.ToChar(" "), , vbTextCompare)
                            Dim intRow As Byte = 0
                            For intsplit = 0 To splitName.Length - 1
                                tmpOwners = tmpOwners & Trim(splitName(intsplit)) & " "

                                If intsplit Mod 2 <> 0 Then
                                    xlSheet.Range("G" & intCurRow + intRow).Value = tmpOwners
                                    If Not cGen.IsUnicode(tmpOwners) And Not blnNUni Then xlSheet.Range("G" & intCurRow + intRow).Font.Name = "Diamond"
                                    intRow += 1

                                    If intsplit + 1 = splitName.Length Then
                                        If Trim(splitName(intsplit)) = "(t)" Or Trim(splitName(intsplit)) = "(வ)" Then
                                            tmpOwners += Trim(splitName(intsplit))
                                        End If
                                    Else
                                        tmpOwners = "- "
                                    End If
                                Else
                                    xlSheet.Range("G" & intCurRow + intRow).Value = tmpOwners
                                    If Not cGen.IsUnicode(tmpOwners) And Not blnNUni Then xlSheet.Range("G" & intCurRow + intRow).Font.Name = "Diamond"
                                End If
                            Next
                            ' When WaterRes is empty, the remarks go in column U. Otherwise
                            ' WaterRes takes column U and the remarks move one row down.
                            If cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("WaterRes"), False, True) = "" Then
                                xlSheet.Range("U" & intCurRow).Value = Strings.Left(strRems, 50)
                                If Not cGen.IsUnicode(strRems) And Not blnNRem Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                            Else
                                xlSheet.Range("U" & intCurRow).Value = Strings.Left(cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("WaterRes"), False, True), 50)
                                If Not cGen.IsUnicode(cGen.TrimQ(tblADNG.Rows.Item(rowADNG_Link).Item("WaterRes"), False, True)) Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                                If strRems <> "" Then
                                    xlSheet.Range("U" & intCurRow + 1).Value = Strings.Left(strRems, 50)
                                    If Not cGen.IsUnicode(strRems) And Not blnNRem Then xlSheet.Range("U" & intCurRow + 1).Font.Name = "Diamond"
                                End If
                            End If

                            ' For non-type-3 records, the extra rows come straight from the
                            ' LinesAfter column.
                            intAFTLines = tblADNG.Rows.Item(rowADNG_Link).Item("LinesAfter")
                        End If

                        ' This flag is true when the extra rows will cross the page end. For
                        ' example, with 20 lines, intSpaces 18 and 3 extra rows, 21 is greater
                        ' than 20. Only then does type 3 keep printing past the page end. The
                        ' count is then raised by 1, because the first loop step only moves past
                        ' the record row.
                        blnEncPrint = (intSpaces + intAFTLines > intNoOfLines)
                        intAFTLines = intAFTLines + 1

                        'Encumbrance / Extentchange / Remark Row printing...
                        Dim blnRowTheer As Boolean = False
                        Dim intRowAppear As Byte = 0
                        Dim intRowDiplay As Byte = 1
                        Dim intRowDiplay2 As Byte = 1
                        Dim strEncName As String = "" : Dim i As Integer = 0 : Dim intTotRecs As Integer = 0
                        ' Each step moves one row down. When the page overflows, the total is
                        ' written on the page's last row. Types other than 3, and records not
                        ' marked for spill-over, stop here and leave the overflow to the check
                        ' after the loop.
                        For i = 1 To intAFTLines
                            intCurRow += 1 : intSpaces += 1
                            If intSpaces > intNoOfLines Then
                                If blnTots Then
                                    prRowTot = intCurRow - (intSpaces - intNoOfLines)
                                    xlSheet.Range("B" & prRowTot).Value = "TOT"
                                    xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                                    xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                                    xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

                                    If Val(xlSheet.Range("D" & prRowTot).Value.ToString) <= 0 Then
                                        xlSheet.Range("B" & prRowTot & ":" & "E" & prRowTot).ClearContents()
                                    Else
                                        xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                                        xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                                        xlSheet.Calculate()
                                    End If
                                End If

                                If iLType <> 3 Then Exit For
                                If Not blnEncPrint Then Exit For
                                ' A continuation row is written when the position has just crossed
                                ' a page boundary: at intNoOfLines+1 the first time, at
                                ' 2×intNoOfLines+1 the next time. intRowDiplay counts the
                                ' boundaries crossed, because intSpaces is not reset inside the
                                ' loop.
                                If intSpaces = intNoOfLines * intRowDiplay + 1 Then

                                    If blnNeedRowTheer Then
                                        xlSheet.Range("B" & intCurRow).Font.Size = 12 : xlSheet.Range("B" & intCurRow).Font.Bold = True : xlSheet.Range("B" & intCurRow).Font.Italic = True
                                        xlSheet.Range("B" & intCurRow).Value = IIf(iLType = 2, prSrcRem, strClass).ToString
                                        If Not cGen.IsUnicode(IIf(iLType = 2, prSrcRem, strClass)) Then xlSheet.Range("B" & intCurRow).Font.Name = "Diamond"

                                        intSpaces = intSpaces + 1
                                        intCurRow = intCurRow + 1
                                    End If

                                    If blnRemPunchai Or blnRemNanchai Or blnRemPorom Then
                                        If intSpaces = intNoOfLines + 1 Or intSpaces = intNoOfLines - 3 Or intSpaces = intNoOfLines - 4 Then
                                            xlSheet.Range("V" & intCurRow + 1 & ":V" & intCurRow + 3).Font.Name = "Diamond"
                                            xlSheet.Range("V" & intCurRow + 1 & ":V" & intCurRow + 3).Font.Size = 10
                                            xlSheet.Range("V" & intCurRow + 1).Value = "ghu;itaplg;gl;lJ"
                                            xlSheet.Range("V" & intCurRow + 3).Value = "tUtha; Ma;thsu;"
                                        End If
                                    End If

                                    ' The survey details are repeated in italics. The extent text
                                    ' gets a dot before its last two digits, so "1.5000" becomes
                                    ' "1.50.00". The encoded marker is written into B to D of the
                                    ' next row, which is merged first.
                                    xlSheet.Range("B" & intCurRow).Value = SFNo
                                    xlSheet.Range("C" & intCurRow).Value = SubDiv
                                    xlSheet.Range("D" & intCurRow).Value = Trim(Mid(strExt, 1, Len(strExt) - 2) & "." & Strings.Right(strExt, 2))
                                    xlSheet.Range("E" & intCurRow).SetValue(IIf(dTheer > 0, dTheer, 0))
                                    xlSheet.Range("E" & intCurRow).NumberFormat = "0.00"
                                    xlSheet.Range("B" & intCurRow & ":" & "E" & intCurRow + 1).Font.Italic = True
                                    xlSheet.Range("D" & intCurRow & ":" & "E" & intCurRow + 1).Alignment.ShrinkToFit = True
                                    xlSheet.Range("B" & intCurRow + 1 & ":" & "D" & intCurRow + 1).Font.Name = "Diamond"
                                    xlSheet.Range("B" & intCurRow + 1 & ":" & "D" & intCurRow + 1).Merge
                                    xlSheet.Range("B" & intCurRow + 1 & ":" & "D" & intCurRow + 1).Value = "--(bjhlu;r;rp)--"

                                    If blnClsTitle And lstClass.Item(intGroups) <> 0 Then
                                        xlSheet.Range("U" & intCurRow).Value = Strings.Left(strExtentchange, 50)
                                        If Not cGen.IsUnicode(strExtentchange) And Not blnNRem Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                                    Else
                                        xlSheet.Range("U" & intCurRow).Value = Strings.Left(strClassName, 50)
                                        If Not cGen.IsUnicode(strClassName) Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                                        xlSheet.Range("U" & intCurRow + 1).Value = Strings.Left(strExtentchange, 50)
                                        If Not cGen.IsUnicode(strExtentchange) And Not blnNRem Then xlSheet.Range("U" & intCurRow + 1).Font.Name = "Diamond"
                                    End If
                                    intRowDiplay = intRowDiplay + 1
                                    ' On the last step, the position also moves past the marker
                                    ' row, so the next record does not overwrite it.
                                    If i = intAFTLines Then intCurRow += 1 : intSpaces += 1
                                End If
                            End If

                            ' The Tbl_Enc_Det rows with SlNo equal to the step number are written
                            ' on the row above intCurRow. On step 1 that is the record row itself,
                            ' because intCurRow was already advanced at the top of the loop.
                            If blnNames And iLType = 3 Then

                                Dim prExt As Double = 0
                                Dim tblEnc As DataTable = Nothing
                                strSQL = "Select * from Tbl_Enc_Det Where SF_N = '" & SFNoview & "' and SlNo = " & i & " Order by SlNo ASC "
                                tblEnc = cDB.FillData(strSQL, CN, True)

                                strEncName = ""
                                intTotRecs = tblEnc.Rows.Count

                                If intTotRecs > 0 Then
                                    For intEnc = 0 To tblEnc.Rows.Count - 1

                                        strEncName = cGen.TrimQ(tblEnc.Rows.Item(intEnc).Item("EncName"), False, True)
                                        If strEncName <> "" Then

                                            ' A second check, counted by intRowDiplay2, repeats
                                            ' the survey details when the detail rows have pushed
                                            ' the position two rows past a page boundary. The
                                            ' details go on the row above and the merged marker on
                                            ' the current row.
                                            If intSpaces = (intNoOfLines * intRowDiplay2) + 2 Then
                                                xlSheet.Range("B" & intCurRow - 1).Value = SFNo
                                                xlSheet.Range("C" & intCurRow - 1).Value = SubDiv
                                                xlSheet.Range("D" & intCurRow - 1).Value = Trim(Mid(strExt, 1, Len(strExt) - 2) & "." & Strings.Right(strExt, 2))
                                                xlSheet.Range("E" & intCurRow - 1).SetValue(IIf(dTheer > 0, dTheer, 0))
                                                xlSheet.Range("E" & intCurRow - 1).NumberFormat = "0.00"
                                                xlSheet.Range("B" & intCurRow - 1 & ":" & "E" & intCurRow).Font.Italic = True
                                                xlSheet.Range("D" & intCurRow - 1 & ":" & "E" & intCurRow).Alignment.ShrinkToFit = True
                                                xlSheet.Range("B" & intCurRow & ":" & "D" & intCurRow).Font.Name = "Diamond"
                                                xlSheet.Range("B" & intCurRow & ":" & "D" & intCurRow).Merge
                                                xlSheet.Range("B" & intCurRow & ":" & "D" & intCurRow).Value = "--(bjhlu;r;rp)--"

                                                If blnClsTitle And lstClass.Item(intGroups) <> 0 Then
                                                    xlSheet.Range("U" & intCurRow - 1).Value = Strings.Left(strExtentchange, 50)
                                                    If Not cGen.IsUnicode(strExtentchange) And Not blnNRem Then xlSheet.Range("U" & intCurRow - 1).Font.Name = "Diamond"
                                                Else
                                                    xlSheet.Range("U" & intCurRow - 1).Value = Strings.Left(strClassName, 50)
                                                    If Not cGen.IsUnicode(strClassName) Then xlSheet.Range("U" & intCurRow - 1).Font.Name = "Diamond"
                                                    xlSheet.Range("U" & intCurRow).Value = Strings.Left(strExtentchange, 50)
                                                    If Not cGen.IsUnicode(strExtentchange) And Not blnNRem Then xlSheet.Range("U" & intCurRow).Font.Name = "Diamond"
                                                End If

                                                intRowDiplay2 += 1
                                            End If

                                            xlSheet.Range("G" & intCurRow - 1).Value = strEncName
                                            If Not cGen.IsUnicode(strEncName) Then xlSheet.Range("G" & intCurRow - 1).Font.Name = "Diamond"

                                            Dim tblEncDet As DataTable = Nothing
                                            ' Only details whose StExtt plus CropExtt is positive
                                            ' are read. The extent shown is StExtt when it is
                                            ' positive, otherwise CropExtt.
                                            strSQL = "Select * from QryBMemo_Det Where SF_No = '" & SFNoview & "' and EncNo = " & i & " and (StExtt + CropExtt) > 0 Order by Sl_No, Code DESC "
                                            tblEncDet = cDB.FillData(strSQL, CN, True)

                                            If tblEncDet.Rows.Count > 0 Then
                                                Dim blnFound As Boolean = False
                                                For intDet = 0 To tblEncDet.Rows.Count - 1
                                                    blnFound = False
                                                    prExt = IIf(Val(tblEncDet.Rows.Item(intDet).Item("StExtt")) > 0, Val(tblEncDet.Rows.Item(intDet).Item("StExtt")), Val(tblEncDet.Rows.Item(intDet).Item("CropExtt")))
                                                    If cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Encroach"), False, True) <> "" And (blnStruc Or blnCrops) Then
                                                        If cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Code"), False, True) = "S" Then
                                                            If blnStruc Then
                                                                blnFound = True
                                                                xlSheet.Range("J" & intCurRow - 1).Value = cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Encroach"), False, True)
                                                                If Not cGen.IsUnicode(cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Encroach"), False, True)) Then xlSheet.Range("J" & intCurRow - 1).Font.Name = "Diamond"
                                                                If prExt > 0 Then xlSheet.Range("K" & intCurRow - 1).SetValueFromText(prExt) : xlSheet.Range("K" & intCurRow - 1).NumberFormat = "0.00.0"
                                                            End If
                                                        End If
                                                        If cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Code"), False, True) = "C" Then
                                                            If blnCrops Then
                                                                blnFound = True
                                                                xlSheet.Range("I" & intCurRow - 1).Value = cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("CropMonth"), False, True)
                                                                xlSheet.Range("J" & intCurRow - 1).Value = cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Encroach"), False, True)
                                                                If Not cGen.IsUnicode(cGen.TrimQ(tblEncDet.Rows.Item(intDet).Item("Encroach"), False, True)) Then xlSheet.Range("J" & intCurRow - 1).Font.Name = "Diamond"
                                                                If prExt > 0 Then xlSheet.Range("K" & intCurRow - 1).SetValueFromText(prExt) : xlSheet.Range("K" & intCurRow - 1).NumberFormat = "0.00.0"
                                                            End If
                                                        End If

                                                        ' Each written detail except the last moves one row
                                                        ' down, so the details stack under the name. The
                                                        ' next encumbrance continues from the last detail
                                                        ' row.
                                                        If blnFound Then
                                                            If intDet < tblEncDet.Rows.Count - 1 Then
                                                                intCurRow = intCurRow + 1
                                                                intSpaces = intSpaces + 1
                                                            End If
                                                        End If
                                                    End If
                                                Next
                                            Else
                                                ' When an encumbrance has no qualifying details, one
                                                ' row is still advanced so that the next encumbrance
                                                ' name starts below this one.
                                                intCurRow = intCurRow + 1
                                                intSpaces = intSpaces + 1
                                            End If

                                        End If
                                    Next
                                End If
                            End If
                        Next

                        ' The record ended past the page end, so the page total is written and the
                        ' overflow is carried over. For type 3, 23 used rows on 20-line pages
                        ' leave 3. At intNoOfLines+2 one extra row is skipped first. Every other
                        ' type restarts its count at 0.
                        If intSpaces > intNoOfLines Then
                            If blnTots Then
                                prRowTot = intCurRow - (intSpaces - intNoOfLines)
                                xlSheet.Range("B" & prRowTot).Value = "TOT"
                                xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                                xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                                xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

                                If Val(xlSheet.Range("D" & prRowTot).Value.ToString) <= 0 Then
                                    xlSheet.Range("B" & prRowTot & ":" & "E" & prRowTot).ClearContents()
                                Else
                                    xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                                    xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Italic = True
                                    xlSheet.Calculate()
                                End If
                            End If
                            Dim tmpRows As Byte = 0
                            If intSpaces = intNoOfLines + 2 Then tmpRows += 1 : intCurRow += 1

                            If iLType = 3 Then intSpaces = intSpaces - intNoOfLines + tmpRows Else intSpaces = 0
                        Else
                            ' The record ended inside the page. A total is placed on the page's
                            ' last row, intCurRow + (intNoOfLines − intSpaces). With 20 lines,
                            ' intSpaces 5 and intCurRow 10, that is row 25. Later records on the
                            ' same page rewrite it.
                            If intSpaces > 0 Then
                                intLinesEmpty = intNoOfLines - intSpaces + 1
                                If blnTots Then
                                    Dim intTotRow As Integer = 0
                                    intTotRow = intCurRow + (intNoOfLines - intSpaces)
                                    xlSheet.Range("B" & intTotRow).Value = "TOT"
                                    xlSheet.Range("D" & intTotRow).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                                    xlSheet.Range("D" & intTotRow).NumberFormat = "0.00.00"
                                    xlSheet.Range("E" & intTotRow).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

                                    If Val(xlSheet.Range("D" & intTotRow).Value.ToString) <= 0 Then
                                    Else
                                        xlSheet.Range("A" & intTotRow & ":" & "E" & intTotRow).Font.Bold = True
                                        xlSheet.Range("A" & intTotRow & ":" & "E" & intTotRow).Font.Italic = True
                                        xlSheet.Calculate()
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' After the last row of a group, a group break closes the partly filled page
                    ' with its total and moves to the next page, so the next group starts on a
                    ' fresh page.
                    If intSpaces > 0 Then intLinesEmpty = intNoOfLines - intSpaces + 1 Else intLinesEmpty = 0
                    If intLinesEmpty > 0 And blnGrpBreak Then
                        If blnTots Then
                            prRowTot = intCurRow + intLinesEmpty - 1
                            xlSheet.Range("B" & prRowTot).Value = "TOT"
                            xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                            xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                            xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"

                            If Val(xlSheet.Range("D" & prRowTot).Value.ToString) <= 0 Then
                                xlSheet.Range("B" & prRowTot & ":" & "E" & prRowTot).ClearContents()
                            Else
                                xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                                xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Italic = True
                                xlSheet.Calculate()
                            End If
                        End If
                        intCurRow = intCurRow + intLinesEmpty : intSpaces = 0
                    End If
                End If
            Next

            ' The final total goes on the last row of the current page. With 20 lines, intSpaces 5
            ' and intCurRow 30, that is row 45. With intSpaces 0 and intCurRow 46, it is row 65,
            ' one less because no row of that page has been used yet.
            If Not intSpaces < intNoOfLines Then
                prRowTot = intCurRow - (intSpaces - intNoOfLines)
            Else
                prRowTot = (intCurRow + (intNoOfLines - intSpaces)) - IIf(intSpaces = 0, 1, 0)
            End If

            If blnTots Then
                xlSheet.Range("B" & prRowTot).Value = "TOT"
                xlSheet.Range("D" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
                xlSheet.Range("D" & prRowTot).NumberFormat = "0.00.00"
                xlSheet.Range("E" & prRowTot).Formula = "=SUM(R[-" & intNoOfLines - 1 & "]C:R[-1]C)"
            End If

            ' This check runs whether or not totals are on. It reads whatever value is in column D
            ' of that row.
            If Val(xlSheet.Range("D" & prRowTot).Value.ToString) <= 0 Then
                xlSheet.Range("B" & prRowTot & ":" & "E" & prRowTot).ClearContents()
            Else
                xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Bold = True
                xlSheet.Range("A" & prRowTot & ":" & "E" & prRowTot).Font.Italic = True
                xlSheet.Calculate()
            End If

            ' With totals on, the borders end at the total row. Without totals, they are extended
            ' to the end of that page. With 20 lines and a last row of 37, (37 − 5) mod 20 is 12,
            ' so the borders run to row 45.
            Dim intlastRow As Integer = 0, intprTotRow As Integer = 0

            intprTotRow = prRowTot
            intlastRow = intprTotRow
            If blnTots Then
                Call SetBorder(xlSheet, "B", "M", 6, prRowTot, True, False, False, False, 10)
                Call SetBorder(xlSheet, "P", "W", 6, prRowTot, True, False, False, False, 10)
            Else
                Dim intHeader As Integer = 5

                Dim lastPageRow As Integer = ((intprTotRow - intHeader) Mod intNoOfLines)
                If lastPageRow <> 0 Then
                    intlastRow = (intprTotRow + (intNoOfLines - lastPageRow))
                End If

                Call SetBorder(xlSheet, "B", "M", 6, intlastRow, True, False, False, False, 10)
                Call SetBorder(xlSheet, "P", "W", 6, intlastRow, True, False, False, False, 10)

            End If

            ' This recalculation runs after the last formulas are placed, so the total cells hold
            ' their sums before the alignment and width changes.
            xlSheet.Calculate()

            ' Column-wide alignment is applied after all data is written. Left alignment is set
            ' for A to Z first, and then D:E and H:K are switched back to right, so the order of
            ' these lines matters.
            xlSheet.Range("A:Z").Alignment.Vertical = DevExpress.Spreadsheet.SpreadsheetVerticalAlignment.Center
            xlSheet.Range("A:Z").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Left
            xlSheet.Range("B:B").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Left
            xlSheet.Range("C:C").Alignment.WrapText = True
            xlSheet.Range("D:E").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Right
            xlSheet.Range("H:K").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Right

            If iLType = 3 Then
                ' For type 3, the indent in G and U reaches only to the last bordered row. Column
                ' V is indented for every land type.
                xlSheet.Range("G" & 6 & ":" & "G" & intlastRow + 0).Alignment.Indent = 1
                xlSheet.Range("U" & 6 & ":" & "U" & intlastRow + 0).Alignment.Indent = 1
            End If
            xlSheet.Range("V" & 6 & ":" & "V" & intlastRow + 0).Alignment.Indent = 2

            xlSheet.Cells("D1").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Left
            xlSheet.Cells("H1").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Left
            xlSheet.Cells("C1").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Right
            xlSheet.Cells("G1").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Right
            xlSheet.Cells("O1").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Right

            xlSheet.Rows.Item(4).Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Center
            xlSheet.Rows.Item(4).Font.Name = "Calibri"
            xlSheet.Rows.Item(4).Font.Size = 8

            ' D and E are fitted to their content. For type 3, G is widened to 110 to hold
            ' encumbrance names.
            xlSheet.Range("D:" & "E").AutoFitColumns()
            If iLType = 3 Then xlSheet.Range("G:G").ColumnWidth = 110

            UpdateDialog("Exported " & strTitle & " Adangal ...", PG.Maximum, 100)

        Catch ex As Exception
            ' Any exception stops the export and its message is passed to Msg. Rows already
            ' written stay on the sheet.
            Msg(ex.Message, False, "", True)
        End Try
    End Sub

End Class
