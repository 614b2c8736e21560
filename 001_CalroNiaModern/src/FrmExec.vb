' Lists patta numbers with owner, land-type, survey-number and extent columns from QryPatta_SFNo
' in a Telerik grid, and exports the same rows into a copy of an Excel template. Both the refresh
' button and ExportList build the same query, filtered by the comma-separated patta numbers in
' txtSFNos, so the two must be changed together. Loading the form runs the refresh once. Export
' checks that the target workbook is not open, unzips the template into the APPDATA Template
' folder, copies it to Exported\<VillCode>\<Fasli>-PattaList.xlsx, fills it with DevExpress
' Spreadsheet and then opens it.
Option Compare Text
Imports System.Data.OleDb
Imports lanbeTra
Public Class FrmExec
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pnlTop.BackColor = softBackColor
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim Qry As String
        Qry = "Select Patta_No, OwnerName, LTName, SF_No, Ext from QryPatta_SFNo "
        ' The filter is added only when the box is non-blank, so an empty box lists every row. For
        ' example, "5, 9" adds " Where Patta_No IN (5,9)", while text with no valid number gives
        ' "IN (NULL)" and an empty grid.
        Qry = Qry & IIf(Trim(txtSFNos.Text) = "", "", " Where Patta_No IN (" & SafePattaList(txtSFNos.Text) & ")")
        Qry = Qry & " Order by Patta_No ASC"
        ' The caption argument holds five comma-separated entries, one for each selected column in
        ' select order.
        LoadDet(grdChitta, Qry, "gl;lh vz;, gl;lhjhuu; bgau;, tifghL, ru;Bt vz;, gug;g[", "OwnerName", 1000, True, True)
    End Sub
    ''' <summary>
    ''' Keeps only the comma-separated entries that parse as Long and rewrites each in canonical
    ''' form. Anything else is dropped, so no raw text reaches the IN list. For example, " 12, 7x,
    ''' 045" becomes "12,45". If no entry is left, "NULL" is returned, so the IN list matches no row.
    ''' </summary>
    Private Function SafePattaList(ByVal sText As String) As String
        Dim parts As New List(Of String)
        Dim n As Long
        For Each p As String In Split(Trim(sText), ",")
            ' Each entry is trimmed before parsing and rewritten from the parsed value, so a
            ' signed entry such as "-3" is kept as "-3".
            If Long.TryParse(Trim(p), n) Then parts.Add(n.ToString())
        Next
        If parts.Count = 0 Then Return "NULL"
        Return Join(parts.ToArray(), ",")
    End Function
    Private Sub grdChitta_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdChitta.CellFormatting
        ' Static keeps one font for the life of the form, so the font is not rebuilt for every
        ' cell.
        Static mFont As Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        Select Case e.CellElement.ColumnInfo.Name.Trim.ToLower
            Case "ltname", "ownername"
                e.CellElement.Font = mFont
            Case Else
                ' Telerik reuses cell elements as rows scroll, so other columns must clear the
                ' local font or they would keep this one.
                e.CellElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End Select
        '
        Select Case e.CellElement.ColumnInfo.Name.ToLower
            Case "ext"
                e.CellElement.ForeColor = Color.BlueViolet
            Case "patta_no"
                e.CellElement.ForeColor = Color.Red
            Case Else
                ' Clears the local colour for the same reason, so reused cells do not keep red or
                ' violet.
                e.CellElement.ResetValue(Telerik.WinControls.VisualElement.ForeColorProperty, Telerik.WinControls.ValueResetFlags.Local)

        End Select
    End Sub

    Private Sub FrmExec_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetWidth(Me, False, False, False)
        ' Fills the grid on open through the same code path as a manual refresh.
        btnRefresh.PerformClick()
    End Sub

    Private Sub grdChitta_ViewCellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdChitta.ViewCellFormatting
        Static mFont As Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        ' CellFormatting covers only data cells, so header, group, filter and browse cells get the
        ' font here.
        If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement Or
            TypeOf e.CellElement Is Telerik.WinControls.UI.GridGroupContentCellElement Or
            TypeOf e.CellElement Is Telerik.WinControls.UI.GridGroupExpanderCellElement Or
            TypeOf e.CellElement Is Telerik.WinControls.UI.GridBrowseCellElement Or
            TypeOf e.CellElement Is Telerik.WinControls.UI.GridColumnGroupCellElement Or
            TypeOf e.CellElement Is Telerik.WinControls.UI.GridFilterComboBoxCellElement Then

            e.CellElement.Font = mFont
        End If
    End Sub
    Private Sub btnPay_Click(sender As Object, e As EventArgs) Handles btnPay.Click
        Dim fIO As New clsFileOP
        ' This path must match the one built in ExportList, because this check guards the file
        ' that export overwrites and saves.
        Dim newpath As String = cGen.AppPath & "Exported\" & VillCode & "\" & Fasli & "-PattaList.xlsx"
        If fIO.FileInUse(newpath) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        Else
            ExportList()
        End If
    End Sub
    Private Sub ExportList()
        Dim xls0 As DevExpress.Spreadsheet.Workbook
        Dim sh0 As DevExpress.Spreadsheet.Worksheet

        Dim newpath As String = cGen.AppPath & "Exported\" & VillCode & "\" & Fasli & "-PattaList.xlsx"
        Dim dt As New DataTable
        Dim Qry As String


        Dim fIO As New clsFileOP

        If Not fIO.FolderIsExists(cGen.AppPath & "Exported\" & VillCode) Then
            fIO.CreateDirectory(cGen.AppPath & "Exported\" & VillCode, False)
        End If
        If Not fIO.FolderIsExists(cGen.AddSlash(Environ("APPDATA"), "\") & "Template") Then
            fIO.CreateDirectory(cGen.AddSlash(Environ("APPDATA"), "\") & "Template", False)
        End If
        Dim destColl As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template" & "\PattaList.xlsx"

        ' unZipping
        Dim ZIP As New clsZip
        If Not fIO.FileIsExists(cGen.AppPath & "Template\Template.zip") Then
            Msg("Template File Not Found !", False, "", True)
            Exit Sub
        Else
            ' Only entries matching Patta*.xlsx are extracted, and the next check expects
            ' PattaList.xlsx among them.
            ZIP.UnZipIT_New(cGen.AppPath & "Template\Template.zip", cGen.AddSlash(Environ("APPDATA"), "\") & "Template", "ZIP_PASSWORD_PLACEHOLDER", "Patta*.xlsx")
        End If

        If Not fIO.FileIsExists(destColl) Then
            Msg("Source File not Found !", False, "", True)
            Exit Sub
        End If

        ' The export always starts from the unzipped template, and the following check confirms
        ' the copy exists before it is loaded.
        fIO.CopyFile(destColl, newpath, True, False, False)

        If Not fIO.FileIsExists(newpath) Then
            Msg("Destination File not Found !", False, "", True)
            Exit Sub
        End If
        MousePointer(1)
        xls0 = New DevExpress.Spreadsheet.Workbook
        Try
            Dim ErrMsg As String = ""
            StatusMsg("Exporting PattaList Details.. Please wait ...")
            MousePointer(1)

            xls0.LoadDocument(newpath)
            sh0 = xls0.Sheets(0)

            ' The title goes in A1, and data starts at row 3, so the template's row 2 is left
            ' untouched.
            sh0.Range("A1").Value = VillCode & "." & VillNameWithCode & " fpuhkj;jpYs;s gl;lh epyA;fspd; tptuk;"

            Qry = "Select Patta_No, OwnerName, LTName, SF_No, Ext from QryPatta_SFNo "
            Qry = Qry & IIf(Trim(txtSFNos.Text) = "", "", " Where Patta_No IN (" & SafePattaList(txtSFNos.Text) & ")")
            Qry = Qry & " Order by Patta_No ASC"
            ' Leaving here still runs Finally, so the copy is saved holding only the title, but it
            ' is not opened.
            If Not cDB.RecFound(Qry, CN) Then
                Msg("No Details found to Export !" & vbCrLf & "Try with alternate Filters !", False, "", True)
                Exit Sub
            End If


            dt = cDB.FillData(Qry, CN, True)


            Dim iR As Integer = 3
            ' iS keeps the first data row for the border range. For example, four rows are written
            ' to rows 3 to 6, and SetBorder then gets 3 and 7, one past the last row.
            Dim [iS] As Integer = iR
            For iCount As Integer = 0 To dt.Rows.Count - 1
                sh0.Range("A" & iR).Value = dt.Rows(iCount).Item("Patta_No")
                sh0.Range("B" & iR).Value = dt.Rows(iCount).Item("OwnerName")
                sh0.Range("C" & iR).Value = dt.Rows(iCount).Item("LTName")
                sh0.Range("D" & iR).Value = dt.Rows(iCount).Item("SF_No")
                sh0.Range("E" & iR).Value = dt.Rows(iCount).Item("Ext")
                iR += 1
            Next
            SetBorder(sh0, "A", "E", [iS], iR, False, False, False, False, 10)
            iR += 1

            MousePointer(0)
            StatusMsg("Patta List Exported Successfully !")
            ' DoEvents lets the status bar show the success text before it is cleared.
            DoEvents()
            StatusMsg("")

        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        Finally
            MousePointer(0)
            ' Finally saves and disposes the workbook on every path through the Try, including
            ' after an error, so a partly filled sheet is still written.
            xls0.SaveDocument(newpath)
            xls0.Dispose()
        End Try

        ' The file is opened only when it exists after saving.
        If fIO.FileIsExists(newpath) Then
            fIO.OpenFile(newpath)
        Else
            Msg("Problem in Exporting !!!", False, "", True)
        End If
    End Sub
End Class
