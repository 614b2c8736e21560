' Builds a land-register workbook from a zipped template. It unpacks and copies the template,
' clones its first sheet once per expected volume and fills the sheets land type by land type in
' Tbl_LType order. It then deletes the clones it did not use and saves the workbook. After saving
' it can build a page-wise totals workbook through PrintPageWiseTotal, writes one PDF per sheet
' through Export_PDF, and calls Combine_Files only if that export reported success. The methods
' share form state: the sGUID temp folder, Fasli, VillCode, the range texts, the type flags and
' the iRow/iASC/iXPageNo counters, which the main routine resets before the first totals call.
' Option Compare Text makes string comparisons and Like case-insensitive.
Option Compare Text

Imports DevExpress.Spreadsheet
Imports DevExpress.Office
Imports DevExpress.XtraPrinting
Imports lanbeTra

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Main export: prepares folders and files, fills the sheets inside Try, then saves, totals and
    ''' exports in Finally only when nothing threw.
    ''' </summary>
    Private Sub AdangalExport_NewMethod()

        ' Running sheet number used as the name prefix, so the sheets read in the order they were
        ' filled, e.g. "1_Punchai_Vol_1", "2_Nanchai_Adangal".
        Dim iSno As Integer = 1
        Dim xlBook As New Workbook()
        Dim xSh As Worksheet
        Dim iSum As Integer
        Dim sAdParts() As String = Nothing

        Dim sNewExcelFile, sNewPDFFile As String
        Dim sOutFolder As String
        Dim oFs As New clsFileOP
        Dim sPath As String = sTemplateDir
        ' Per-run work folder keyed by sGUID. It is emptied when it already exists, so only this
        ' run's files stay in it next to the Combined and Blanks subfolders.
        Dim sTempPath As String = sPath & sGUID & "\"
        Dim cntr, sNewPath As String
        Dim strF, sTemplateFile As String
        Dim sqlStr As String = ""
        Dim dTbl As DataTable = Nothing
        Dim blnDataFound As Boolean = False
        Dim sTemp As String = ""
        Dim blnExported As Boolean = False

        ' With Fasli "1430" and VillCode "V01" this gives "<temp>\1430-V01-Adangal.xlsx", and the
        ' PDF name swaps only the extension.
        sNewExcelFile = sTempPath & Fasli & "-" & VillCode & "-" & "Adangal.xlsx"
        sNewPDFFile = Replace(sNewExcelFile, ".xlsx", ".pdf")

        If Not oFs.FolderIsExists(sTempPath) Then
            oFs.CreateDirectory(sTempPath, False)
        Else
            oFs.DeleteFiles(sTempPath, "*.*", False)
        End If

        If Not oFs.FolderIsExists(sTempPath & "Combined\") Then oFs.CreateDirectory(sTempPath & "Combined\", False)
        If Not oFs.FolderIsExists(sTempPath & "Blanks\") Then oFs.CreateDirectory(sTempPath & "Blanks\", False)

        ' Per-taluk, per-village output folder. PrintPageWiseTotal copies its final file here, and
        ' the end of this routine may open it.
        If Not oFs.FolderIsExists(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode) Then oFs.CreateDirectory(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode, False)

        If Not oFs.FolderIsExists(cGen.AddSlash(Environ("APPDATA"), "\") & "Template") Then
            oFs.CreateDirectory(cGen.AddSlash(Environ("APPDATA"), "\") & "Template", False)
        End If

        sTemplateFile = cGen.AddSlash(Environ("APPDATA"), "\") & "Template\Adangal.xlsx"

        Dim oZip As clsZip = New clsZip

        If Not oFs.FileIsExists(cGen.AppPath & "Template\Template.zip") Then
            Msg("Template File Not Found !")
            Exit Sub
        Else
            ' Only entries matching Adangal*.xlsx are extracted. The pattern also covers
            ' Adangal_Tot.xlsx, the template PrintPageWiseTotal reads from the same folder.
            oZip.UnZipIT_New(cGen.AppPath & "Template\Template.zip", cGen.AddSlash(Environ("APPDATA"), "\") & "Template", "TEMPLATE_ZIP_PASSWORD", "Adangal*.xlsx")
            If Not oFs.FileIsExists(sTemplateFile) Then
                Msg("Source File Not Found !")
                Exit Sub
            End If
        End If

        ' All work is done on a copy in the temp folder, so the extracted template keeps its
        ' original content for the next run.
        oFs.CopyFile(sTemplateFile, sNewExcelFile, True, , Nothing)
        If Not oFs.FileIsExists(sNewExcelFile) Then
            Msg("Destination File Not Found !")
            Exit Sub
        End If

        ' True only when Punchai, Nanchai and Poramboke are all selected.
        blnAllThree = (blnPu And blnNa And blnPo)
        Dim blnFailed As Boolean = False
        Try
            Dim strXL As String = ""
            Dim iFromRow As Long = 6
            Dim dtAdangal As DataTable = Nothing
            Dim arrPunchai() As String = Nothing
            Dim iFromPunchai, iToPunchai As Integer
            Dim iSheetNo As Integer
            Dim dtAdangalType As DataTable

            MousePointer()
            xlBook.LoadDocument(sNewExcelFile)
            xlBook.DocumentSettings.R1C1ReferenceStyle = True
            xlBook.Unit = DocumentUnit.Point
            xSh = xlBook.Sheets(0)

            MousePointer()
            StatusMsg("Exporting Adangal Details. Please Wait ... ")
            UpdateDialog("Exporting Adangal Details. Please Wait ...", PG.Maximum, 100)

            ' iSum is how many sheets the workbook must hold. Each Punchai range counts two
            ' sheets, each Nanchai range one, and Poramboke one. A type with no range text counts
            ' once, and only if its flag is set. Example: strPunchai "1-50,51-*", no Nanchai text
            ' with blnNa True, and blnPo True give 2*2 + 1 + 1 = 6.
            iSum = 0
            dtAdangalType = Nothing
            dtAdangalType = cDB.FillData("Select * from Tbl_LType Where LIdx > 0 Order by SeqNo ASC", CN)
            blnMultVols = False
            If Trim(strPunchai) <> "" Then
                ' This is set when the text holds more than one range, and the Nanchai check keeps
                ' an earlier True result.
                blnMultVols = (Split(strPunchai, ",").Length > 1)
                sAdParts = Split(strPunchai, ",")
                iSum += (sAdParts.Length * 2)
            Else
                If blnPu = True Then
                    iSum += 2
                End If
            End If

            If Trim(strNanchai) <> "" Then
                blnMultVols = blnMultVols Or (Split(strNanchai, ",").Length > 1)
                sAdParts = Split(strNanchai, ",")
                iSum += sAdParts.Length
            Else
                If blnNa = True Then
                    iSum += 1
                End If
            End If

            If blnPo = True Then
                iSum += 1
            End If

            iFromPunchai = 0
            iToPunchai = 0
            iSheetNo = xlBook.Sheets.Count

            UpdateDialog("Preparing Files ...", PG.Maximum, 100)
            Create_New_Blank_AdangalSet()
            ' Adds iSum-1 copies of the template sheet named sh1, sh2 and so on, giving iSum
            ' sheets in all. When iSum is 0 or 1 no copy is made.
            For iP As Integer = 1 To iSum - 1
                MousePointer()
                xlBook.Worksheets.Add("sh" & iP.ToString)
                xlBook.Worksheets("sh" & iP.ToString).CopyFrom(xSh)
            Next

            ' Starts at -1 so that the first filled sheet is index 0, the template sheet itself.
            ' Every filled sheet is renamed, so any sheet still named sh* was never used and is
            ' removed in Finally. Filling more sheets than iSum reaches past the last sheet, and
            ' the Catch handles the resulting error.
            Dim curSheetNo As Integer = -1
            ' Walks the land types in SeqNo order, so the sheet order follows that sequence rather
            ' than the order of the Case blocks.
            For a As Integer = 0 To dtAdangalType.Rows.Count - 1
                UpdateDialog("Analyzing Adangal Type ...", PG.Maximum, 100)
                Select Case Val(dtAdangalType.Rows(a).Item("LIDx"))
                    Case = 1 'Punchai
                        If blnPu = True Then
                            If Trim(strPunchai) <> "" Then
                                UpdateDialog("Processing Punchai Adangal Volumes ...", PG.Maximum, 100)
                                sAdParts = Split(strPunchai, ",")
                                For pu As Integer = 0 To sAdParts.Length - 1
                                    MousePointer()
                                    ' Parses one range: "10-*" gives 10 to 10000, "25" gives 25 to
                                    ' 25, and "30-0" or "30-x" falls back to 30 to 30 because Val
                                    ' returns 0. An empty part gives 0 to 0.
                                    arrPunchai = Split(sAdParts(pu), "-")
                                    If arrPunchai.Length > 0 Then
                                        iFromPunchai = Val(arrPunchai(0))
                                        If arrPunchai.Length > 1 Then
                                            If Trim(arrPunchai(1)) = "*" Then
                                                iToPunchai = 10000
                                            Else
                                                iToPunchai = Val(arrPunchai(1))
                                            End If
                                        Else
                                            iToPunchai = iFromPunchai
                                        End If
                                        If iToPunchai <= 0 Then iToPunchai = iFromPunchai
                                    Else
                                        iFromPunchai = 0
                                        iToPunchai = 0
                                    End If

                                    ' The G_No filter is added only when the bounds sum above
                                    ' zero, so a 0-0 range selects every record of the type.
                                    sqlStr = "Select * from QryAdangal Where G_No > 0 and LType = " & Val(dtAdangalType.Rows(a).Item("LIDx")) &
                                        IIf(iFromPunchai + iToPunchai > 0, " and G_No between " & iFromPunchai & " and " & iToPunchai, "")

                                    ' A sheet is used only when the range has records. The volume
                                    ' number still comes from the range position, so an empty
                                    ' second range gives names like "1_Punchai_Vol_1" and
                                    ' "2_Punchai_Vol_3".
                                    If cDB.RecFound(sqlStr, CN) Then
                                        blnDataFound = True
                                        curSheetNo += 1
                                        xSh = xlBook.Sheets(curSheetNo)
                                        xSh.Name = iSno & "_" & "Punchai_Vol_" & pu + 1

                                        UpdateDialog("Processing Punchai Adangal Vol. " & pu + 1, PG.Maximum, 100)
                                        AdangalExport_Procedure(xSh, dtAdangalType.Rows(a).Item("LIDx"), iFromPunchai, iToPunchai)
                                        ' Recalculates so formula cells hold current values before
                                        ' the sheet is saved and read for totals.
                                        xSh.Calculate()
                                        iSno += 1

                                    End If
                                Next
                            Else
                                If cDB.RecFound("Select * from QryAdangal Where G_No > 0 and LType = " & Val(dtAdangalType.Rows(a).Item("LIDx")), CN) Then
                                    blnDataFound = True
                                    UpdateDialog("Processing Punchai Adangal ...", PG.Maximum, 100)
                                    curSheetNo += 1
                                    xSh = xlBook.Sheets(curSheetNo)
                                    xSh.Name = iSno & "_" & "Punchai_Adangal"
                                    AdangalExport_Procedure(xSh, dtAdangalType.Rows(a).Item("LIDx"), 0, 0)
                                    xSh.Calculate()
                                    iSno += 1
                                End If
                            End If

                            ' The Manavari sheet (LType 4) reuses the bounds left by the last
                            ' Punchai range. With no range text those bounds are still 0 and 0, so
                            ' no G_No filter applies.
                            If blnMana = True Then
                                sqlStr = "Select * from QryAdangal Where G_No > 0 and LType = 4 "
                                If cDB.RecFound(sqlStr, CN) Then
                                    blnDataFound = True
                                    UpdateDialog("Processing Punchai Manavari ...", PG.Maximum, 100)
                                    curSheetNo += 1
                                    xSh = xlBook.Sheets(curSheetNo)
                                    xSh.Name = iSno & "_" & "Manavari_Adangal"
                                    AdangalExport_Procedure(xSh, 4, iFromPunchai, iToPunchai)
                                    xSh.Calculate()
                                    iSno += 1
                                End If
                            End If

                        End If

                    ' Same parsing and naming as Punchai, applied to strNanchai, reusing the same
                    ' working variables.
                    Case = 2 'Nanchai
                        If blnNa = True Then
                            If Trim(strNanchai) <> "" Then
                                UpdateDialog("Processing Nanchai Adangal Volumes ...", PG.Maximum, 100)
                                sAdParts = Split(strNanchai, ",")
                                For pu As Integer = 0 To sAdParts.Length - 1
                                    MousePointer()
                                    arrPunchai = Split(sAdParts(pu), "-")
                                    If arrPunchai.Length > 0 Then
                                        iFromPunchai = Val(arrPunchai(0))
                                        If arrPunchai.Length > 1 Then
                                            If Trim(arrPunchai(1)) = "*" Then
                                                iToPunchai = 10000
                                            Else
                                                iToPunchai = Val(arrPunchai(1))
                                            End If
                                        Else
                                            iToPunchai = iFromPunchai
                                        End If
                                        If iToPunchai <= 0 Then iToPunchai = iFromPunchai
                                    Else
                                        iFromPunchai = 0
                                        iToPunchai = 0
                                    End If

                                    sqlStr = "Select * from QryAdangal Where G_No > 0 and LType = " & Val(dtAdangalType.Rows(a).Item("LIDx")) &
                                        IIf(iFromPunchai + iToPunchai > 0, " and G_No between " & iFromPunchai & " and " & iToPunchai, "")

                                    If cDB.RecFound(sqlStr, CN) Then
                                        blnDataFound = True
                                        curSheetNo += 1
                                        xSh = xlBook.Sheets(curSheetNo)
                                        xSh.Name = iSno & "_" & "Nanchai_Vol_" & pu + 1

                                        UpdateDialog("Processing Nanchai Adangal Vol. " & pu + 1, PG.Maximum, 100)
                                        AdangalExport_Procedure(xSh, dtAdangalType.Rows(a).Item("LIDx"), iFromPunchai, iToPunchai)
                                        xSh.Calculate()
                                        iSno += 1
                                    End If
                                Next
                            Else
                                If cDB.RecFound("Select * from QryAdangal Where G_No > 0 and LType = " & Val(dtAdangalType.Rows(a).Item("LIDx")), CN) Then
                                    blnDataFound = True
                                    UpdateDialog("Processing Nanchai Adangal ...", PG.Maximum, 100)
                                    curSheetNo += 1
                                    xSh = xlBook.Sheets(curSheetNo)
                                    xSh.Name = iSno & "_" & "Nanchai_Adangal"
                                    AdangalExport_Procedure(xSh, dtAdangalType.Rows(a).Item("LIDx"), 0, 0)
                                    xSh.Calculate()
                                    iSno += 1
                                End If
                            End If

                        End If

                    ' Poramboke always gets one sheet with no range filter, and only when it has
                    ' records.
                    Case = 3 'Poramboke
                        If blnPo = True Then
                            If cDB.RecFound("Select * from QryAdangal Where G_No > 0 and LType = " & Val(dtAdangalType.Rows(a).Item("LIDx")), CN) Then
                                blnDataFound = True
                                UpdateDialog("Processing Poromboke Adangal ...", PG.Maximum, 100)
                                curSheetNo += 1
                                xSh = xlBook.Sheets(curSheetNo)
                                xSh.Name = iSno & "_" & "Poromboke_Adangal"
                                AdangalExport_Procedure(xSh, dtAdangalType.Rows(a).Item("LIDx"), 0, 0)
                                xSh.Calculate()
                                iSno += 1
                            End If
                        End If
                End Select
                MousePointer()
            Next

            MousePointer(0)
        Catch ex As Exception
            ' Setting this skips every save and export in Finally and ends the routine right after
            ' the workbook is disposed.
            blnFailed = True
            Msg(ex.Message)
        Finally
            MousePointer(0)
            If Not blnFailed Then
                Dim sheetsToDelete As New List(Of String)

                ' Names are collected first and removed afterwards, so the Worksheets collection
                ' is not changed while it is being enumerated. Filled sheets begin with a digit
                ' and never match "sh*".
                For Each worksheet In xlBook.Worksheets
                    If worksheet.Name.ToLower.ToString Like "sh*" Then
                        sheetsToDelete.Add(worksheet.Name)
                    End If
                Next

                If sheetsToDelete.Count > 0 Then
                    For cnt1 As Integer = 0 To sheetsToDelete.Count - 1
                        xlBook.Worksheets.Remove(xlBook.Worksheets(sheetsToDelete.Item(cnt1)))
                    Next
                End If

                xlBook.SaveDocument(sNewExcelFile)

                StatusMsg("Adangal Created Successfully !")
                Msg("Adangal Created Successfully !")

                ' PDF and totals output happen only when at least one sheet received data. The
                ' Excel file is saved either way.
                If blnDataFound Then
                    StatusMsg("Exporting Adangal. Please wait ...")

                    ' Resets the shared totals state: page numbers start at 4, writing starts at
                    ' row 2, and the column starts at code 65 ("A").
                    iXPageNo = 4
                    iRow = 2
                    iASC = 65

                    ' xSh is reused as the loop variable. iXPageNo is passed ByRef, so numbering
                    ' carries over from one sheet to the next, plus 9 between sheets. The first
                    ' sheet's index creates the totals file, and the last sheet's index copies it
                    ' to the output folder.
                    For Each xSh In xlBook.Sheets
                        If blnPageWiseTotal Then
                            PrintPageWiseTotal(xSh, iXPageNo, xlBook.Sheets.Count, xSh.Index)
                            iXPageNo += 9
                        End If
                    Next

                    ' Per-sheet mode: one PDF per sheet is written into the folder of sNewPDFFile,
                    ' and that file name itself is not used.
                    blnExported = Export_PDF(xlBook, sNewPDFFile, False, "AdangalExport_NewMethod")

                End If

                SleepNow(250)

                If blnExported Then Combine_Files()
                SleepNow(250)
            End If

        End Try
        xlBook.Dispose()

        ' Skips the success message and folder handling after a failure or when blnExit is set.
        If blnFailed Or blnExit Then Exit Sub

        StatusMsg("Adangal Exported Successfully !")
        Msg("Adangal Exported Successfully !")

        ' With a village number the numbered subfolder is created. Otherwise the village folder is
        ' opened.
        If VillNo > 0 Then
            If Not oFs.FolderIsExists(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode & "\" & VillNo) Then oFs.CreateDirectory(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode & "\" & VillNo, False)
        Else
            If oFs.FolderIsExists(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode) Then oFs.OpenFolder(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode)
        End If

    End Sub

    ''' <summary>
    ''' Copies each "tot" row of xSh (page number, column D, column E) into a grid on the totals
    ''' workbook. Each column group spans rows 2 to 36 (35 entries): A-C first, then D-F, then G-I.
    ''' After that the next band starts at row 38 in A-C. iRow, iASC and iPageNo carry the position
    ''' between calls.
    ''' </summary>
    Private Sub PrintPageWiseTotal(xSh As Worksheet, ByRef iPageNo As Integer, iTotSheets As Integer, iCurSheet As Integer)
        Dim xlBook As New Workbook
        Dim xSh1 As Worksheet
        Dim oFs As New clsFileOP
        Dim sTemplateFile As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template\Adangal_Tot.xlsx"
        Dim sPath As String = sTemplateDir
        Dim sTempPath As String = sPath & sGUID & "\"
        Dim sNewExcelFile As String = sTempPath & Fasli & "-" & VillCode & "-" & "Adangal-Total.xlsx"
        ' The final copy's name is time-stamped, so repeated exports do not overwrite each other
        ' in the village folder.
        Dim sExcelFile As String = cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode & "\" & Fasli & "-" & VillCode & "-Adangal-Total-" & Format(Now, "ddMMyyyy_HHmmss") & ".xlsx"
        Dim sNewPDFFile As String = sTempPath & "Page_Tot.pdf"
        Dim dtAdangal As DataTable = Nothing

        Dim blnExported As Boolean = False

        Dim sqlStr As String = ""
        Dim sheetName As String = ""

        If oFs.FileIsExists(sTemplateFile) = False Then
            Msg("Source File Not Found !")
            Exit Sub
        End If

        ' With page-wise totals on, only the call for the first sheet copies a fresh template.
        ' Later calls reopen the same file and add to it.
        If blnPageWiseTotal = False Then
            oFs.CopyFile(sTemplateFile, sNewExcelFile, True, , Nothing)
            If Not oFs.FileIsExists(sNewExcelFile) Then
                Msg("Destination File Not Found !")
                Exit Sub
            End If
        Else
            If iCurSheet = 0 Then
                oFs.CopyFile(sTemplateFile, sNewExcelFile, True, , Nothing)
                If Not oFs.FileIsExists(sNewExcelFile) Then
                    Msg("Destination File Not Found !")
                    Exit Sub
                End If
            End If
        End If

        MousePointer()
        xlBook.LoadDocument(sNewExcelFile)
        xSh1 = xlBook.Sheets(0)

        ' Multi-volume mode: the first call adds one totals sheet per source sheet, copied from
        ' sheet 0. Each call then writes to the sheet at iCurSheet and restarts page numbers at 4
        ' and the grid at A2.
        If blnMultVols = True And blnPageWiseTotal = True Then
            If iCurSheet = 0 Then
                sheetName = "Page_Tot_Vol_1"
                For i As Integer = 1 To iTotSheets - 1
                    sheetName = "Page_Tot_Vol_" & (i + 1).ToString
                    xlBook.Worksheets.Add(sheetName)
                    xlBook.Worksheets(sheetName).CopyFrom(xSh1)
                Next
            End If

            xSh1 = xlBook.Sheets(iCurSheet)
            iPageNo = 4
            iASC = 65
            iRow = 2
        End If

        MousePointer()
        Dim rc As Integer = 36
        ' Recovers the position from iRow: with iRow 40 the band iCurIdx is (40-2)\36 = 1 and
        ' iRemaining is 40-36 = 4, so 32 more rows fit in the current group.
        Dim iCurIdx As Integer = (iRow - 2) \ rc
        Dim iCurRow As Integer = iRow
        Dim iRemaining As Integer = iRow - (rc * iCurIdx)
        ' Only every intNoOfLines-th row is checked, starting at intNoOfLines+5. With 20 lines
        ' these are rows 25, 45, 65 and so on. Each checked row counts as one page, whether it is
        ' a total row or not.
        For i As Integer = intNoOfLines + 5 To xSh.GetUsedRange.RowCount Step intNoOfLines
            If xSh.Range("B" & i).Value IsNot Nothing Then
                If xSh.Range("B" & i).Value.ToString.ToLower = "tot" Then
                    ' Chr of the column code gives the group's first letter: 65 "A", 68 "D", 71
                    ' "G". The next two letters take the D and E values.
                    xSh1.Range(Chr(iASC) & iRow).Value = iPageNo
                    xSh1.Range(Chr(iASC + 1) & iRow).Value = xSh.Range("D" & i).Value
                    xSh1.Range(Chr(iASC + 2) & iRow).Value = xSh.Range("E" & i).Value
                    ' At row 36 of a group the grid moves right one group at the same band. After
                    ' G-I it wraps to A and the next band, e.g. to row 38.
                    If iRemaining = rc Then
                        iRemaining = 2
                        If iASC = 71 Then
                            iASC = 65
                            iCurIdx += 1
                        Else
                            iASC += 3
                        End If
                        iCurRow = ((rc * iCurIdx) + 2)
                        iRow = iCurRow
                    Else
                        iRow += 1
                        iRemaining += 1
                    End If
                End If
            End If
            iPageNo += 1
        Next
        ' The loop leaves iPageNo one past the last checked row's page, so it is stepped back
        ' before the caller adds its offset.
        iPageNo -= 1

        SetBorder(xSh1, "A", "I", rc + 1, xSh1.GetUsedRange.RowCount, False, True)

        xlBook.SaveDocument(sNewExcelFile)
        xlBook.Dispose()

        ' The file is copied to the village output folder only on the call for the last sheet,
        ' after every sheet has added its totals.
        If iCurSheet = iTotSheets - 1 Then
            If oFs.FileIsExists(sNewExcelFile) Then
                oFs.CopyFile(sNewExcelFile, sExcelFile, True, True, Nothing)
            End If
            If oFs.FileIsExists(sExcelFile) Then
                Msg("Pagewise Total Excel File Exported Successfully !")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True once any PDF export call has finished. In per-sheet mode a later failure leaves
    ''' it True, e.g. when the third sheet throws after two succeeded. Errors are shown with
    ''' sProcName and are not rethrown.
    ''' </summary>
    Private Function Export_PDF(ByRef xlWBook As Workbook, sFile As String, Optional blnEntireWB As Boolean = True, Optional sProcName As String = "") As Boolean
        Dim oFs As New clsFileOP

        Export_PDF = False

        Try
            Dim newpdffile As String
            Dim fn As String
            Dim dName As String
            Dim newpdffilesub As String

            Dim pdfOptions As New PdfExportOptions

            newpdffile = sFile
            ' The folder of sFile receives the per-sheet PDFs, each named after its sheet, e.g.
            ' "1_Punchai_Vol_1.pdf".
            dName = oFs.GetDirNameOnly(sFile, False)

            newpdffilesub = ""

            UpdateDialog("Exporting as PDF ... Please Wait ...", PG.Maximum, 100)
            StatusMsg("Exporting as PDF ... Please Wait ...")

            If blnEntireWB Then
                For Each xSh As Worksheet In xlWBook.Sheets
                    ' Paper size is set to A4 on every sheet before the whole workbook is exported
                    ' to sFile.
                    xlWBook.Worksheets(xSh.Name).ActiveView.PaperKind = System.Drawing.Printing.PaperKind.A4
                Next
                xlWBook.ExportToPdf(sFile)
                Export_PDF = True
            Else
                For Each xSh As Worksheet In xlWBook.Sheets
                    newpdffilesub = dName & "\" & xSh.Name & ".pdf"
                    xlWBook.Worksheets(xSh.Name).ActiveView.PaperKind = System.Drawing.Printing.PaperKind.A4
                    ' Exports only the named sheet with default PDF options.
                    xlWBook.ExportToPdf(newpdffilesub, pdfOptions, New String() {xSh.Name})
                    Export_PDF = True
                    SleepNow(300)
                Next
            End If

        Catch ex As Exception
            Msg(ex.Message, , sProcName)
        End Try

    End Function

End Class
