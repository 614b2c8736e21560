' Fills a DevExpress worksheet with the land records of one land type, laid out in fixed blocks of
' intNoOfLines rows that begin at row 6. A Tbl_Pref row supplies flags for optional headings,
' remarks and page totals. For type 3 the records are read once per class group from Tbl_Class;
' for any other type they are read in one pass. Each record writes its key columns, then either
' owner names (other types) or encroachment rows from Tbl_Enc_Det and QryBMemo_Det (type 3). Two
' counters advance together: R, the sheet row, and UsedLines, the rows used in the current block.
' When a block fills, a TOT row of relative SUM formulas is written, and it is cleared when the
' computed D sum is not positive.
Option Compare Text

Imports DevExpress.Spreadsheet

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Exports the records of land type iLType (1 to 4) into xlSheet, which already holds the
    ''' template. The survey range intSF_From..intSF_To filters on G_No only for types other than 3,
    ''' and only when the two bounds add to more than zero. Any exception is caught at the end and
    ''' passed to Msg, so the sheet may be left partly filled.
    ''' </summary>
    Private Sub AdangalExport_Procedure_Research(ByRef xlSheet As Worksheet, ByVal iLType As Byte, ByVal intSF_From As Integer, ByVal intSF_To As Integer)

        Call MousePointer(1)
        Dim Str As String = ""
        Dim strSFNo As String = ""
        Dim strSubDiv As String = ""
        Dim strSF_No As String = ""
        Dim strExt As String = ""
        Dim dblTheervai As Double = 0
        Dim strPattaName As String = ""
        Dim lngNameEnc As Integer = 0
        Dim strLandType As String = ""
        '--------- Adangal v13
        Dim intRecType As Byte = IIf(iLType = 3, 1, 2)
        Dim rsData As DataTable
        Dim storeLirstNo As Integer
        Dim intPageNo As Integer

        Dim strOwnerName As String = ""
        Dim strClassName As String = ""
        Dim strSourceRem As String = ""
        Dim strSourceLine As String = ""
        Dim strPatName As String = ""
        Dim strBogamName As String = ""
        Dim AddExtra As Boolean = False

        Dim blnPorNames As Boolean = False
        Dim blnPrnSource As Boolean = False
        Dim blnPorStruct As Boolean = False
        Dim blnPorCrops As Boolean = False
        Dim blnPorClass As Boolean = False
        Dim blnGrpBreak As Boolean = False
        Dim intGrpPageNo As Integer = 0
        Dim intTotRow As Integer = 0
        Dim blnSplRecord As Boolean = False
        Dim blnRIRemPorom As Boolean = False
        Dim blnRIRemNan As Boolean = False
        Dim blnRIRemPunchai As Boolean = False
        Dim blnShowTotal As Boolean = True
        Dim strEncName As String = ""
        Dim lngEncRecords As Long = 0
        Dim strNametext As String = ""
        Dim UnicodeName As Boolean = True
        Dim UnicodeRem As Boolean = True
        Dim dRow As DataRow = Nothing
        Dim intMX As Integer = 0
        '---------------
        Try
            '---------------------
            xlSheet.Range("C1").Value = Fasli 'Fasli year
            ' Row 1 holds the header cells: C1 for Fasli, G1 for District, J1 for Taluk and O1 for
            ' the village code and name.
            xlSheet.Range("C1").Alignment.Horizontal = SpreadsheetHorizontalAlignment.Right
            xlSheet.Range("C1").Font.Size = 14
            xlSheet.Range("C1").Font.Bold = True
            '---------------- District
            xlSheet.Range("G1").Value = District 'District
            '---------------- Taluk 
            xlSheet.Range("J1").Value = Taluk 'Taluk
            '---------------- Village                        
            xlSheet.Range("O1").Value = VillCode & "." & VillNameWithCode

            Dim strLand As String = ""
            ' Every row gets the same default height, so each block of intNoOfLines rows has a
            ' fixed size on the sheet.
            xlSheet.DefaultRowHeight = intRowHeight 'set the default row height 

            ' The land type picks two things: a plain label for progress messages, and a
            ' legacy-font string for the S1 title and the txtlandtype shape. Any value outside 1
            ' to 4 leaves both empty.
            Select Case iLType
                Case 1
                    strLandType = "-Punchai-"
                    strLand = "g[d;bra;"
                Case 2
                    strLandType = "-Nanchai-"
                    strLand = "ed;bra;"
                Case 3
                    strLandType = "-Poromboke-"
                    strLand = "g[wk;Bghf;F"
                Case 4
                    strLandType = "-Punchai-Maanavari-"
                    strLand = "khdhthup"
            End Select
            xlSheet.Range("S1").Value = "fpuhkj;jpy; tUlthup g[ythup rhFgo " & strLand & " mlA;fy; fzf;F vz;: 2"
            ' The shape is matched on its trimmed, lower-cased name, so any spacing or case in the
            ' template's shape name still matches.
            For Each s As Shape In xlSheet.Shapes
                If s.Name.Trim.ToLower = "txtlandtype" Then
                    s.ShapeText.Characters().Text = strLand
                End If
            Next s
            UpdateDialog("Processing " & strLandType & " Adangal ...", PG.Maximum, 100)
            Dim strGrpTitle As String = ""
            ' Rows 1 to 5 belong to the template header, so the first record row is 6. UsedLines
            ' counts the rows taken in the current block. A value of 0 means no block is open yet.
            Dim R As Integer = 6 'Represents the Row Number
            Dim UsedLines As Integer = 0
            rsData = Nothing
            storeLirstNo = 0
            intPageNo = 0
            'Pref only
            strPattaName = ""
            strOwnerName = ""
            strClassName = ""
            strSourceRem = ""
            strSourceLine = ""
            strPatName = ""
            blnPorNames = False
            blnPrnSource = False
            blnPorStruct = False
            blnPorCrops = False
            blnPorClass = False
            AddExtra = False
            blnGrpBreak = False : blnShowTotal = True
            intGrpPageNo = 0
            intTotRow = 0
            blnSplRecord = False
            blnRIRemPorom = False
            blnRIRemNan = False
            blnRIRemPunchai = False
            strEncName = ""
            lngEncRecords = 0
            strNametext = ""
            UnicodeName = True
            UnicodeRem = True
            dRow = Nothing
            UsedLines = 0
            Call MousePointer(1)
            Dim blnPrintEncRemarks As Boolean = False
            Dim blnPrintRemark As Boolean = False

            ' Only the preference row with PIDX = 1 is read. If it is missing, names, source
            ' headings, structures and page totals are all turned on, and every other flag stays
            ' off.
            dRow = cDB.GetRowValueAt("Select * from Tbl_Pref Where PIDX = 1", CN)
            If dRow Is Nothing Then
                blnPorNames = True : blnPrnSource = True : blnPorStruct = True
                blnShowTotal = True
            Else
                ' Each flag is read only for the land type that uses it. Types 1 and 4 share the
                ' RI_Rem_Punchai flag, and group breaks and class headings apply only to type 3.
                blnShowTotal = cGen.TrimQ(dRow("Page_Tot"), False, True)
                If iLType = 3 Then
                    blnPorNames = cGen.TrimQ(dRow("Porom_Names"), False, True)      'Print "Name"
                    blnPorCrops = cGen.TrimQ(dRow("Porom_Crops"), False, True)      'Print Purppau - Varambirkirpau
                    blnPorStruct = cGen.TrimQ(dRow("Porom_Struct"), False, True)    'Print Kattamaippu
                    blnPorClass = cGen.TrimQ(dRow("Class_Title"), False, True)
                    blnGrpBreak = cGen.TrimQ(dRow("Group_Break"), False, True)
                    intGrpPageNo = Val(cGen.TrimQ(dRow("Group_Pages"), False, True))
                    blnRIRemPorom = cGen.TrimQ(dRow("RI_Rem_Porom"), False, True)
                    ' Crop or structure details are written only inside the encroachment-name
                    ' step, which runs only when blnPorNames is set. So turning on either detail
                    ' must also turn on names.
                    If blnPorCrops = True Or blnPorStruct = True Then blnPorNames = True
                ElseIf iLType = 2 Then
                    blnPrnSource = cGen.TrimQ(dRow("Print_Source"), False, True)    'Indha varisai - IINI
                    blnRIRemNan = cGen.TrimQ(dRow("RI_Rem_Nanchai"), False, True)
                ElseIf iLType = 1 Or iLType = 4 Then
                    blnRIRemPunchai = cGen.TrimQ(dRow("RI_Rem_Punchai"), False, True)
                End If
            End If
            dRow = Nothing
            ' intMX is the upper bound of the outer pass loop. For types other than 3 it is 0,
            ' giving a single pass. For type 3 it is replaced below by the class list size minus
            ' one.
            intMX = IIf(iLType = 3, 4, 0)
            Dim ClassList As New List(Of Integer)
            If iLType = 3 Then
                Dim dtClass As New DataTable
                ' Class groups are read in ascending Grp_IDX order, and 0 is appended last. For
                ' example, groups 2, 5 and 7 give ClassList {2,5,7,0} and four passes. The last
                ' pass picks up the records that have Grp_Idx 0. If Tbl_Class has no rows, the
                ' list stays empty and intMX becomes -1, so no type 3 pass runs.
                dtClass = cDB.FillData("Select  * from Tbl_Class Where Grp_IDX > 0 Order by Grp_IDX ASC", CN, True)
                If dtClass.Rows.Count > 0 Then
                    For x As Integer = 0 To dtClass.Rows.Count - 1
                        ClassList.Add(dtClass.Rows(x).Item("Grp_IDX"))
                    Next x
                    ClassList.Add(0)
                End If
                dtClass = Nothing
                intMX = ClassList.Count - 1
            End If

            ' Each pass builds and runs one query and lays out its rows. R and UsedLines carry
            ' over from one pass to the next, so the groups continue on the same sheet.
            For iP As Integer = 0 To intMX
                Call MousePointer(1)
                If iLType = 3 Then
                    ' Class headings are switched off for the 0 group. Because 0 is the last
                    ' entry, the switch affects only the final pass.
                    If ClassList.Item(iP) = 0 Then blnPorClass = False '<-- special for 0-class records.
                End If
                ' When blnLicensed is not set, each query is limited to its first 20 rows.
                Str = "Select  " & IIf(blnLicensed = True, "", "Top 20 ") & " * From QryAdangal Where G_No > 0 "
                If iLType = 1 Then
                    ' For type 1 without blnMana, type 4 rows are included as well. This is why
                    ' the LType change check below can switch the progress label part way through
                    ' the rows.
                    If blnMana = True Then
                        Str = Str & " And LType = " & iLType
                    Else
                        Str = Str & " And LType IN (1,4) "
                    End If
                Else
                    Str = Str & " And LType = " & iLType
                End If
                If iLType = 3 Then
                    Str = Str & " And Grp_Idx = " & ClassList.Item(iP)
                Else
                    ' BETWEEN includes both bounds. For example, 10 and 25 keep G_No 10 through
                    ' 25, while 0 and 0 add no filter at all.
                    If intSF_From + intSF_To > 0 Then
                        Str = Str & " And (G_No between " & intSF_From & " And " & intSF_To & ") "
                    End If
                End If
                ' Type 2 is sorted by SrcOrd and Bogam so that rows sharing a source heading sit
                ' next to each other. The heading-change jump below depends on this order. The
                ' other types are sorted by SrcID.
                Str = Str & " Order By LType," & IIf(iLType = 2, "SrcOrd,Bogam,", "SrcID,") & "G_No, OrdNo "
                '-----------------------------------------------------------------------------------------------
                rsData = cDB.FillData(Str, CN, True)

                intTotRow = 0
                Dim CURR_LTYPE As Integer = iLType
                If rsData.Rows.Count > 0 Then
                    ' With group break on, the first four class groups are each moved down by
                    ' intGrpPageNo empty blocks. For example, 2 pages of 20 lines move R down 40
                    ' rows. This loop reuses intPageNo as its counter.
                    If iLType = 3 And iP < 4 And blnGrpBreak = True Then
                        For intPageNo = 1 To intGrpPageNo
                            R = R + intNoOfLines
                        Next intPageNo
                    End If
                    ' The maximum is set to the row count plus one, and the per-record progress
                    ' below reports x + 1.
                    PG.Maximum = rsData.Rows.Count + 1
                    For x As Integer = 0 To rsData.Rows.Count - 1

                        ' Only LType values 1 and 4 change the label. This matters only when a
                        ' type 1 query also returns type 4 rows.
                        If CURR_LTYPE <> Val(rsData.Rows(x).Item("LType")) Then
                            CURR_LTYPE = Val(rsData.Rows(x).Item("LType"))
                            If CURR_LTYPE = 1 Then
                                strLandType = "-Punchai-"
                            ElseIf CURR_LTYPE = 4 Then
                                strLandType = "-Punchai-Maanavari-"
                            End If

                        End If

                        UpdateDialog("Exporting Records of " & strLandType & " Adangal", x + 1, 100)
                        Call MousePointer(1)
                        strSFNo = cGen.TrimQ(rsData.Rows(x).Item("SFNo"), False, True)
                        strSubDiv = cGen.TrimQ(rsData.Rows(x).Item("SubDiv"), False, True)
                        strSF_No = cGen.TrimQ(rsData.Rows(x).Item("SF_No"), False, True)
                        ' Ext is formatted with four decimals, for example 1.2345 becomes
                        ' "1.2345". The continuation rows later reshape this string by putting a
                        ' dot before its last two characters.
                        strExt = Val(rsData.Rows(x).Item("Ext")).ToString("0.0000")

                        dblTheervai = Val(rsData.Rows(x).Item("Theervai"))
                        strNametext = ""
                        strClassName = ""
                        ' Each Unicode flag decides whether a non-Unicode name or remark cell is
                        ' switched to the Diamond font.
                        UnicodeName = IIf(rsData.Rows(x).Item("Name_Uni"), 1, 0)
                        UnicodeRem = IIf(rsData.Rows(x).Item("RemUni"), 1, 0)
                        strBogamName = ""
                        If iLType = 2 Then
                            ' The source name is cut to 50 characters. If IncBogam is set, a Bogam
                            ' value of 1 picks one suffix and any other value picks the second.
                            strNametext = Strings.Left(cGen.TrimQ(rsData.Rows(x).Item("SourceName"), False, True), 50)
                            If rsData.Rows(x).Item("IncBogam") Then
                                strBogamName = IIf(Val(cGen.TrimQ(rsData.Rows(x).Item("Bogam"), False, True)) = 1, " xU Bghfk;", " nU Bghfk;")
                            End If
                            ' strPatName still holds the previous record's heading at this point,
                            ' because it is reassigned just below. When the heading changes inside
                            ' an open block, R jumps past the rest of the block plus one row, and
                            ' the block count restarts. For example, with 20 lines and 7 used, R
                            ' moves down 14 rows.
                            If x > 0 And UsedLines > 0 And strPatName <> Trim(strNametext) & strBogamName Then
                                R = R + (intNoOfLines - UsedLines + 1)
                                UsedLines = 0
                            End If
                        ElseIf iLType = 3 Then
                        End If
                        lngNameEnc = Val(rsData.Rows(x).Item("SrcID"))
                        If cGen.TrimQ(rsData.Rows(x).Item("IncBogam"), False, True) = True Then
                            strPatName = Trim(strNametext) & strBogamName
                        Else
                            strPatName = Trim(strNametext)
                        End If
                        strClassName = cGen.TrimQ(rsData.Rows(x).Item("ClassName"), False, True)
                        AddExtra = False
                        ' A UsedLines of 0 or 1 means a block is just starting, and it becomes 1.
                        ' A full block (UsedLines equal to intNoOfLines) steps R over one row and
                        ' also starts over at 1. AddExtra marks that the source or class heading
                        ' row is written first in the new block.
                        If UsedLines <= 1 Then 'this replaces the prior line
                            If UsedLines = 0 Then UsedLines = UsedLines + 1 '<-- get the linecount in every cases .
                            If iLType = 2 And blnPrnSource = True And Trim(strNametext) <> "" Then AddExtra = True
                            If iLType = 3 And blnPorClass = True And Trim(strClassName) <> "" Then AddExtra = True
                        ElseIf UsedLines = intNoOfLines Then
                            R = R + 1
                            UsedLines = 1 '<--not 0, since R=1 have already added
                            If iLType = 2 And blnPrnSource = True And Trim(strNametext) <> "" Then AddExtra = True
                            If iLType = 3 And blnPorClass = True And Trim(strClassName) <> "" Then AddExtra = True
                        End If
                        '-------------------Encroachment---else regular record will come here
                        If UsedLines = 1 Or UsedLines > intNoOfLines Then
                            If blnRIRemPunchai = True Or blnRIRemNan = True Or blnRIRemPorom = True Then
                                xlSheet.Range("V" & R + 1).Value = "ghu;itaplg;gl;lJ"
                                xlSheet.Range("V" & R + 3).Value = "tUtha; Ma;thsu;"
                                xlSheet.Range("V" & R + intNoOfLines - 4).Value = "ghu;itaplg;gl;lJ"
                                xlSheet.Range("V" & R + intNoOfLines - 2).Value = "tUtha; Ma;thsu;"
                            End If
                            If blnShowTotal = True Then
                                Dim rowIdx As Integer
                                rowIdx = R + intNoOfLines
                                xlSheet.Range("B" & rowIdx).Value = "TOT"
                                xlSheet.Range("D" & rowIdx).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                xlSheet.Range("D" & rowIdx).NumberFormat = "0.00.00"
                                xlSheet.Range("E" & rowIdx).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                ' Calculate runs before the value is read so that D shows the
                                ' formula result. A sum of zero or less means the block has no
                                ' extent, and the TOT cells B:E are cleared.
                                xlSheet.Calculate()

                                If Val(xlSheet.Range("D" & rowIdx).Value.ToString) <= 0 Then
                                    xlSheet.Range("B" & rowIdx & ":" & "E" & rowIdx).ClearContents()
                                Else
                                    xlSheet.Range("A" & rowIdx & ":" & "E" & rowIdx).Font.Bold = True
                                    xlSheet.Range("A" & rowIdx & ":" & "E" & rowIdx).Font.Italic = True
                                End If
                            End If
                        End If
                        ' The heading row shows the source name for type 2 and the class name
                        ' otherwise. It takes up one row of the block before the record line.
                        If AddExtra = True Then
                            xlSheet.Range("B" & R).Font.Size = 12 : xlSheet.Range("B" & R).Font.Bold = True
                            xlSheet.Range("B" & R).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Left : xlSheet.Range("B" & R).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
                            xlSheet.Range("B" & R).Value = IIf(iLType = 2, strPatName, strClassName).ToString
                            If Not cGen.IsUnicode(IIf(iLType = 2, strPatName, strClassName)) Then xlSheet.Range("B" & R).Font.Name = "Diamond"
                            UsedLines = UsedLines + 1
                            R = R + 1
                        End If
                        ' This is the record's main line: survey number, subdivision, extent in D
                        ' and Theervai in E.
                        xlSheet.Range("B" & R).Value = strSFNo
                        xlSheet.Range("C" & R).Value = strSubDiv
                        xlSheet.Range("D" & R).SetValueFromText(strExt)
                        xlSheet.Range("D" & R).NumberFormat = "0.00.00"
                        ' A Theervai of zero or less is written as 0.
                        xlSheet.Range("E" & R).SetValue(IIf(dblTheervai > 0, dblTheervai, 0))
                        xlSheet.Range("E" & R).NumberFormat = "0.00"

                        strBogamName = ""
                        strSourceRem = ""
                        strSourceLine = ""
                        lngEncRecords = 0
                        strSourceRem = cGen.TrimQ(rsData.Rows(x).Item("Remarks"), False, True)
                        strSourceLine = IIf(Trim(strSourceRem) <> "", Trim(strSourceRem), "")

                        ' For type 3, column U holds the class name and the remarks. If class
                        ' headings are on and this is a real class group, only the remarks are
                        ' written, because the class already appears as the heading. Otherwise the
                        ' class name goes on this row and the remarks go one row lower.
                        If iLType = 3 Then
                            strBogamName = cGen.TrimQ(rsData.Rows(x).Item("ClassName"), False, True)
                            If blnPorClass = True And ClassList.Item(iP) <> 0 Then
                                xlSheet.Range("U" & R).Value = Strings.Left(strSourceLine, 50)
                                If Not cGen.IsUnicode(strSourceLine) And Not rsData.Rows(x).Item("RemUni") Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                            Else
                                xlSheet.Range("U" & R).Value = Strings.Left(strBogamName, 50)
                                If Not cGen.IsUnicode(strBogamName) Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                                xlSheet.Range("U" & R + 1).Value = Strings.Left(strSourceLine, 50)
                                If Not cGen.IsUnicode(strSourceLine) And UnicodeRem = False Then xlSheet.Range("U" & R + 1).Font.Name = "Diamond"
                            End If
                            'Get the Encroach count here;
                            Dim L As Integer = 0
                            ' The type 3 record reserves as many extra rows as the larger of two
                            ' counts: the record's EncNos value and the number of Tbl_Enc_Det rows
                            ' for its SF_No. For example, EncNos 2 and 3 detail rows reserve 3.
                            L = Val(cGen.TrimQ(rsData.Rows(x).Item("EncNos"), False, True))
                            lngEncRecords = cDB.RecordCount("Select Count (*) from Tbl_Enc_Det Where SF_N = '" & strSF_No & "'", CN)
                            intTotRow = IIf(lngEncRecords > L, lngEncRecords, L)
                        Else
                            ' The Bogam cell is left blank unless Bogam is greater than zero.
                            xlSheet.Range("F" & R).Value = IIf(rsData.Rows(x).Item("Bogam") > 0, rsData.Rows(x).Item("Bogam"), "").ToString

                            ' LSet pads or cuts PattaNo to exactly five characters, so the names
                            ' that follow start at the same position on every first name row.
                            strOwnerName = Strings.LSet(cGen.TrimQ(rsData.Rows(x).Item("PattaNo"), False, True), 5)
                            strPattaName = cGen.TrimQ(rsData.Rows(x).Item("OwnerName"), False, True)

                            Dim strTempLine As String = strOwnerName & " "
                            Dim FullNames() As String
                            ' The owner words are written two per row into column G. The first row
                            ' starts with the patta number, and each later row starts with "- ".
                            ' For "A B C", the first row gets the patta number followed by "A B",
                            ' and "- C" goes on the next row. The current partial line is written
                            ' on each word, so a trailing odd word still appears.
                            FullNames = Strings.Split(strPattaName, " ")
                            Dim counter As Byte = 0
                            For y As Integer = 0 To FullNames.Length - 1
                                strTempLine = strTempLine & Trim(FullNames(y)) & " "
                                If y Mod 2 <> 0 Then
                                    xlSheet.Range("G" & R + counter).Value = strTempLine
                                    If Not cGen.IsUnicode(strTempLine) And UnicodeName = False Then xlSheet.Range("G" & R + counter).Font.Name = "Diamond"
                                    counter = counter + 1
                                    If y + 1 = FullNames.Length Then
                                        If Trim(FullNames(y)) = "(t)" Or Trim(FullNames(y)) = "(வ)" Then
                                            strTempLine = strTempLine & Trim(FullNames(y))
                                        End If
                                    Else
                                        strTempLine = "- "
                                    End If
                                Else
                                    xlSheet.Range("G" & R + counter).Value = strTempLine
                                    If Not cGen.IsUnicode(strTempLine) And UnicodeName = False Then xlSheet.Range("G" & R + counter).Font.Name = "Diamond"
                                End If
                            Next y
                            ' With no WaterRes value, the remarks go in U on the record row.
                            ' Otherwise WaterRes takes that cell, and any remarks move one row
                            ' down.
                            If cGen.TrimQ(rsData.Rows(x).Item("WaterRes"), False, True) = "" Then
                                xlSheet.Range("U" & R).Value = Strings.Left(strSourceRem, 50)
                                If Not cGen.IsUnicode(strSourceRem) And UnicodeRem = False Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                            Else
                                xlSheet.Range("U" & R).Value = Strings.Left(cGen.TrimQ(rsData.Rows(x).Item("WaterRes"), False, True), 50)
                                If Not cGen.IsUnicode(cGen.TrimQ(rsData.Rows(x).Item("WaterRes"), False, True)) Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                                If strSourceRem <> "" Then
                                    xlSheet.Range("U" & R + 1).Value = Strings.Left(strSourceRem, 50)
                                    If Not cGen.IsUnicode(strSourceRem) And UnicodeRem = False Then xlSheet.Range("U" & R + 1).Font.Name = "Diamond"
                                End If
                            End If
                            ' For types other than 3, the number of reserved rows after the record
                            ' comes from the record's LinesAfter column.
                            intTotRow = rsData.Rows(x).Item("LinesAfter")
                        End If


                        ' blnSplRecord records whether the reserved rows will run past the current
                        ' block. Only type 3 uses it, to repeat the record's key on the following
                        ' blocks.
                        blnSplRecord = UsedLines + intTotRow > intNoOfLines
                        intTotRow = intTotRow + 1
                        blnPrintEncRemarks = False
                        Dim EncCounter As Byte = 0
                        Dim EncCounter2 As Byte = 1
                        Dim BLK_CNTR As Byte = 1

                        Dim strRM As String = ""
                        Dim intErow As Integer = 0
                        Dim iCounter_Seq As Integer = 0
                        ' Each pass steps R and UsedLines by one row, and the first pass moves off
                        ' the main line. For type 3, M also selects the encroachment detail by
                        ' SlNo and EncNo.
                        For M As Integer = 1 To intTotRow
                            R = R + 1           '<--- Total Lines to be printed in case of Tpl.
                            UsedLines = UsedLines + 1
                            ' When the block overflows, its TOT row sits at R minus the overflow.
                            ' For example, with 20 lines, UsedLines 21 and R 30, it lands on row
                            ' 29. Types other than 3 stop reserving rows at that point.
                            If UsedLines > intNoOfLines Then
                                If blnShowTotal = True Then
                                    intErow = R - (UsedLines - intNoOfLines)
                                    xlSheet.Range("B" & intErow).Value = "TOT"
                                    xlSheet.Range("D" & intErow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                    xlSheet.Range("D" & intErow).NumberFormat = "0.00.00"
                                    xlSheet.Range("E" & intErow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                    xlSheet.Calculate()

                                    If Val(xlSheet.Range("D" & intErow).Value.ToString) <= 0 Then
                                        xlSheet.Range("B" & intErow & ":" & "E" & intErow).ClearContents()
                                    Else
                                        xlSheet.Range("A" & intErow & ":" & "E" & intErow).Font.Bold = True
                                        xlSheet.Range("A" & intErow & ":" & "E" & intErow).Font.Italic = True
                                    End If
                                End If
                                '-------here handle the case of the group extension...or porambokku.
                                If iLType <> 3 Then Exit For 'This jumps should not be checked.
                                If blnSplRecord = False Then Exit For
                                ' The first row of each further block is reached when UsedLines
                                ' equals intNoOfLines times BLK_CNTR plus one, for example 21 and
                                ' then 41 for 20 lines. That row repeats the heading, the remark
                                ' texts and the record's key, with a marker row below it.
                                If UsedLines = intNoOfLines * BLK_CNTR + 1 Then
                                    If AddExtra = True Then
                                        xlSheet.Range("B" & R).Font.Size = 12
                                        xlSheet.Range("B" & R).Font.Bold = True
                                        xlSheet.Range("B" & R).Font.Italic = True
                                        xlSheet.Range("B" & R).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Left
                                        xlSheet.Range("B" & R).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
                                        xlSheet.Range("B" & R).Value = IIf(iLType = 2, strPatName, strClassName).ToString
                                        If Not cGen.IsUnicode(IIf(iLType = 2, strPatName, strClassName)) Then xlSheet.Range("B" & R).Font.Name = "Diamond"
                                        UsedLines = UsedLines + 1
                                        R = R + 1
                                    End If
                                    If blnRIRemPunchai = True Or blnRIRemNan = True Or blnRIRemPorom = True Then
                                        If UsedLines > intNoOfLines Then
                                            xlSheet.Range("V" & R + 1).Value = "ghu;itaplg;gl;lJ"
                                            xlSheet.Range("V" & R + 3).Value = "tUtha; Ma;thsu;"
                                            xlSheet.Range("V" & R + intNoOfLines - 4).Value = "ghu;itaplg;gl;lJ"
                                            xlSheet.Range("V" & R + intNoOfLines - 2).Value = "tUtha; Ma;thsu;"
                                        End If
                                    End If

                                    xlSheet.Range("B" & R).Value = strSFNo
                                    xlSheet.Range("C" & R).Value = strSubDiv
                                    ' This cuts the last two characters off the four-decimal
                                    ' extent and puts them after a new dot. For example, "1.2345"
                                    ' becomes "1.23.45".
                                    xlSheet.Range("D" & R).Value = Trim(Mid(strExt, 1, Len(strExt) - 2) & "." & Microsoft.VisualBasic.Right(strExt, 2))
                                    xlSheet.Range("E" & R).SetValue(IIf(dblTheervai > 0, dblTheervai, 0))
                                    xlSheet.Range("E" & R).NumberFormat = "0.00"
                                    xlSheet.Range("B" & R & ":" & "E" & R + 1).Font.Italic = True
                                    ' The row under the repeated key is merged across B:D and
                                    ' given the marker text in the Diamond font.
                                    xlSheet.Range("B" & R + 1 & ":" & "D" & R + 1).Font.Name = "Diamond" : xlSheet.Range("B" & R + 1 & ":" & "D" & R + 1).Merge() : xlSheet.Range("B" & R + 1 & ":" & "D" & R + 1).Value = "--(bjhlu;r;rp)--"
                                    If blnPorClass = True And ClassList.Item(iP) <> 0 Then
                                        xlSheet.Range("U" & R).Value = Strings.Left(strSourceLine, 50)
                                        If Not cGen.IsUnicode(strSourceLine) And UnicodeRem = False Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                                    Else
                                        xlSheet.Range("U" & R).Value = Strings.Left(strBogamName, 50)
                                        If Not cGen.IsUnicode(strBogamName) Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                                        xlSheet.Range("U" & R + 1).Value = Strings.Left(strSourceLine, 50)
                                        If Not cGen.IsUnicode(strSourceLine) And UnicodeRem = False Then xlSheet.Range("U" & R + 1).Font.Name = "Diamond"
                                    End If
                                    BLK_CNTR = BLK_CNTR + 1
                                    ' On the last reserved row, one more row is taken so that the
                                    ' next record does not start on the marker row.
                                    If M = intTotRow Then
                                        R = R + 1
                                        UsedLines = UsedLines + 1
                                    End If
                                End If
                            End If

                            ' Encroachment names, and their crop or structure details, are written
                            ' only for type 3 when names are enabled.
                            If blnPorNames And iLType = 3 Then

                                Dim dblTE As Double = 0
                                Dim dt As DataTable = Nothing
                                Str = "Select * from Tbl_Enc_Det Where SF_N = '" & strSF_No & "' and SlNo = " & M & " Order by SlNo ASC "
                                dt = cDB.FillData(Str, CN, True)
                                strEncName = ""
                                lngEncRecords = dt.Rows.Count
                                If lngEncRecords > 0 Then
                                    For o As Integer = 0 To dt.Rows.Count - 1
                                        strEncName = cGen.TrimQ(dt.Rows(o).Item("EncName"), False, True)
                                        If strEncName <> "" Then
                                            ' When a name falls on the second row of a new block
                                            ' (intNoOfLines times EncCounter2 plus 2), the record
                                            ' key is repeated on the row above. The marker and the
                                            ' U column text are repeated too, before the name is
                                            ' written.
                                            If UsedLines = intNoOfLines * EncCounter2 + 2 Then
                                                xlSheet.Range("B" & R - 1).Value = strSFNo
                                                xlSheet.Range("C" & R - 1).Value = strSubDiv
                                                xlSheet.Range("D" & R - 1).Value = Trim(Mid(strExt, 1, Len(strExt) - 2) & "." & Microsoft.VisualBasic.Right(strExt, 2))
                                                xlSheet.Range("E" & R - 1).SetValue(IIf(dblTheervai > 0, dblTheervai, 0))
                                                xlSheet.Range("E" & R - 1).NumberFormat = "0.00"

                                                xlSheet.Range("B" & R - 1 & ":" & "E" & R).Font.Italic = True
                                                xlSheet.Range("B" & R & ":" & "D" & R).Font.Name = "Diamond" : xlSheet.Range("B" & R & ":" & "D" & R).Merge()
                                                xlSheet.Range("B" & R & ":" & "D" & R).Value = "--(bjhlu;r;rp)--"
                                                If blnPorClass = True And ClassList.Item(iP) <> 0 Then
                                                    xlSheet.Range("U" & R - 1).Value = Strings.Left(strSourceLine, 50)
                                                    If Not cGen.IsUnicode(strSourceLine) And UnicodeRem = False Then xlSheet.Range("U" & R - 1).Font.Name = "Diamond"
                                                Else
                                                    xlSheet.Range("U" & R - 1).Value = Strings.Left(strBogamName, 50)
                                                    If Not cGen.IsUnicode(strBogamName) Then xlSheet.Range("U" & R - 1).Font.Name = "Diamond"
                                                    xlSheet.Range("U" & R).Value = Strings.Left(strSourceLine, 50)
                                                    If Not cGen.IsUnicode(strSourceLine) And UnicodeRem = False Then xlSheet.Range("U" & R).Font.Name = "Diamond"
                                                End If
                                                EncCounter2 = EncCounter2 + 1
                                            End If

                                            ' R has already moved past this entry's row, so the
                                            ' name goes one row up at R - 1.
                                            xlSheet.Range("G" & R - 1).Value = strEncName
                                            If Not cGen.IsUnicode(strEncName) Then xlSheet.Range("G" & R - 1).Font.Name = "Diamond"

                                            Dim dtB As DataTable = Nothing
                                            ' Only memo rows with a positive structure or crop
                                            ' extent are listed. They are ordered by Sl_No and
                                            ' then by Code in descending order.
                                            Str = "Select * from QryBMemo_Det Where SF_No = '" & strSF_No & "' and EncNo = " & M & " and (StExtt + CropExtt) > 0 Order by Sl_No, Code DESC "
                                            dtB = cDB.FillData(Str, CN, True)
                                            If dtB.Rows.Count > 0 Then
                                                For b As Integer = 0 To dtB.Rows.Count - 1
                                                    Dim GOT_ENC_UNI As Boolean = False
                                                    ' The structure extent is used when it is positive.
                                                    ' Otherwise the crop extent is used.
                                                    dblTE = IIf(Val(dtB.Rows(b).Item("StExtt")) > 0, Val(dtB.Rows(b).Item("StExtt")), Val(dtB.Rows(b).Item("CropExtt")))
                                                    If cGen.TrimQ(dtB.Rows(b).Item("Encroach"), False, True) <> "" And (blnPorCrops = True Or blnPorStruct = True) Then
                                                        ' Code S writes a structure row and Code C writes a
                                                        ' crop row, and each is gated by its own flag. Both
                                                        ' write into J and K on the same row. A crop row
                                                        ' also puts its month, with a suffix, in column I.
                                                        If cGen.TrimQ(dtB.Rows(b).Item("Code"), False, True) = "S" Then
                                                            If blnPorStruct = True Then
                                                                GOT_ENC_UNI = True
                                                                xlSheet.Range("J" & R - 1).Value = cGen.TrimQ(dtB.Rows(b).Item("Encroach"), False, True)
                                                                If Not cGen.IsUnicode(cGen.TrimQ(dtB.Rows(b).Item("Encroach"), False, True)) Then xlSheet.Range("J" & R - 1).Font.Name = "Diamond"
                                                                If dblTE > 0 Then
                                                                    xlSheet.Range("K" & R - 1).SetValueFromText(dblTE)
                                                                    xlSheet.Range("K" & R - 1).NumberFormat = "0.00.00"
                                                                End If
                                                            End If
                                                        End If
                                                        If cGen.TrimQ(dtB.Rows(b).Item("Code"), False, True) = "C" Then

                                                            If blnPorCrops = True Then
                                                                GOT_ENC_UNI = True
                                                                xlSheet.Range("I" & R - 1).Value = cGen.TrimQ(dtB.Rows(b).Item("CropMonth"), False, True) & "kh"
                                                                xlSheet.Range("J" & R - 1).Value = cGen.TrimQ(dtB.Rows(b).Item("Encroach"), False, True)
                                                                If Not cGen.IsUnicode(cGen.TrimQ(dtB.Rows(b).Item("Encroach"), False, True)) Then xlSheet.Range("J" & R - 1).Font.Name = "Diamond"
                                                                If dblTE > 0 Then
                                                                    xlSheet.Range("K" & R - 1).SetValueFromText((dblTE))
                                                                    xlSheet.Range("K" & R - 1).NumberFormat = "0.00.00"
                                                                End If
                                                            End If
                                                        End If
                                                        ' Only written memo rows move down, and never after
                                                        ' the last one, because the next M pass makes that
                                                        ' move.
                                                        If GOT_ENC_UNI = True Then
                                                            If b < dtB.Rows.Count - 1 Then
                                                                R = R + 1       '<---- this will accomodate the Encroachment details, if there any.
                                                                UsedLines = UsedLines + 1
                                                            End If
                                                        End If

                                                    End If
                                                Next b
                                            Else
                                                ' An encroachment with no memo rows still takes one
                                                ' row, so the next name does not overwrite this one.
                                                R = R + 1
                                                UsedLines = UsedLines + 1
                                            End If
                                        End If
                                    Next o
                                End If
                            End If
                        Next M

                        ' After the record, an overflowed block gets its TOT row. If UsedLines is
                        ' exactly two past the block, R skips one more row. Type 3 carries the
                        ' remaining count into the next block, while other types reset UsedLines
                        ' to 0.
                        If UsedLines > intNoOfLines Then
                            If blnShowTotal = True Then
                                intErow = R - (UsedLines - intNoOfLines)
                                xlSheet.Range("B" & intErow).Value = "TOT"
                                xlSheet.Range("D" & intErow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                xlSheet.Range("D" & intErow).NumberFormat = "0.00.00"
                                xlSheet.Range("E" & intErow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                xlSheet.Calculate()
                                If Val(xlSheet.Range("D" & intErow).Value.ToString) <= 0 Then
                                    xlSheet.Range("B" & intErow & ":" & "E" & intErow).ClearContents()
                                Else
                                    xlSheet.Range("A" & intErow & ":" & "E" & intErow).Font.Bold = True
                                    xlSheet.Range("A" & intErow & ":" & "E" & intErow).Font.Italic = True
                                End If
                            End If
                            Dim blnfound As Byte = 0
                            If UsedLines = intNoOfLines + 2 Then
                                blnfound = blnfound + 1
                                R = R + 1 'maga Blanket
                            End If
                            If iLType = 3 Then
                                UsedLines = UsedLines - intNoOfLines + blnfound
                            Else
                                UsedLines = 0
                            End If
                        ElseIf UsedLines > 0 Then
                            ' In an open block, R and UsedLines rise together. So R plus the rows
                            ' left lands on the same TOT row for each record in the block, and
                            ' each record rewrites that block total.
                            storeLirstNo = intNoOfLines - UsedLines + 1
                            If blnShowTotal = True Then
                                Dim intLtR As Integer = 0
                                intLtR = R + (intNoOfLines - UsedLines)
                                xlSheet.Range("B" & intLtR).Value = "TOT"
                                xlSheet.Range("D" & intLtR).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                xlSheet.Range("D" & intLtR).NumberFormat = "0.00.00"
                                xlSheet.Range("E" & intLtR).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                                xlSheet.Calculate()

                                If Val(xlSheet.Range("D" & intLtR).Value.ToString) <= 0 Then
                                    xlSheet.Range("B" & intLtR & ":" & "E" & intLtR).ClearContents()
                                Else
                                    xlSheet.Range("A" & intLtR & ":" & "E" & intLtR).Font.Bold = True
                                    xlSheet.Range("A" & intLtR & ":" & "E" & intLtR).Font.Italic = True
                                End If
                            End If
                        End If
                    Next x

                    ' storeLirstNo is the number of rows left in the open block, or 0 when no
                    ' block is open.
                    If UsedLines > 0 Then storeLirstNo = intNoOfLines - UsedLines + 1 Else storeLirstNo = 0
                    ' With group break on, a part-filled block is closed: its total is written, R
                    ' moves to the start of the next block, and the next class group starts fresh.
                    If storeLirstNo > 0 And blnGrpBreak = True Then
                        If blnShowTotal = True Then
                            storeLirstNo = intNoOfLines - UsedLines + 1
                            Dim iRow As Integer = 0
                            iRow = R + (intNoOfLines - UsedLines)
                            xlSheet.Range("B" & iRow).Value = "TOT"
                            xlSheet.Range("D" & iRow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                            xlSheet.Range("D" & iRow).NumberFormat = "0.00.00"
                            xlSheet.Range("E" & iRow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                            xlSheet.Calculate()
                            If Val(xlSheet.Range("D" & iRow).Value.ToString) <= 0 Then
                                xlSheet.Range("B" & iRow & ":" & "E" & iRow).ClearContents()
                            Else
                                xlSheet.Range("A" & iRow & ":" & "E" & iRow).Font.Bold = True
                                xlSheet.Range("A" & iRow & ":" & "E" & iRow).Font.Italic = True
                            End If
                        End If

                        R = R + storeLirstNo
                        UsedLines = 0
                    End If
                End If
            Next iP

            ' After all passes, a full or overflowed final block still needs its TOT row. A
            ' part-filled block was already given one while its records were written.
            If UsedLines < intNoOfLines Then
            Else
                Dim iRow As Integer = R - (UsedLines - intNoOfLines)

                If blnShowTotal = True Then
                    xlSheet.Range("B" & iRow).Value = "TOT"
                    xlSheet.Range("D" & iRow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                    xlSheet.Range("D" & iRow).NumberFormat = "0.00.00"
                    xlSheet.Range("E" & iRow).Formula = "=SUM(R[-" & (intNoOfLines - 1) & "]C:R[-1]C)"
                End If
                xlSheet.Calculate()
                If Val(xlSheet.Range("D" & iRow).Value.ToString) <= 0 Then
                    xlSheet.Range("B" & iRow & ":" & "E" & iRow).ClearContents()
                Else
                    xlSheet.Range("A" & iRow & ":" & "E" & iRow).Font.Bold = True
                    xlSheet.Range("A" & iRow & ":" & "E" & iRow).Font.Italic = True
                End If
            End If

            '----------------- Define Borders and Crop Formatting--------------
            Dim Rmax As Integer = xlSheet.GetUsedRange().BottomRowIndex + 1
            ' BottomRowIndex is zero-based, so adding one gives the 1-based last row for the
            ' border and font ranges. Borders are drawn on columns B to M and P to W, starting at
            ' row 6.
            SetBorder(xlSheet, "B", "M", 6, Rmax, True, False, False, False, 10)
            SetBorder(xlSheet, "P", "W", 6, Rmax, True, False, False, False, 10)
            xlSheet.Range("B" & 6 & ":" & "G" & Rmax).Font.Size = 11  '6 supposed to be a row number
            xlSheet.Range("J" & 6 & ":" & "K" & Rmax).Font.Size = 11  '6 supposed to be a row number
            xlSheet.Range("I" & ":" & "I").Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
            xlSheet.Range("U" & ":" & "U").Font.Size = 11
            xlSheet.Range("U" & ":" & "U").Alignment.WrapText = True
            xlSheet.Range("A" & 6 & ":" & "Z" & Rmax).Alignment.Vertical = SpreadsheetVerticalAlignment.Center
            xlSheet.Range("C" & ":" & "C").Alignment.WrapText = True

            ' Type 3 widens column G for encroachment names and indents G and U by one. Other
            ' types indent U by two.
            If iLType = 3 Then
                xlSheet.Range("G" & ":" & "G").ColumnWidth = 110
                xlSheet.Range("G" & 6 & ":" & "G" & Rmax).Alignment.Indent = 1
                xlSheet.Range("U" & 6 & ":" & "U" & Rmax).Alignment.Indent = 1
            Else
                xlSheet.Range("U" & 6 & ":" & "U" & Rmax).Alignment.Indent = 2
            End If
            xlSheet.Range("V" & 6 & ":" & "V" & Rmax).Alignment.Indent = 2
            xlSheet.Rows(4).Alignment.Horizontal = SpreadsheetHorizontalAlignment.Center
            xlSheet.Rows(4).Font.Name = "Calibri"
            xlSheet.Rows(4).Font.Size = 8
            ' D and E are auto-fitted last, after all extents and totals have been written.
            xlSheet.Range("D:E").AutoFitColumns()
            UpdateDialog("Exported " & strLandType & " Adangal ...", PG.Maximum, 100)
        Catch ex As Exception
            ' The error message is shown through Msg, and whatever rows were already written stay
            ' on the sheet.
            Msg(ex.Message, False, "", True)
        End Try

    End Sub

End Class
