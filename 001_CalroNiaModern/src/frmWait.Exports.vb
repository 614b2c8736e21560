Option Compare Text

Imports System.IO
Imports DevExpress.Spreadsheet
Imports DevExpress.Office
Imports lanbeTra

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

#Region " Account Exports (Rain, Acct 14, Thandal) "

    ''' <summary>
    ''' Rain fall register: one row per day entered in Tbl_Rain (FrmRainFall), data from row 4 of
    ''' RainFall.xlsx (A Sl.No, B date, C remarks, D month's description), then the number of days.
    ''' </summary>
    Private Sub ExportRainFall()
        Dim oWB As New Workbook
        Dim oWs As Worksheet
        Dim sNewFile As String = ExportedFile("RainFall")
        Dim xPos As Integer = 4

        If Not CopyTemplate("RainFall.xlsx", sNewFile) Then Exit Sub

        MousePointer(1)
        Try
            StatusMsg("Exporting Rain Fall Details.. Please wait ...")
            UpdateDialog("Exporting Rain Fall Details... Please wait ...", 0, 100)

            oWB.LoadDocument(sNewFile)
            oWB.DocumentSettings.R1C1ReferenceStyle = True
            oWs = oWB.Sheets(0)
            oWs.Range("A1").Value = VillCode & "." & VillNameWithCode & " - " & Fasli & " - Rain Fall"

            Dim dtRain As DataTable = cDB.FillData("Select " & IIf(blnLicensed, "", " Top 20 ") & " RainDate, Remarks, RainDesc from Tbl_Rain Order by RainDate ", CN, True)
            PG.Maximum = dtRain.Rows.Count + 1

            For I As Integer = 0 To dtRain.Rows.Count - 1
                oWs.Range("A" & xPos).SetValue(I + 1)
                oWs.Range("B" & xPos).Value = DateText(dtRain.Rows(I)("RainDate"))
                SetText(oWs, "C" & xPos, cGen.TrimQ(dtRain.Rows(I)("Remarks"), False, True))
                SetText(oWs, "D" & xPos, cGen.TrimQ(dtRain.Rows(I)("RainDesc"), False, True))
                UpdateDialog("Exporting Rain Fall Details. Please wait ...", I + 1, 10)
                xPos += 1
                If blnExit Then Exit For
            Next

            oWs.Range("A" & xPos).Value = "Days"
            oWs.Range("B" & xPos).Formula = "=COUNTA(R[-" & Math.Max(xPos - 4, 1) & "]C:R[-1]C)"
            oWs.Range("A" & xPos & ":D" & xPos).Font.Bold = True
            oWs.Calculate()
            SetBorder(oWs, "A", "D", 4, xPos, True, False)

            UpdateDialog("Rain Fall Exported Successfully !", PG.Maximum, 100)
            ExportDoneMsg("Rain Fall")
        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            MousePointer(0)
            oWB.SaveDocument(sNewFile)
            oWB.Dispose()
        End Try

        OpenExported(sNewFile)
    End Sub

    ''' <summary>
    ''' Account 14, the B-Memo dues: one row per memo and receipt of QryBMemo_14, data from row 4 of
    ''' Acct14.xlsx (B Sl.No, C B-Memo No, D encroacher, E extent, F dues = 10 + extent × 12, G
    ''' rounded up, H receipt date, I amount paid, J balance), then the totals.
    ''' </summary>
    Private Sub ExportAcct14()
        Dim oWB As New Workbook
        Dim oWs As Worksheet
        Dim sNewFile As String = ExportedFile("Acct14")
        Dim xPos As Integer = 4

        If Not CopyTemplate("Acct14.xlsx", sNewFile) Then Exit Sub

        MousePointer(1)
        Try
            StatusMsg("Exporting Account 14 Details.. Please wait ...")
            UpdateDialog("Exporting Account 14 Details... Please wait ...", 0, 100)

            oWB.LoadDocument(sNewFile)
            oWB.DocumentSettings.R1C1ReferenceStyle = True
            oWs = oWB.Sheets(0)
            oWs.Range("B1").Value = VillCode & "." & VillNameWithCode & " fpuhkk; - " & Fasli & "-k; gryp - fzf;F 14"

            Dim dtMemo As DataTable = cDB.FillData("Select " & IIf(blnLicensed, "", " Top 20 ") & " Sl_No, BMemNo, EncName, EncExtt, Recp_Date, Recp_Amt from QryBMemo_14 Order by Sl_No, Recp_Date ", CN, True)
            PG.Maximum = dtMemo.Rows.Count + 1

            For I As Integer = 0 To dtMemo.Rows.Count - 1
                oWs.Range("B" & xPos).SetValue(Val(dtMemo.Rows(I)("Sl_No")))
                oWs.Range("C" & xPos).Value = cGen.TrimQ(dtMemo.Rows(I)("BMemNo"), False, True)
                SetText(oWs, "D" & xPos, cGen.TrimQ(dtMemo.Rows(I)("EncName"), False, True))
                oWs.Range("E" & xPos).SetValue(Val(dtMemo.Rows(I)("EncExtt")))
                ' The rates match QryBMemo_14: 10 plus 12 per unit of extent.
                oWs.Range("F" & xPos).Formula = "=10+RC[-1]*12"
                oWs.Range("G" & xPos).Formula = "=ROUNDUP(RC[-1], 0)"
                oWs.Range("H" & xPos).Value = DateText(dtMemo.Rows(I)("Recp_Date"))
                oWs.Range("I" & xPos).SetValue(Val(cGen.TrimQ(dtMemo.Rows(I)("Recp_Amt"), False, True)))
                oWs.Range("J" & xPos).Formula = "=RC[-3]-RC[-1]"
                UpdateDialog("Exporting Account 14 Details. Please wait ...", I + 1, 10)
                xPos += 1
                If blnExit Then Exit For
            Next

            WriteTotals(oWs, xPos, "D", {"E", "F", "G", "I", "J"})
            SetBorder(oWs, "B", "J", 4, xPos, True, False)

            UpdateDialog("Account 14 Exported Successfully !", PG.Maximum, 100)
            ExportDoneMsg("Account 14")
        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            MousePointer(0)
            oWB.SaveDocument(sNewFile)
            oWB.Dispose()
        End Try

        OpenExported(sNewFile)
    End Sub

    ''' <summary>
    ''' Account 13, the Thandal (collection) register: one row per receipt line of QryThandal, data
    ''' from row 4 of Thandal.xlsx (B Sl.No, C irusal date, D receipt no, E receipt date, F patta or
    ''' B-Memo no, G payer, H amount due, I amount paid, J book no), then the totals.
    ''' </summary>
    Private Sub ExportThandal()
        Dim oWB As New Workbook
        Dim oWs As Worksheet
        Dim sNewFile As String = ExportedFile("Thandal")
        Dim xPos As Integer = 4

        If Not CopyTemplate("Thandal.xlsx", sNewFile) Then Exit Sub

        MousePointer(1)
        Try
            StatusMsg("Exporting Thandal Details.. Please wait ...")
            UpdateDialog("Exporting Thandal Details... Please wait ...", 0, 100)

            oWB.LoadDocument(sNewFile)
            oWB.DocumentSettings.R1C1ReferenceStyle = True
            oWs = oWB.Sheets(0)
            oWs.Range("B1").Value = VillCode & "." & VillNameWithCode & " fpuhkk; - " & Fasli & "-k; gryp - fzf;F 13"

            Dim dtRecp As DataTable = cDB.FillData("Select " & IIf(blnLicensed, "", " Top 20 ") & " TDate, Recp_No, Recp_Date, Patta_BMem_No, Ben_Name, Bill_Amt, Recp_Amt, BookNo from QryThandal Order by BookNo, TDate, Recp_Date, Recp_No, OrdNo ", CN, True)
            PG.Maximum = dtRecp.Rows.Count + 1

            For I As Integer = 0 To dtRecp.Rows.Count - 1
                oWs.Range("B" & xPos).SetValue(I + 1)
                oWs.Range("C" & xPos).Value = DateText(dtRecp.Rows(I)("TDate"))
                oWs.Range("D" & xPos).Value = cGen.TrimQ(dtRecp.Rows(I)("Recp_No"), False, True)
                oWs.Range("E" & xPos).Value = DateText(dtRecp.Rows(I)("Recp_Date"))
                oWs.Range("F" & xPos).Value = cGen.TrimQ(dtRecp.Rows(I)("Patta_BMem_No"), False, True)
                SetText(oWs, "G" & xPos, cGen.TrimQ(dtRecp.Rows(I)("Ben_Name"), False, True))
                oWs.Range("H" & xPos).SetValue(Val(cGen.TrimQ(dtRecp.Rows(I)("Bill_Amt"), False, True)))
                oWs.Range("I" & xPos).SetValue(Val(cGen.TrimQ(dtRecp.Rows(I)("Recp_Amt"), False, True)))
                oWs.Range("J" & xPos).SetValue(Val(cGen.TrimQ(dtRecp.Rows(I)("BookNo"), False, True)))
                UpdateDialog("Exporting Thandal Details. Please wait ...", I + 1, 10)
                xPos += 1
                If blnExit Then Exit For
            Next

            WriteTotals(oWs, xPos, "G", {"H", "I"})
            SetBorder(oWs, "B", "J", 4, xPos, True, False)

            UpdateDialog("Thandal Exported Successfully !", PG.Maximum, 100)
            ExportDoneMsg("Thandal")
        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            MousePointer(0)
            oWB.SaveDocument(sNewFile)
            oWB.Dispose()
        End Try

        OpenExported(sNewFile)
    End Sub

    ''' <summary>Exported\&lt;TalukE&gt;\&lt;VillCode&gt;\[&lt;VillNo&gt;-]&lt;Fasli&gt;-&lt;sName&gt;.xlsx, the name FrmMain checks; the folder is made.</summary>
    Private Function ExportedFile(ByVal sName As String) As String
        Dim sDir As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode
        If Not cF.FolderIsExists(sDir) Then cF.CreateDirectory(sDir, False)
        Return sDir & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-" & sName & ".xlsx"
    End Function

    ''' <summary>
    ''' Takes sTemplate out of Template\Template.zip into APPDATA\Template and copies it to
    ''' sNewFile, as Excel10Part2 does; False, after its message, when a step fails.
    ''' </summary>
    Private Function CopyTemplate(ByVal sTemplate As String, ByVal sNewFile As String) As Boolean
        Dim sDir As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template"
        Dim cZip As New clsZip

        If Not cF.FolderIsExists(sDir) Then cF.CreateDirectory(sDir, False)
        If Not cF.FileIsExists(cGen.AppPath & "Template\Template.zip") Then
            Msg("Template File Not Found !", False, "", True)
            Return False
        End If
        cZip.UnZipIT_New(cGen.AppPath & "Template\Template.zip", sDir, "<ZIP_PASSWORD>", sTemplate)
        If Not cF.FileIsExists(sDir & "\" & sTemplate) Then
            Msg("Source File not Found !", False, "", True)
            Return False
        End If
        cF.CopyFile(sDir & "\" & sTemplate, sNewFile, True, False, False)
        If Not cF.FileIsExists(sNewFile) Then
            Msg("Destination File not Found !", False, "", True)
            Return False
        End If
        Return True
    End Function

    ''' <summary>Leaves a blank row below the data, then "Total" in sLabelCol and the column sums from row 4.</summary>
    Private Sub WriteTotals(ByVal oWs As Worksheet, ByRef xPos As Integer, ByVal sLabelCol As String, ByVal sCols() As String)
        xPos += 1
        oWs.Range(sLabelCol & xPos).Value = "Mf bkhj;jk;"
        oWs.Range(sLabelCol & xPos).Font.Name = "Diamond"
        For Each sCol As String In sCols
            oWs.Range(sCol & xPos).Formula = "=SUM(R[-" & xPos - 4 & "]C:R[-1]C)"
        Next
        oWs.Range("A" & xPos & ":J" & xPos).Font.Bold = True
        oWs.Calculate()
    End Sub

    ''' <summary>Text in the legacy Tamil encoding is shown in its font, as the Adangal sheets do.</summary>
    Private Sub SetText(ByVal oWs As Worksheet, ByVal sCell As String, ByVal sText As String)
        oWs.Range(sCell).Value = sText
        If sText <> "" AndAlso Not cGen.IsUnicode(sText) Then oWs.Range(sCell).Font.Name = "Diamond"
    End Sub

    Private Function DateText(ByVal oDate As Object) As String
        If IsDBNull(oDate) OrElse Not IsDate(oDate) Then Return ""
        Return Format(CDate(oDate), "dd/MM/yyyy")
    End Function

    Private Sub ExportDoneMsg(ByVal sWhat As String)
        StatusMsg(sWhat & " Exported Successfully !")
        If blnLicensed Then
            Msg(sWhat & " Details Exported Successfully !", False, "", True)
        Else
            Msg("Trial Version" & vbCrLf & "Only 20 Records of " & sWhat & " Details Exported Successfully !", False, "", True)
        End If
        StatusMsg("")
    End Sub

    Private Sub OpenExported(ByVal sNewFile As String)
        If cF.FileIsExists(sNewFile) Then
            lblStatus.Text = "Opening Exported File ..."
            DoEvents()
            cF.OpenFile(sNewFile)
            lblStatus.Text = ""
        Else
            Msg("Problem In Exporting !!!", False, "", True)
        End If
    End Sub

#End Region

#Region " Adangal Book "

    ''' <summary>
    ''' Adangal for reading on a mobile: every land type with entries (Punchai, Manavari, Nanchai,
    ''' Poromboke) on its own sheet, without preface, blank sets or page totals, as one PDF
    ''' Adangal\&lt;TalukE&gt;\&lt;VillCode&gt;\[&lt;VillNo&gt;-]&lt;Fasli&gt;-&lt;VillCode&gt;-Adangal-Mobile.pdf, opened after export.
    ''' </summary>
    Private Sub AdangalExport_Mobile()
        Dim sOutDir As String = cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode & "\"
        Dim sName As String = IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-" & VillCode & "-Adangal-Mobile"
        Dim sTempPath As String = sTemplateDir & sGUID & "\"
        Dim sPDF As String = sOutDir & sName & ".pdf"
        Dim xlBook As New Workbook
        Dim lTypes As New List(Of Byte)
        Dim sTypes() As String = {"", "Punchai", "Nanchai", "Poromboke", "Manavari"}

        If Not cF.FolderIsExists(sOutDir) Then cF.CreateDirectory(sOutDir, False)
        If Not cF.FolderIsExists(sTempPath) Then cF.CreateDirectory(sTempPath, False)
        If Not CopyTemplate("Adangal.xlsx", sTempPath & sName & ".xlsx") Then Exit Sub

        ' Punchai then leaves its Manavari lines to their own sheet.
        blnMana = True
        For Each iType As Byte In {1, 4, 2, 3}
            If cDB.RecFound("Select * from QryAdangal Where G_No > 0 and LType = " & iType, CN) Then lTypes.Add(iType)
        Next
        If lTypes.Count = 0 Then
            Msg("No Details found to Export !", False, "", True)
            Exit Sub
        End If

        MousePointer(1)
        Try
            StatusMsg("Exporting Adangal for Mobile. Please Wait ... ")
            xlBook.LoadDocument(sTempPath & sName & ".xlsx")
            xlBook.DocumentSettings.R1C1ReferenceStyle = True
            xlBook.Unit = DocumentUnit.Point

            ' The empty template sheet is copied before any is filled, as AdangalExport_NewMethod does.
            For i As Integer = 1 To lTypes.Count - 1
                xlBook.Worksheets.Add("sh" & i).CopyFrom(xlBook.Sheets(0))
            Next
            For i As Integer = 0 To lTypes.Count - 1
                Dim xSh As Worksheet = xlBook.Sheets(i)
                xSh.Name = i + 1 & "_" & sTypes(lTypes(i)) & "_Adangal"
                AdangalExport_Procedure(xSh, lTypes(i), 0, 0)
                xSh.Calculate()
                If blnExit Then Exit For
            Next
            xlBook.SaveDocument(sTempPath & sName & ".xlsx")
            If Not blnExit Then Export_PDF(xlBook, sPDF, True, "AdangalExport_Mobile")
            xlBook.Dispose()
        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            MousePointer(0)
        End Try

        If blnExit Then Exit Sub
        If cF.FileIsExists(sPDF) Then
            StatusMsg("Adangal Exported Successfully !")
            Msg("Adangal for Mobile Exported Successfully !", False, "", True)
            cF.OpenFile(sPDF)
        Else
            Msg("Problem In Exporting !!!", False, "", True)
        End If
    End Sub

    ''' <summary>
    ''' Joins the sheet PDFs that AdangalExport_NewMethod wrote to the work folder into the village's
    ''' Adangal book, as Merge_Files lays out a book: the preface once, then for every sheet one
    ''' blank set, its pages and three blank sets. MergeAdangal then seals the book into Combined\
    ''' and AddPageNumber numbers it into Adangal\&lt;TalukE&gt;\&lt;VillCode&gt;\[&lt;VillNo&gt;-]&lt;Fasli&gt;-&lt;VillCode&gt;-Adangal.pdf.
    ''' </summary>
    Private Sub Combine_Files()
        Dim sSrcDir As String = sTemplateDir & sGUID & "\"
        Dim sBookDir As String = sTemplateDir & "Adangal\" & VillCode & "\"
        Dim sBook As String = sBookDir & Fasli & "-" & VillCode & "-Adangal.pdf"
        Dim sCombined As String = sSrcDir & "Combined\" & Fasli & "-" & VillCode & "-Adangal.pdf"
        Dim sOutFile As String = cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-" & VillCode & "-Adangal.pdf"
        Dim doc As New iTextSharp.text.Document
        Dim pdfWrt As iTextSharp.text.pdf.PdfWriter = Nothing

        If blnExit Then Exit Sub
        ' The sheets are named <n>_<type>, so their number gives the order of the book.
        Dim sSheets As List(Of String) = Directory.GetFiles(sSrcDir, "*.pdf").OrderBy(Function(f) Val(Path.GetFileName(f))).ThenBy(Function(f) f).ToList()
        If sSheets.Count = 0 Then Exit Sub

        If Not cF.FolderIsExists(sBookDir) Then cF.CreateDirectory(sBookDir, False)
        If Not cF.FolderIsExists(sSrcDir & "Combined\") Then cF.CreateDirectory(sSrcDir & "Combined\", False)

        Try
            UpdateDialog("Creating Adangal Book ...", PG.Maximum, 100)
            pdfWrt = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New FileStream(sBook, FileMode.Create))
            doc.Open()
            Add_Adangal_Preface(doc, pdfWrt)
            For Each sSheet As String In sSheets
                Add_Blank_AdangalSet_New(doc, pdfWrt, 1)
                AddPdf(sSheet, doc, pdfWrt, True)
                Add_Blank_AdangalSet_New(doc, pdfWrt, 3)
                DoEvents()
                If blnExit Then Exit For
            Next
        Catch ex As Exception
            MsgErr(ex.Message, "Combine_Files")
        Finally
            ' Closing the document closes the writer and its file; a book without pages fails here.
            Try
                doc.Close()
            Catch ex As Exception
                MsgErr(ex.Message, "Combine_Files")
            End Try
        End Try

        If blnExit OrElse Not cF.FileIsExists(sBook) Then Exit Sub
        ' The work folder holds only this book: frmWait cleared its PDFs on opening.
        MergeAdangal(sCombined, True)
        If cF.FileIsExists(sCombined) Then AddPageNumber(sCombined, sOutFile)
    End Sub

#End Region

End Class
