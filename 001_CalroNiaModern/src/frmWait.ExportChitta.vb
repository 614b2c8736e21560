' Fills a copy of a spreadsheet template with an owner block and a land-register block for each
' chosen patta number, then saves the copy and exports it as a PDF. ExportChitta unpacks the
' template into the APPDATA Template folder and copies it into a per-GUID work folder. It then
' gathers distinct patta numbers from the grid on frmChittaDet, queries two views for each one,
' and writes each block by copying template rows 4 to 10 below row 11. Those template rows are
' deleted only after every block is written. It reads shared form state such as TalukE, VillCode,
' Fasli, blnNatham, blnExit and the progress bar PG. Option Compare Text makes the Like test in
' PattaNoLiteral case-insensitive.
Option Compare Text

Imports DevComponents.DotNetBar
Imports Telerik.WinControls.Themes
Imports System.IO
Imports System.Security.Cryptography
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

Imports FireSharp
Imports FireSharp.Config
Imports FireSharp.Response

Imports AutoUpdaterDotNET
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports DevExpress.Spreadsheet
Imports lanbeTra

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The template copy is edited inside the GUID work folder, while the finished PDF lands in
    ''' Exported\TalukE\VillCode, whose folder is created first if absent.
    ''' </summary>
    Private Sub ExportChitta()

        ' With VillNo 3 the file name starts "3-" before Fasli; with VillNo 0 or below that prefix
        ' is left out.
        Dim sPDFName As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-Vill-Chitta.PDF"
        Dim FO As New clsFileOP

        Dim sTPath As String = sTemplateDir
        Dim sRPath As String = sTPath & sGUID & "\"
        Dim sDestFile As String = sRPath & Fasli & "-" & VillCode & "-Chitta.xlsx"
        Dim sDestPDF As String = Replace(sDestFile, ".xlsx", ".pdf")


        Dim DTAdangal As New DataTable
        Dim DTARegister As New DataTable

        ' Rows(n) takes a zero-based index while addresses like "C" & n are one-based, so Rows(11)
        ' is sheet row 12.
        Dim iStartRec As Integer = 11
        Dim SNo As String = ""
        Dim PattaNo As String = ""
        Dim OwnerCode As String = ""
        Dim sFrom As String = ""
        Dim arrCurPatta As New List(Of String)
        Dim sMsg As String = ""
        Dim iCntr As Integer = 0
        Dim ileft As Long = 0
        Dim blnProcessing As Boolean = False

        If Not FO.FolderIsExists(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode) Then FO.CreateDirectory(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode, False)
        If Not FO.FolderIsExists(sRPath) Then FO.CreateDirectory(sRPath, False)

        If Not FO.FolderIsExists(cGen.AddSlash(Environ("APPDATA"), "\") & "Template") Then FO.CreateDirectory(cGen.AddSlash(Environ("APPDATA"), "\") & "Template", False)
        Dim sSourceFile = cGen.AddSlash(Environ("APPDATA"), "\") & "Template\Chitta.xlsx"

        Dim clsZ As New clsZip

        If Not FO.FileIsExists(cGen.AppPath & "Template\Template.zip") Then
            Msg("Template File Not Found !", False, "", True)
            Exit Sub
        Else
            ' Only entries matching Chitta*.xlsx are extracted into the folder made above; the
            ' existence check below stops the export when no such file came out.
            clsZ.UnZipIT_New(cGen.AppPath & "Template\Template.zip", cGen.AddSlash(Environ("APPDATA"), "\") & "Template", "<ZIP_PASSWORD>", "Chitta*.xlsx")

            If Not FO.FileIsExists(sSourceFile) Then
                Msg("Source File not Found !", False, "", True)
                Exit Sub
            End If


            FO.CopyFile(sSourceFile, sDestFile, True, False, False)

            If Not FO.FileIsExists(sDestFile) Then
                Msg("Destination File not Found !", False, "", True)
                Exit Sub
            End If

            Dim wbook As New DevExpress.Spreadsheet.Workbook
            'Load the spreadsheet document.
            Dim ws As DevExpress.Spreadsheet.Worksheet

            wbook.LoadDocument(sDestFile)
            ws = wbook.Worksheets(0)

            ' Turned on so the "=SUM(R[-n]C:R[-1]C)" strings written later are read as row offsets
            ' in the same column.
            wbook.DocumentSettings.R1C1ReferenceStyle = True

            Try
                MousePointer(1)

                ws.Cells("B1").Value = District
                If blnNatham Then
                    ws.Cells("B2").Value = "epy cupik tptuA;fs; - ej;jk; rpl;lh"
                Else
                    ws.Cells("B2").Value = "epy cupik tptuA;fs; 10(1) - rpl;lh"
                End If

                ws.Cells("D1").Value = Taluk

                ws.Cells("F1").Value = VillCode & "." & VillNameWithCode

                ' In cell-select mode the rows of the grid's selected cells decide the export;
                ' otherwise the checked rows do.
                If frmChittaDet.grdChitta.SelectionMode = GridViewSelectionMode.CellSelect Then
                    Dim rC As Integer = frmChittaDet.grdChitta.SelectedCells.Count - 1

                    For i As Integer = 0 To rC
                        PattaNo = frmChittaDet.grdChitta.SelectedCells(i).RowInfo.Cells("Patta_No").Value
                        ' Several selected cells can share a row or a patta number, and each
                        ' patta is exported only once.
                        If arrCurPatta.IndexOf(PattaNo) < 0 Then arrCurPatta.Add(PattaNo)
                        MousePointer(1)
                    Next

                Else
                    For Each c In GetCheckedRows(frmChittaDet.grdChitta)
                        PattaNo = c.Cells("Patta_No").Value
                        If arrCurPatta.IndexOf(PattaNo) < 0 Then arrCurPatta.Add(PattaNo)
                        MousePointer(1)
                    Next
                End If

                MousePointer(1)

                ileft = arrCurPatta.Count
                ' The two steps beyond one per patta leave room for the closing UpdateDialog call,
                ' which sets the bar to PG.Maximum.
                PG.Maximum = ileft + 2
                For j As Integer = 0 To ileft - 1

                    PattaNo = arrCurPatta(j)
                    UpdateDialog("Please Wait ... Exporting Patta No '" & PattaNo & "' ...", j + 1, 10)

                    ' PattaNoLiteral leaves numeric patta numbers bare and quotes the rest;
                    ' ordering by OrdNo fixes the order of owners within the block.
                    DTAdangal = cDB.FillData("Select * from " & IIf(blnNatham, "QryChittaN", "QryChitta") & " Where Patta_No IN (" & PattaNoLiteral(PattaNo) & ") Order by Patta_No, OrdNo", CN)

                    ' Template rows 4 to 6 form the block heading; on the first pass they land on
                    ' sheet rows 12 to 14, and the patta number goes into C12, the copy of row 4.
                    ws.Rows(iStartRec).CopyFrom(ws.Rows.Item("4"))

                    ws.Rows(iStartRec + 1).CopyFrom(ws.Rows.Item("5"))
                    ws.Rows(iStartRec + 2).CopyFrom(ws.Rows.Item("6"))
                    ws.Cells("C" & iStartRec + 1).Value = PattaNo

                    ' Skipping four rows leaves one blank row, so the first owner of the first
                    ' block is written at sheet row 16.
                    iStartRec = iStartRec + 4

                    For i = 0 To DTAdangal.Rows.Count - 1
                        iCntr = i
                        ' iStartRec rises both before and after each write, so owners sit on every
                        ' other row: two owners land on rows 16 and 18 and leave iStartRec at 19.
                        iStartRec = iStartRec + 1
                        ws.Cells("B" & iStartRec).Value = iCntr + 1

                        ' A zero relation code gives one merged C:H cell for the owner name;
                        ' otherwise merged C:D hold the relation name, E holds RelUni and merged
                        ' F:H hold the owner name.
                        If DTAdangal.Rows(i)("C_RelCode") = 0 Then
                            ws.Range("C" & iStartRec & ":H" & iStartRec).Merge()
                            ws.Cells("C" & iStartRec).Value = cGen.TrimQ(DTAdangal.Rows(i)("OwnerName"), False, True)
                        Else
                            ws.Range("C" & iStartRec & ":D" & iStartRec).Merge()
                            ws.Cells("C" & iStartRec).Value = cGen.TrimQ(DTAdangal.Rows(i)("RelationName"), False, True)

                            'BugsID_313
                            ws.Cells("E" & iStartRec).Value = cGen.TrimQ(DTAdangal.Rows(i)("RelUni"), False, True)

                            ws.Range("F" & iStartRec & ":H" & iStartRec).Merge()
                            ws.Cells("F" & iStartRec).Value = cGen.TrimQ(DTAdangal.Rows(i)("OwnerName"), False, True)
                        End If
                        iStartRec = iStartRec + 1

                    Next

                    ' Template rows 7 to 9 head the register part; after two owners they go to
                    ' sheet rows 20 to 22, and the first register row becomes 23.
                    ws.Rows(iStartRec).CopyFrom(ws.Rows("7"))

                    ws.Rows(iStartRec + 1).CopyFrom(ws.Rows("8"))
                    ws.Rows(iStartRec + 2).CopyFrom(ws.Rows("9"))

                    iStartRec = iStartRec + 4

                    DTARegister = cDB.FillData("Select * from " & IIf(blnNatham, "QryARegN", "QryAReg") & " Where PattaNo = '" & Replace(PattaNo, "'", "''") & "' ", CN)
                    For i = 0 To DTARegister.Rows.Count - 1

                        ws.Cells("B" & iStartRec).Value = cGen.TrimQ(DTARegister.Rows(i)("SF_No"), False, True)

                        ' LType 2 fills C and D, LType 1 fills E and F, and any other value fills
                        ' G and H; the "--" marks are text, so the SUM formulas below pass over
                        ' them.
                        If DTARegister.Rows(i)("LType") = 2 Then

                            ws.Cells("C" & iStartRec).Value = Val(DTARegister.Rows(i)("Ext"))
                            ws.Cells("D" & iStartRec).Value = Val(DTARegister.Rows(i)("Theervai"))
                            ws.Cells("E" & iStartRec).Value = "--"
                            ws.Cells("F" & iStartRec).Value = "--"

                        ElseIf DTARegister.Rows(i)("LType") = 1 Then

                            ws.Cells("C" & iStartRec).Value = "--"
                            ws.Cells("D" & iStartRec).Value = "--"
                            ws.Cells("E" & iStartRec).Value = Val(DTARegister.Rows(i)("Ext"))
                            ws.Cells("F" & iStartRec).Value = Val(DTARegister.Rows(i)("Theervai"))

                        Else
                            ws.Cells("C" & iStartRec).Value = "--"
                            ws.Cells("D" & iStartRec).Value = "--"
                            ws.Cells("E" & iStartRec).Value = "--"
                            ws.Cells("F" & iStartRec).Value = "--"
                            ws.Cells("G" & iStartRec).Value = Val(DTARegister.Rows(i)("Ext"))
                            ws.Cells("H" & iStartRec).Value = Val(DTARegister.Rows(i)("Theervai"))

                        End If

                        iStartRec = iStartRec + 1

                    Next

                    ' Template row 10 is the total row; it is copied first and the SUM formulas
                    ' are then written into the copy.
                    ws.Rows(iStartRec).CopyFrom(ws.Rows("10"))
                    iStartRec = iStartRec + 1

                    ' The break sits at the index just past the total row, so the next patta block
                    ' starts a new printed page.
                    ws.HorizontalPageBreaks.Add(iStartRec)

                    ' Each sum runs from n+1 rows up to the row above: with 3 register rows on
                    ' sheet rows 23 to 25, the total on row 27 sums rows 23 to 26.
                    ws.Cells("C" & iStartRec).Formula = "=SUM(R[-" & DTARegister.Rows.Count + 1 & "]C:R[-1]C)"
                    ws.Cells("C" & iStartRec).Style.NumberFormat = "0.00.0"
                    ws.Cells("D" & iStartRec).Formula = "=SUM(R[-" & DTARegister.Rows.Count + 1 & "]C:R[-1]C)"

                    ws.Cells("E" & iStartRec).Formula = "=SUM(R[-" & DTARegister.Rows.Count + 1 & "]C:R[-1]C)"
                    ws.Cells("E" & iStartRec).Style.NumberFormat = "0.00.0"
                    ws.Cells("F" & iStartRec).Formula = "=SUM(R[-" & DTARegister.Rows.Count + 1 & "]C:R[-1]C)"
                    ws.Cells("G" & iStartRec).Formula = "=SUM(R[-" & DTARegister.Rows.Count + 1 & "]C:R[-1]C)"
                    ws.Cells("G" & iStartRec).Style.NumberFormat = "0.00.0"
                    ws.Cells("H" & iStartRec).Formula = "=SUM(R[-" & DTARegister.Rows.Count + 1 & "]C:R[-1]C)"

                    DTAdangal = Nothing
                    ' blnExit is read only after a whole block is written, so a cancel still
                    ' finishes the current patta.
                    If blnExit Then Exit For

                Next

                wbook.Calculate()
                Clipboard.Clear()

                sMsg = IIf(blnExit, "Exporting Chitta Cancelled !", "Exporting Chitta Completed !")

                If ileft > 0 Then
                    StatusMsg(sMsg)
                    UpdateDialog(sMsg, PG.Maximum, 10)
                End If

                ' Removes sheet rows 4 to 10, the template blocks, and must follow every CopyFrom
                ' that uses them; all written rows shift up by seven, so row 12 becomes row 5.
                ws.Rows.Remove(3, 7)

                ' A cancelled run leaves the work copy unsaved and produces no PDF.
                If Not blnExit Then wbook.SaveDocument(sDestFile)


                If ileft > 0 And Not blnExit Then
                    wbook.ExportToPdf(sPDFName)

                    SleepNow(500)

                End If
                wbook.Dispose()


            Catch ex As Exception
                Msg(ex.Message, False, "", True)
            End Try

            MousePointer(0)

            ' With no patta chosen, nothing is reported and the form stays open; otherwise the PDF
            ' is opened if present and the form closes.
            If ileft > 0 Then
                If FO.FileIsExists(sPDFName) Then
                    FO.OpenFile(sPDFName)
                Else
                    Msg("Problem In Exporting !!!", False, "", True)
                End If

                Me.Close()
            End If

        End If

    End Sub

    Private Function PattaNoLiteral(ByVal sValue As String) As String
        ' Digits-only values go into the IN list bare, so "125" stays 125 while "12A" becomes
        ' '12A' and "12'A" becomes '12''A'; an empty value fails the first test and becomes ''.
        If sValue <> "" AndAlso Not sValue Like "*[!0-9]*" Then Return sValue
        Return "'" & Replace(sValue, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Rebuilds Tbl_AdangalNew as a full copy of Tbl_Adangal, then runs Excel10Part2 after the copy
    ''' is in place.
    ''' </summary>
    Private Sub Export10Part2()

        MousePointer(1)

        ' SELECT INTO creates its target table, so any earlier copy is dropped before the query
        ' runs.
        cDB.UpdateDB("Drop Table Tbl_AdangalNew", CN, True)
        Dim query As String = "Select * into Tbl_AdangalNew from Tbl_Adangal"
        cDB.ExecuteQuery(query, CN)
        Excel10Part2()


        MousePointer(1)

    End Sub


End Class
