' Runs the long import and export jobs of the wait form, chosen by the sTask value when Start is
' clicked, and reports progress through lblStatus and the PG bar. It builds a blank Adangal sheet
' and its PDF, and merges the exported PDFs into one encrypted Adangal book. It also loads the
' Natham A-Register and Chitta Excel sheets into Access tables and counts the chosen rows of the
' Chitta grid. A merge can be stopped part way: Merge_Files checks the shared blnExit flag on each
' pass. Option Compare Text makes every string comparison here, including the sTask tests,
' case-insensitive.
Option Compare Text

Imports System.Configuration
Imports System.Data.OleDb
Imports lanbeTra
Imports Telerik.WinControls.UI

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Copies the blank template from the APPDATA Template folder into this GUID's Blanks folder,
    ''' fills the header cells, draws the line grid, then saves the workbook and writes a PDF of the
    ''' same name beside it.
    ''' </summary>
    Private Sub Create_New_Blank_AdangalSet()

        Dim sSrcFile As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template\AdangalBlank.xlsx"
        Dim sDirPath As String = sTemplateDir & sGUID & "\Blanks\"

        Dim sFile As String = sDirPath & "Blank.xlsx"

        Dim wb As New DevExpress.Spreadsheet.Workbook
        Dim ws As DevExpress.Spreadsheet.Worksheet

        ' First ruled row. The borders run from here to iStart + intNoOfLines - 1, so 25 lines
        ' cover rows 6 to 30.
        Dim iStart As Integer = 6

        ' The folder must exist before the copy, or the copy has nowhere to go.
        If cF.FolderIsExists(sDirPath) = False Then
            cF.CreateDirectory(sDirPath, False)
        End If

        If cF.FileIsExists(sSrcFile) = False Then
            Msg("Source File Not Found !", False, "", True)
            Exit Sub
        End If

        'copy this file to one specified destination:
        cF.CopyFile(sSrcFile, sFile, True, False, False)
        ' The copy's success is confirmed by checking that the file is present, since CopyFile's
        ' result is not used.
        If cF.FileIsExists(sFile) = False Then
            Msg("Problem creating File !", False, "", True)
            Exit Sub
        End If

        MousePointer(1)
        Try

            wb.LoadDocument(sFile)

            ' Switching to points makes intRowHeight and the font sizes below count in points.
            wb.Unit = DevExpress.Office.DocumentUnit.Point

            ws = wb.Sheets(0)

            ws.DefaultRowHeight = intRowHeight

            ws.Range("C1").Value = Fasli
            ws.Range("C1").Alignment.Horizontal = DevExpress.Spreadsheet.SpreadsheetHorizontalAlignment.Right
            ws.Range("C1").Font.Size = 14
            ws.Range("C1").Font.Bold = True
            ws.Range("G1").Value = District
            ws.Range("J1").Value = Taluk
            ws.Range("O1").Value = VillCode & "." & VillNameWithCode
            ws.Rows(0).Alignment.Vertical = DevExpress.Spreadsheet.SpreadsheetVerticalAlignment.Center

            ' Both column blocks, B to M and P to W, get borders over the same span of rows.
            SetBorder(ws, "B", "M", iStart, iStart + intNoOfLines - 1, True, False, False, False, 10)
            SetBorder(ws, "P", "W", iStart, iStart + intNoOfLines - 1, True, False, False, False, 10)

        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            ' The save and PDF export sit in Finally, so they run even after a formatting error.
            ' The workbook is disposed only after the export has used it.
            MousePointer(0)
            wb.SaveDocument(sFile)

            Export_PDF(wb, Replace(sFile, ".xlsx", ".pdf"), True, "Create_New_Blank_AdangalSet")
            wb.Dispose()
        End Try
    End Sub

#Region "Merge Files"

    ''' <summary>
    ''' iDx picks the book: 1 Punchai, 2 Nanchai, 3 Poromboke. Any other value exits without writing
    ''' anything. A nonzero iSeqNo becomes a file-name prefix, and blnMsg adds a message box on
    ''' success.
    ''' </summary>
    Private Sub Merge_Files(iDx As Integer, Optional blnMsg As Boolean = False, Optional iSeqNo As Integer = 0)

        Dim sFileName As String = ""
        Dim sType As String = ""
        Dim doc As New iTextSharp.text.Document
        Dim pdfWrt As iTextSharp.text.pdf.PdfWriter = Nothing

        If Me.blnExit = True Then
            Exit Sub
        End If

        lblStatus.Text = "Please wait ..."

        Try

            Select Case iDx
                Case 1
                    ' With iSeqNo 2 and i_Vol 3, the name is 2_1_<Fasli>_Punchai_Adangal_Vol3.pdf.
                    ' When both are 0, the prefix and the volume suffix are left out.
                    sFileName = sTemplateDir & "Adangal\" & VillCode & "\" & IIf(iSeqNo = 0, "", iSeqNo & "_") & iDx & "_" & Fasli & "_Punchai_Adangal" & IIf(i_Vol = 0, "", "_Vol" & i_Vol) & ".pdf"
                    sType = "Punchai" & IIf(i_Vol = 0, "", " - " & i_Vol)
                Case 2
                    sFileName = sTemplateDir & "Adangal\" & VillCode & "\" & IIf(iSeqNo = 0, "", iSeqNo & "_") & iDx & "_" & Fasli & "_Nanchai_Adangall.pdf"
                    sType = "Nanchai"
                Case 3
                    sFileName = sTemplateDir & "Adangal\" & VillCode & "\" & IIf(iSeqNo = 0, "", iSeqNo & "_") & iDx & "_" & Fasli & "_Poromboke_Adangall.pdf"
                    sType = "Poromboke"
                Case Else
                    Exit Sub
            End Select

            lblStatus.Text = "Creating " & sType & " Adangal Book ..."

            If cF.FileIsExists(sFileName) = True Then
                cF.FileDelete(sFileName)
            End If

            ' The source pattern is iDx * 2 followed by *.pdf, so book 1 takes the files in
            ' Exported that start with 2, book 2 those starting with 4, and book 3 those starting
            ' with 6.
            Dim sources = My.Computer.FileSystem.GetFiles(sTemplateDir & "Exported\", FileIO.SearchOption.SearchTopLevelOnly, iDx * 2 & "*.pdf")

            pdfWrt = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New IO.FileStream(sFileName, IO.FileMode.Create))

            ' Encryption has to be set before doc.Open(). The same password, the pdf_password
            ' setting, is used for user and owner, and True selects the 128-bit key.
            pdfWrt.SetEncryption(True, ReadSetting("pdf_password", ""), ReadSetting("pdf_password", ""), 16)

            doc.Open()

            PG.Maximum = sources.Count
            PG.Value1 = 0

            ' Only books 1 and 2 get the preface. When iD_Adangal is 10, only sequence 1 gets it,
            ' so a book split into numbered parts carries the preface once.
            If iDx < 3 Then
                If iD_Adangal = 10 Then
                    If iSeqNo = 1 Then
                        Add_Adangal_Preface(doc, pdfWrt)
                    End If
                Else
                    Add_Adangal_Preface(doc, pdfWrt)
                End If
            End If

            ' Blank set pages are added with argument 1 before the exported pages and with
            ' argument 3 after them.
            Add_Blank_AdangalSet(doc, pdfWrt, 1)

            For i As Integer = 0 To sources.Count - 1
                If cF.FileIsExists(sources(i)) = True Then
                    AddPdf(sources(i), doc, pdfWrt, False)
                End If

                PG.Value1 = i + 1

                ' DoEvents lets the form handle clicks while the loop runs, so blnExit can be set
                ' mid-merge. The loop then stops, but the closing blank pages are still added.
                Application.DoEvents()
                If Me.blnExit = True Then
                    Exit For
                End If
            Next

            Add_Blank_AdangalSet(doc, pdfWrt, 3)

            PG.Value1 = PG.Maximum

            ' The success text appears only when the merge was not cancelled. A cancelled book is
            ' still closed and left on disk.
            If Not Me.blnExit Then
                lblStatus.Text = sType & " Adangal Book Created Successfully !"

                If blnMsg = True Then
                    Msg(sType & " Adangal Book Created Successfully !", False, "", True)
                End If
            End If

        Catch ex As Exception
            MsgErr(ex.Message, "")
        Finally
            ' The document is closed before the writer, so the writer can finish the output
            ' stream. The writer is closed only if GetInstance succeeded.
            doc.Close()
            If pdfWrt IsNot Nothing Then
                pdfWrt.Close()
            End If

            doc.Dispose()
            If pdfWrt IsNot Nothing Then
                pdfWrt.Dispose()
            End If

            doc = Nothing
            pdfWrt = Nothing

            releaseObject(doc)
            releaseObject(pdfWrt)

            GC.Collect()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Dispatches on sTask. cmdExit.Tag = "busy" marks a job as running, and lblStatus.Tag keeps
    ''' the old label text to put back afterwards. The Exit Sub paths skip that restore, leave Start
    ''' disabled and keep the form open.
    ''' </summary>
    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click

        cmdStart.Enabled = False
        cmdExit.Tag = "busy"
        lblStatus.Tag = lblStatus.Text
        lblStatus.Text = "Processing ... Please Wait ..."

        ' The importareg branch runs no import and goes straight to the reset and Close below.
        If sTask = "importareg" Then

        ElseIf sTask = "importadangal" Then

            If chkExp.Checked = True Then
                ' When chkExp is checked and crop rows with a month and index already exist, the
                ' user is warned. The import then stops unless the INI key DontRestrictAReg is
                ' nonzero; its default "0" gives False.
                If cDB.RecFound("Select * from Tbl_Adangal_CropNew Where CropMonth > 0 and CropIdx > 0 ", CN) = True Then
                    Msg("Cultivation Details Entered." & vbCrLf & "Importing of A-Reg will alter cultivation Details.", False, "", True)
                    If Not CBool(cIni.IniRead(sINI, "Import", "DontRestrictAReg", "0")) Then
                        Exit Sub
                    End If
                End If
            End If

            ImportAReg(Not chkExp.Checked)


        ElseIf sTask = "10part2" Then
            ImportAReg_10Part2()


        ElseIf sTask = "importchitta" Then
            ImportChitta(Not chkExp.Checked)


        ElseIf sTask = "newexport" Then
            AdangalExport_NewMethod()

        ElseIf sTask = "mobileadangal" Then
            AdangalExport_Mobile()

        ElseIf sTask = "acct14" Then
            ExportAcct14()

        ElseIf sTask = "rain" Then
            ExportRainFall()

        ElseIf sTask = "10part2exp" Then
            Export10Part2()

        ElseIf sTask = "thandal" Then
            ExportThandal()

        ElseIf sTask = "chittaexp" Then
            ExportChitta()

        ElseIf sTask = "importadangalnatham" Then
            ImportAReg_Natham()

        ElseIf sTask = "importchittanatham" Then
            ImportChitta_Natham()

        ElseIf sTask = "pmkissan" Then
            Exit Sub

        Else
            Exit Sub
        End If

        cmdStart.Enabled = True
        cmdExit.Enabled = True
        cmdExit.Tag = ""

        Me.lblStatus.Text = lblStatus.Tag

        Me.Close()

    End Sub


#Region "Online Data Import - Natham"

    ''' <summary>
    ''' The temporary path carries a ddMMyy-HHmmss stamp. It is handed to IsValidFileforImport, and
    ''' a False result ends the import. The MyExcell connection string gets this path in its {0}
    ''' placeholder.
    ''' </summary>
    Private Sub ImportAReg_Natham()
        cmdStart.Enabled = False
        cmdExit.Enabled = False

        Try
            lblStatus.Text = "Analyzing File ... Please wait ..."

            Dim dt As New DataTable
            Dim strCon As String = ConfigurationManager.ConnectionStrings("MyExcell").ToString
            Dim strFile = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Format(Now, "ddMMyy-HHmmss") & ".xlsx"

            If IsValidFileforImport(strFile, False, True) = False Then
                Exit Sub
            End If

            lblStatus.Text = "Importing Natham A-Reg ... Please wait ..."

            strCon = String.Format(strCon, strFile)
            Dim ssql As String = ""

            Dim cnExcel As System.Data.Common.DbConnection = System.Data.Common.DbProviderFactories.GetFactory(ConfigurationManager.ConnectionStrings("MyExcell").ProviderName).CreateConnection()
            cnExcel.ConnectionString = strCon
            cnExcel.Open()

            ' OnlineDataN is emptied before the sheet is read, so if the read then fails the table
            ' stays empty.
            cDB.UpdateDB("Delete from OnlineDataN", CN, True)

            Dim cmdExcel As System.Data.Common.DbCommand = cnExcel.CreateCommand() : cmdExcel.CommandText = "Select * FROM [AReg_New$] "
            ' The inner Finally closes the Excel connection even when reading AReg_New$ throws.
            ' The outer Catch then reports the error.
            Try
                dt.Load(cmdExcel.ExecuteReader())
            Finally
                cnExcel.Close()
            End Try

            CopyToAccess(dt, "OnlineDataN")

            Msg("Natham A-Register Imported Successfully !", False, "", True)

        Catch ex As Exception
            MsgErr(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as the A-Register import, but reads the Chitta_New$ sheet into
    ''' OnlineChittaN.
    ''' </summary>
    Private Sub ImportChitta_Natham()

        cmdStart.Enabled = False
        cmdExit.Enabled = False

        Try
            lblStatus.Text = "Analyzing Chitta ... Please wait ..."

            Dim strFile = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Format(Now, "ddMMyy-HHmmss") & ".xlsx"
            Dim c As New clsFileOP

            If IsValidFileforImport(strFile, False, True) = False Then
                Exit Sub
            End If

            Dim strCon As String = ConfigurationManager.ConnectionStrings("MyExcell").ToString

            strCon = String.Format(strCon, strFile)
            Dim ssql As String = ""

            Dim cnExcel As System.Data.Common.DbConnection = System.Data.Common.DbProviderFactories.GetFactory(ConfigurationManager.ConnectionStrings("MyExcell").ProviderName).CreateConnection()
            cnExcel.ConnectionString = strCon
            cnExcel.Open()

            lblStatus.Text = "Importing Natham Chitta ... Please wait ..."

            cDB.UpdateDB("Delete from OnlineChittaN", CN, True)

            Dim dt As New DataTable
            Dim dtExcel As New DataTable

            Dim cmdExcel As System.Data.Common.DbCommand = cnExcel.CreateCommand() : cmdExcel.CommandText = "Select * FROM [Chitta_New$] "
            Try
                dt.Load(cmdExcel.ExecuteReader())
            Finally
                cnExcel.Close()
            End Try
            CopyToAccess(dt, "OnlineChittaN")

            ' After the copy, rows whose C_GenCode is 0 are recoded to 2.
            ssql = "Update OnlineChittaN Set C_Gencode = 2 Where C_GenCode = 0"
            cDB.UpdateDB(ssql, CN, True)

            ssql = "Update OnlineChittaN Set C_GenCode = 9 Where C_GenCode = 9"
            cDB.UpdateDB(ssql, CN, True)

            Msg("Natham Chitta Imported Successfully !", False, "", True)

        Catch ex As Exception
            MsgErr(ex.Message, "")
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' In cell-select mode this counts the rows that hold a selected cell. Otherwise it counts the
    ''' rows whose "select" cell is true.
    ''' </summary>
    Function SelectedRows() As Integer

        Dim i As Integer
        Dim j As Integer = 0

        If FrmChittaDet.grdChitta.SelectionMode = GridViewSelectionMode.CellSelect Then
            ' Each row is counted once however many of its cells are chosen. Three cells in row 4
            ' and one in row 7 give 2.
            j = FrmChittaDet.grdChitta.SelectedCells.Select(Function(c) c.RowInfo.Index).Distinct().Count()
        Else
            For i = 0 To FrmChittaDet.grdChitta.RowCount - 1
                ' The "select" cell's value is read directly as the Boolean condition.
                If FrmChittaDet.grdChitta.Rows(i).Cells("select").Value Then
                    j += 1
                End If
            Next
        End If

        SelectedRows = j

    End Function

End Class
