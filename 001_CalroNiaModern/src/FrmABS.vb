' Builds and edits a land abstract shown in two grids: grdActual is filled only by computation
' from the QryAdangal and Qry_1A queries, while grdModify starts from the same computation or,
' when Tbl_Abstract already has rows, from those saved rows. GetDet fills rows in a fixed order
' (two land-type rows, their subtotal, five waste-land groups), and CalcTotal then writes the
' subtotal and grand-total rows. The save, load and export code recognise those total rows by
' their label text or its first two letters. Editing a grdModify cell recomputes that row's
' balance and all totals; saving replaces Tbl_Abstract with the grid rows, and export copies the
' saved rows into an Excel template. Option Compare Text makes the string = comparisons in this
' file ignore case.
Option Compare Text

Imports DevExpress.Spreadsheet
Imports DevExpress.Office
Imports lanbeTra
Imports Telerik.WinControls.UI

Public Class FrmABS

    ''' <summary>
    ''' One shared font instance used by both formatting handlers, so formatting events assign an
    ''' existing font rather than creating one per cell.
    ''' </summary>
    Private Shared ReadOnly diamondFnt As Font = New Font(New FontFamily("Diamond"), 9.0F, FontStyle.Regular)

    Public Sub New()
        InitializeComponent()

        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor

        ' Attached here rather than with Handles; both grids share one handler so cell editors
        ' show the same font as the displayed cells.
        AddHandler grdActual.CellEditorInitialized, AddressOf grdDet_CellEditorInitialized
        AddHandler grdModify.CellEditorInitialized, AddressOf grdDet_CellEditorInitialized

    End Sub

    Private Sub FrmABS_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub FrmABS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetWidth(Me, False, False, False)
        LockGrid(grdActual)
        LockGrid(grdModify)

        StatusMsg("Loading Adangal Abstract. Please wait ... ")

        ' grdActual is always rebuilt from current land data, whatever has been saved.
        GetDet(grdActual)

        ' With no saved abstract the editable grid gets the same computed rows and Delete is
        ' disabled; otherwise the saved rows are shown and can be deleted.
        If cDB.RecFound("Select * from Tbl_Abstract", CN) = False Then

            btnDel.Enabled = False
            GetDet(grdModify)

        Else

            btnDel.Enabled = True

            Call LoadDet()

        End If

        Dim rDet As DataRow = Nothing
        rDet = cDB.GetRowValueAt("Select LR_Amt, TwoC from Tbl_Pref Where PIdx = 1", CN)

        If Not rDet Is Nothing Then

            ' Val turns a null or non-numeric column into 0, which the check below treats as no
            ' stored amount.
            txtLR.Value = Val(rDet("LR_Amt"))
            txt2C.Value = Val(rDet("TwoC"))

        End If
        rDet = Nothing

        ' When no amount is stored, a default is derived from the saved abstract. OrdNo 1 and 2
        ' are the first two grid rows as cmdSave_Click numbers them (the two land-type rows),
        ' weighted 5 and 12. Example: ClassExt 2.4 and 1.5 give 12 + 18 = 30, so the box shows 31.
        If txtLR.Value = 0 Then

            Dim sqlQry As String = ""

            sqlQry = "Select Sum(TVal) as TotalVal from " &
                    " ( Select (ClassExt * 5) as TVal from Tbl_Abstract Where OrdNo = 1 " &
                    " UNION ALL Select (ClassExt * 12) as TVal from Tbl_Abstract Where OrdNo = 2 ) "

            Dim iLRCal As Double = Val(cDB.GetValueAt(CN, sqlQry, ""))

            ' Math.Round rounds halves to even, so 30.5 becomes 30 before the 1 is added.
            iLRCal = Math.Round(iLRCal, 0)

            txtLR.Value = iLRCal + 1

        End If

        StatusMsg("")

    End Sub

    Private Sub LoadVal()

        Dim sqlQry As String = ""

        Dim dBalVAO As Double = 0
        Dim dTotExt As Double = 0
        Dim dBotExt As Double = 0
        Dim iNos As Integer = 0
        Dim iBotPos As Integer = 0

        Dim rDet As DataRow = Nothing

        sqlQry = "Select Sum(CropExtt) + Sum(StExtt ) as TotExt, Max(Sl_No) as TotNos from QryBMemo_Det"

        rDet = cDB.GetRowValueAt(sqlQry, CN)

        If Not rDet Is Nothing Then

            dTotExt = Math.Round(Val(rDet("TotExt").ToString), 2)

            dBotExt = dTotExt * 12
            iNos = rDet("TotNos").ToString

        End If

        rDet = Nothing

        sqlQry = "Select Sum(TVal) as TotalVal from " &
                " ( Select (ClassExt * 5) as TVal from Tbl_Abstract Where OrdNo = 1 " &
                " UNION ALL Select (ClassExt * 12) as TVal from Tbl_Abstract Where OrdNo = 2 ) "


        rDet = cDB.GetRowValueAt(sqlQry, CN)

        If Not rDet Is Nothing Then

            dBalVAO = Math.Round(Val(rDet("TotalVal").ToString), 2)

        End If
        rDet = Nothing


    End Sub

    ''' <summary>
    ''' Appends one grdModify row per saved Tbl_Abstract row in OrdNo order, copying columns by
    ''' name. Rows whose description equals one of the two total labels become read-only and take
    ''' the colour GetTotal gives them; all other rows stay editable.
    ''' </summary>
    Private Sub LoadDet()

        Dim dT As DataTable
        Dim sqlQry As String = "Select * from Tbl_Abstract Order by OrdNo ASC"

        dT = cDB.FillData(sqlQry, CN, True)

        With grdModify

            Dim strClass As String = ""
            Dim iColor As Color
            Dim blnProhibited As Boolean = False

            For i = 0 To dT.Rows.Count - 1

                ' Rows are appended to a grid expected to be empty, so the new row's index equals
                ' i.
                .Rows.AddNew()

                strClass = cGen.TrimQ(dT.Rows(i)("ClassDesc").ToString, False, True)


                .Rows(i).Cells("ColDet").Value = strClass
                .Rows(i).Cells("ColExt").Value = Val(dT.Rows(i)("ClassExt").ToString)
                .Rows(i).Cells("ColValue").Value = Val(dT.Rows(i)("ClassValue").ToString)
                .Rows(i).Cells("ColBogam1").Value = Val(dT.Rows(i)("Bogam1").ToString)
                .Rows(i).Cells("ColBogam2").Value = Val(dT.Rows(i)("Bogam2").ToString)
                .Rows(i).Cells("ColBal").Value = Val(dT.Rows(i)("Tharisu").ToString)

                ' These matches compare the whole string, ignoring case, unlike GetTotal, which
                ' checks only the first two letters.
                If strClass = "Mf bkhj;jk;" Then

                    iColor = Color.Red
                    blnProhibited = True

                ElseIf strClass = "Mf" Then

                    iColor = Color.Blue
                    blnProhibited = True

                Else

                    blnProhibited = False

                End If

                ' iColor can keep a value from an earlier row, but it is read only when
                ' blnProhibited was set in this same iteration, so each total row gets its own
                ' colour.
                If blnProhibited Then

                    For j = 0 To .ColumnCount - 1

                        .Rows(i).Cells(j).ReadOnly = blnProhibited
                        .Rows(i).Cells(j).Style.ForeColor = iColor

                    Next

                End If


            Next

        End With

        dT = Nothing

    End Sub

    Private Sub GetDet(ByVal grdObj As RadGridView)

        'Common Method for Estate and Actual

        'Tharisu Land Details
        GetLandDet(grdObj, 0, 1)
        ' Each helper appends a row with Rows.AddNew and then writes Rows(iRow), so these calls
        ' must run in this order on an empty grid for each new row to sit at the index passed.
        GetLandDet(grdObj, 1, 2)
        ' Creates row 2 now so the waste-land rows appended next land at indices 3 to 7; CalcTotal
        ' recomputes it afterwards.
        GetTotal(grdObj, 2, 0)

        'Waste Land details

        For iGrp As Integer = 1 To 4
            ' Groups 1 to 4 go to rows 3 to 6, then group 0 to row 7.
            GetWasteLand(grdObj, 2 + iGrp, iGrp)
        Next

        GetWasteLand(grdObj, 7, 0)

        CalcTotal(grdObj)


    End Sub

    ''' <summary>
    ''' Recomputes the three total rows: row 2 from rows 0-1, row 8 from rows 3-7, and row 9 from
    ''' rows 0-8. Row 9 skips rows 2 and 8 because their labels start with the total prefix, so each
    ''' detail row is counted once.
    ''' </summary>
    Private Sub CalcTotal(ByVal grdObj As RadGridView)

        GetTotal(grdObj, 2, 0)
        GetTotal(grdObj, 8, 3)
        GetTotal(grdObj, 9, 0, True)

    End Sub

    ''' <summary>
    ''' Writes into row iRow the column sums of rows iStartRow to iRow - 1, skipping rows whose
    ''' description starts with the total prefix or with 2r. An existing row is overwritten, so
    ''' repeated calls after edits keep one total row in place.
    ''' </summary>
    Private Sub GetTotal(ByVal grdObj As RadGridView, ByVal iRow As Byte, ByVal iStartRow As Byte, Optional ByVal blnFinal As Boolean = False)

        With grdObj

            ' VB gives the array upper bound ColumnCount, one slot more than there are columns;
            ' slot 0 later receives the label.
            Dim dVal(.ColumnCount) As String

            Dim rC As Integer
            Dim cC As Integer
            Dim strVal As String

            For rC = iStartRow To iRow - 1

                ' ToString is called on column 0, so every summed row needs a description value
                ' there.
                strVal = Microsoft.VisualBasic.Left(.Rows(rC).Cells(0).Value.ToString.Trim.ToLower, 2)

                If strVal = "mf" Then

                    'Prohibited land

                ElseIf strVal = "2r" Then

                    'Rounded values

                Else

                    For cC = 1 To .ColumnCount - 1
                        ' Val yields 0 for blank or text cells, so they add nothing to the sum.
                        dVal(cC) += Val(cGen.TrimQ(.Rows(rC).Cells(cC).Value, False, True).ToString)
                    Next

                End If

            Next

            'Show total


            If .RowCount <= iRow Then
                ' Appends only when the grid is too short, so the first call creates the row and
                ' later calls reuse it.
                .Rows.AddNew()
            End If


            ' These are the same label texts that LoadDet matches and that ExcelABS and the row-9
            ' total skip.
            dVal(0) = IIf(blnFinal = False, "Mf", "Mf bkhj;jk;")


            For cC = 0 To .ColumnCount - 1

                ' Total rows are read-only, so they change only through this recomputation.
                .Rows(iRow).Cells(cC).ReadOnly = True
                .Rows(iRow).Cells(cC).Value = dVal(cC)
                .Rows(iRow).Cells(cC).Style.ForeColor = IIf(blnFinal = False, Color.Blue, Color.Red)

            Next

        End With

    End Sub

    ''' <summary>
    ''' Appends a waste-land row at iRow for group iGrp (0 to 4): total extent and Theervai for
    ''' LType 3 in that group, the crop extent per Bogam, and the balance. A group outside 0-4 exits
    ''' before any row is added.
    ''' </summary>
    Private Sub GetWasteLand(ByVal grdObj As RadGridView, ByVal iRow As Byte, ByVal iGrp As Byte)

        Dim sqlQry As String = ""
        Dim rDet As DataRow = Nothing

        Dim strName As String = ""
        Dim dVal As Double = 0
        Dim dTot As Double = 0

        Select Case iGrp
            Case 0
                strName = "g[wk;Bghf;F"
            Case 1
                strName = "jP.V.jupR"
            Case 2
                strName = "fy;yhA;Fj;J"
            Case 3
                strName = "g[.mdhjPdk;"
            Case 4
                strName = "e.mdhjPdk;"
            Case Else
                Exit Sub
        End Select

        ' The group index is a Byte, so only a number is concatenated into the SQL.
        sqlQry = "Select Sum(Ext), Sum(Theervai) from QryAdangal Where LType = 3 and Grp_Idx = " & iGrp

        rDet = cDB.GetRowValueAt(sqlQry, CN)

        With grdObj

            .Rows.AddNew()

            .Rows(iRow).Cells(0).Value = strName

            If Not rDet Is Nothing Then

                ' Val of a null sum is 0, so a group with no land shows 0 extent.
                dTot = Val(rDet(0).ToString)
                .Rows(iRow).Cells(1).Value = dTot

                .Rows(iRow).Cells(2).Value = Val(rDet(1).ToString)

            End If

            rDet = Nothing

            ' Runs Bogam 2 and then Bogam 1, so dVal ends holding the Bogam 1 extent used for the
            ' balance; Bogam j lands in column 2 + j.
            For j As Integer = 2 To 1 Step -1

                ' Reset so a Bogam with no crop rows counts as 0 rather than reusing the other
                ' Bogam's value.
                dVal = 0

                sqlQry = "Select Sum(Tbl_Adangal_CropNew.CropExt) As CropExtt  " &
                            "From Tbl_Adangal_CropNew " &
                            "INNER Join QryAdangal On Tbl_Adangal_CropNew.SF_No = QryAdangal.SF_No  " &
                            "Where QryAdangal.LType = 3 And Tbl_Adangal_CropNew.Bogam = " & j & " And QryAdangal.Grp_IDX = " & iGrp & " " &
                            "Group By QryAdangal.Grp_IDX, Tbl_Adangal_CropNew.Bogam "

                rDet = cDB.GetRowValueAt(sqlQry, CN)

                If Not rDet Is Nothing Then

                    dVal = Val(rDet(0).ToString)
                    .Rows(iRow).Cells(2 + j).Value = dVal

                End If

                rDet = Nothing

            Next


            ' Balance is total extent minus Bogam 1 crop extent, e.g. 10.5 - 3.25 = 7.25; with no
            ' Bogam 1 crops the whole extent remains.
            .Rows(iRow).Cells(5).Value = dTot - dVal


        End With

    End Sub

    ''' <summary>
    ''' Appends a land row at iRow. An iLandType above 0 selects that LType and its name, while 0
    ''' sums LType 1 and 2 under the subtotal label. Columns 3 and 4 get the Bogam 1 and Bogam 2
    ''' crop extents from Qry_1A, rounded to two places, and column 5 gets the extent left after
    ''' Bogam 1.
    ''' </summary>
    Private Sub GetLandDet(ByVal grdObj As RadGridView, ByVal iRow As Byte, ByVal iLandType As Byte)

        Dim sqlQry As String = ""
        Dim rDet As DataRow = Nothing

        Dim strLandType As String = ""
        Dim dVal As Double = 0
        Dim dTot As Double = 0

        With grdObj

            If iLandType > 0 Then

                sqlQry = "Select LTName, Sum(Ext), Sum(Theervai) from QryAdangal Where LType = " & iLandType & " Group by LTName "

            Else

                sqlQry = "Select 'Mf' as LTName, Sum(Ext), Sum(Theervai) from QryAdangal Where LType <= 2"

            End If


            rDet = cDB.GetRowValueAt(sqlQry, CN)

            .Rows.AddNew()
            ' Column 0 starts empty, so the row has a description even when the query returns
            ' nothing.
            .Rows(iRow).Cells(0).Value = strLandType

            If Not rDet Is Nothing Then

                strLandType = cGen.TrimQ(rDet(0).ToString, False, True)
                .Rows(iRow).Cells(0).Value = strLandType

                dTot = Val(rDet(1).ToString)
                .Rows(iRow).Cells(1).Value = dTot

                .Rows(iRow).Cells(2).Value = Val(rDet(2).ToString)

            End If

            'Tot Crop Ext

            If iLandType = 0 Then

                ' The combined row leaves out crops whose LTName is the same name GetWasteLand
                ' uses for group 0.
                sqlQry = "Select Sum(CropExt) as CropExtt from Qry_1A Where Bogam = 2 and LTName <> 'g[wk;Bghf;F' "

                dVal = Val(cDB.GetValueAt(CN, sqlQry, "CropExtt").ToString)
                dVal = Math.Round(dVal, 2)
                .Rows(iRow).Cells(4).Value = dVal

                sqlQry = "Select Sum(CropExt) as CropExtt from Qry_1A Where Bogam = 1 and LTName <> 'g[wk;Bghf;F' "


                dVal = Val(cDB.GetValueAt(CN, sqlQry, "CropExtt").ToString)
                dVal = Math.Round(dVal, 2)
                .Rows(iRow).Cells(3).Value = dVal


                .Rows(iRow).Cells(5).Value = dTot - dVal


                ' The combined row is coloured red throughout.
                For i As Integer = 0 To .ColumnCount - 1
                    .Rows(iRow).Cells(i).Style.ForeColor = Color.Red
                Next


            Else

                ' Doubling single quotes keeps a name that contains an apostrophe from ending the
                ' SQL string literal.
                Dim strLandTypeSql As String = (strLandType & "").Replace("'", "''")

                sqlQry = "Select Sum(CropExt) as CropExtt from Qry_1A Where Bogam = 2 and LTName = '" & strLandTypeSql & "' "

                dVal = Val(cDB.GetValueAt(CN, sqlQry, "CropExtt").ToString)
                dVal = Math.Round(dVal, 2)
                .Rows(iRow).Cells(4).Value = dVal

                sqlQry = "Select Sum(CropExt) as CropExtt from Qry_1A Where Bogam = 1 and LTName = '" & strLandTypeSql & "' "

                dVal = Val(cDB.GetValueAt(CN, sqlQry, "CropExtt").ToString)
                dVal = Math.Round(dVal, 2)
                .Rows(iRow).Cells(3).Value = dVal

                ' As in the combined branch, dVal now holds the Bogam 1 extent, since that query
                ' runs second.
                .Rows(iRow).Cells(5).Value = dTot - dVal

            End If

            rDet = Nothing
        End With


    End Sub

    ''' <summary>
    ''' Gives every data cell of both grids the shared font.
    ''' </summary>
    Private Sub grdDet_CellFormatting(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles grdActual.CellFormatting, grdModify.CellFormatting

        Dim thisFnt As Font = diamondFnt
        e.CellElement.Font = thisFnt

    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdDet_CellFormatting gives the cells.
    ''' </summary>
    Private Sub grdDet_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs)
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Applies the shared font to the listed non-data cell types, so headers and group rows match
    ''' the data cells.
    ''' </summary>
    Private Sub grdDet_ViewCellFormatting(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles grdActual.ViewCellFormatting, grdModify.ViewCellFormatting
        Dim thisFnt As Font = diamondFnt

        If TypeOf e.CellElement Is GridHeaderCellElement Or TypeOf e.CellElement Is GridGroupContentCellElement Or TypeOf e.CellElement Is GridGroupExpanderCellElement Or TypeOf e.CellElement Is GridBrowseCellElement Or TypeOf e.CellElement Is GridColumnGroupCellElement Or TypeOf e.CellElement Is GridFilterComboBoxCellElement Then
            e.CellElement.Font = thisFnt
        End If

    End Sub


    Private Sub grdModify_Click(sender As Object, e As EventArgs) Handles grdModify.Click

    End Sub

    Private Sub grdModify_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles grdModify.CellEndEdit

        ' Edits outside data rows report a negative index and are ignored.
        If (e.RowIndex < 0) Then Exit Sub

        Calc_Tharisu(e.RowIndex)

    End Sub

    ''' <summary>
    ''' Sets the row's balance to extent minus Bogam 1 extent, matching column 5 of the computed
    ''' rows, then recomputes all totals so rows 2, 8 and 9 reflect the edit. Example: extent 4 and
    ''' Bogam 1 1.5 give 2.5.
    ''' </summary>
    Private Sub Calc_Tharisu(ByVal iRow As Integer)

        With grdModify

            .Rows(iRow).Cells("ColBal").Value = Val(.Rows(iRow).Cells("ColExt").Value) - Val(.Rows(iRow).Cells("ColBogam1").Value)

        End With

        CalcTotal(grdModify)

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the whole stored abstract: all rows are deleted, then each grid row is inserted
    ''' with OrdNo = row index + 1, the order LoadDet and ExcelABS read back. A failed statement
    ''' exits at once, leaving the status message set and only the rows already written.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click


        Dim sqlQry As String = ""

        StatusMsg("Updating Adangal Abstract. Please wait ... ")

        sqlQry = "Delete from Tbl_Abstract"

        If Not cDB.ExecuteQuery(sqlQry, CN) Then Exit Sub

        With grdModify


            For iRow = 0 To .RowCount - 1

                sqlQry = "Insert into Tbl_Abstract (OrdNo, ClassDesc, ClassExt, ClassValue, Bogam1, Bogam2, Tharisu) Values (" & iRow + 1

                ' Convert.ToString maps Nothing to an empty string and quotes are doubled for the
                ' SQL literal; numeric cells pass through Val, so blanks store 0.
                sqlQry &= ",'" & Convert.ToString(.Rows(iRow).Cells("colDet").Value).Replace("'", "''") &
                          "'," & Val(.Rows(iRow).Cells("colExt").Value) &
                          "," & Val(.Rows(iRow).Cells("colValue").Value) &
                          "," & Val(.Rows(iRow).Cells("colBogam1").Value) &
                          "," & Val(.Rows(iRow).Cells("colBogam2").Value) &
                          "," & Val(.Rows(iRow).Cells("colBal").Value) &
                          ") "

                If Not cDB.ExecuteQuery(sqlQry, CN) Then Exit Sub

            Next

        End With

        ' With no Where clause every Tbl_Pref row receives these two amounts; the load reads the
        ' row with PIdx 1.
        sqlQry = "Update Tbl_Pref Set LR_Amt = " & txtLR.Value &
                 ", TwoC = " & txt2C.Value

        If Not cDB.ExecuteQuery(sqlQry, CN) Then Exit Sub

        ' Saved rows now exist, so deleting becomes possible.
        btnDel.Enabled = True

        StatusMsg("")

        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")


    End Sub

    ''' <summary>
    ''' Requires the target workbook to be closed and an abstract to be saved, because ExcelABS
    ''' reads Tbl_Abstract rather than the grid; unsaved grid edits are not exported.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        Dim cF As New clsFileOP
        Dim exlPath As String = cGen.AppPath & "Exported\" & VillCode & "\" & Fasli & "-AdangalAbs.xlsx"

        If cF.FileInUse(exlPath) Then

            Call Msg("Please close the Excel File in Use and Try again !", False, "", True)

        Else

            If cDB.RecFound("Select * from Tbl_Abstract", CN) Then

                ExcelABS()

            Else

                Call Msg("Please Save the Details and click Export !!!", False, "", True)

            End If

        End If


    End Sub

    ''' <summary>
    ''' Ensures the village export folder and a Template folder under APPDATA exist. It extracts the
    ''' Adangal template workbooks from the application's Template.zip into that folder, copies the
    ''' abstract template to the export path, and fills it from Tbl_Abstract.
    ''' </summary>
    Private Sub ExcelABS()

        Dim wBook As New Workbook
        Dim ws As Worksheet

        Dim exlPath As String = cGen.AppPath & "Exported\" & VillCode & "\" & Fasli & "-AdangalAbs.xlsx"
        Dim dTable As New DataTable

        Dim cF As New clsFileOP

        If cF.FolderIsExists(cGen.AppPath & "Exported\" & VillCode) = False Then
            cF.CreateDirectory(cGen.AppPath & "Exported\" & VillCode, False)
        End If

        If cF.FolderIsExists(cGen.AddSlash(Environ("APPDATA"), "\") & "Template") = False Then
            cF.CreateDirectory(cGen.AddSlash(Environ("APPDATA"), "\") & "Template", False)
        End If

        Dim srcFile As String = cGen.AddSlash(Environ("APPDATA"), "\") & "Template\AdangalAbs.xlsx"

        Dim zIP As New clsZip

        If cF.FileIsExists(cGen.AppPath & "Template\Template.zip") = False Then

            Call Msg("Template File Not Found !", False, "", True)

        Else

            ' Only entries matching Adangal*.xlsx are extracted; the existence check below catches
            ' an archive without the expected file.
            zIP.UnZipIT_New(cGen.AppPath & "Template\Template.zip", cGen.AddSlash(Environ("APPDATA"), "\") & "Template", "TEMPLATE_ZIP_PASSWORD", "Adangal*.xlsx")

            If cF.FileIsExists(srcFile) = False Then
                Call Msg("Source File not Found !", False, "", True)
            Else

                cF.CopyFile(srcFile, exlPath, True, False, False)

                If cF.FileIsExists(exlPath) = False Then
                    Call Msg("Destination File not Found !", False, "", True)
                Else

                    MousePointer(1)

                    Try

                        Dim strClass As String = ""

                        StatusMsg("Exporting Adangal Abstract. Please wait ...")
                        MousePointer(1)

                        wBook.LoadDocument(exlPath)
                        ws = wBook.Sheets(0)

                        ws.Range("A2").Value = Fasli & "-k; gryp - " & VillCode & "." & VillNameWithCode & " fpuhkk; - " & "mlA;fy; bjhFg;g[ "

                        Dim sqlQry As String = "Select * from Tbl_Abstract Order by OrdNo "
                        Dim dT As DataTable = cDB.FillData(sqlQry, CN, True)

                        ' Data starts at sheet row 4, and p advances for every stored row, so rows
                        ' whose description starts with the total prefix leave blank sheet rows.
                        ' For example, OrdNo 3, the land subtotal, leaves row 6 empty.
                        Dim p As Integer = 4

                        For i = 0 To dT.Rows.Count - 1

                            strClass = cGen.TrimQ(dT.Rows(i)("ClassDesc").ToString, False, True)

                            ' Extent, value and both Bogam columns are written; the stored balance
                            ' is not.
                            If Microsoft.VisualBasic.Left(strClass.ToLower, 2) <> "mf" Then

                                ws.Range("A" & p).Value = strClass
                                ws.Range("B" & p).Value = Val(dT.Rows(i)("ClassExt").ToString)
                                ws.Range("C" & p).Value = Val(dT.Rows(i)("ClassValue").ToString)
                                ws.Range("D" & p).Value = Val(dT.Rows(i)("Bogam1").ToString)
                                ws.Range("E" & p).Value = Val(dT.Rows(i)("Bogam2").ToString)

                            End If

                            p += 1

                        Next

                        MousePointer(0)

                        StatusMsg("Adangal Abstract Exported Successfully !")

                        DoEvents()
                        Call Msg("Adangal Abstract Exported Successfully !", False, "", True)

                        StatusMsg("")


                    Catch ex As Exception

                        Call Msg(ex.Message, False, "", True)

                    Finally

                        ' Saves whatever was written, even after an error, and the file is then
                        ' opened below.
                        wBook.SaveDocument(exlPath)

                    End Try

                    If cF.FileIsExists(exlPath) = True Then
                        cF.OpenFile(exlPath)
                    Else
                        Call Msg("Problem in Exporting !!!", False, "", True)
                    End If


                End If


            End If

        End If

        ' Reached on every path, including when the template or the copy is missing.
        wBook.Dispose()

    End Sub

    ''' <summary>
    ''' Asks for confirmation, empties Tbl_Abstract, then rebuilds grdModify from the computed data,
    ''' as on a first load with nothing saved.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click

        Dim retVal As Byte = 0
        Dim sqlQry As String = ""

        retVal = MsgBox("Do you wish to Deleted Abstract Details ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, cGen.AppName)

        ' Only an explicit No cancels.
        If retVal = MsgBoxResult.No Then Exit Sub
        sqlQry = "Delete from Tbl_Abstract"

        If Not cDB.ExecuteQuery(sqlQry, CN) Then Exit Sub

        btnDel.Enabled = False
        TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, "")

        ClearGrid(grdModify, 0)
        GetDet(grdModify)

    End Sub

    ''' <summary>
    ''' Without a license, Ctrl+C or Ctrl+X clears any text already on the clipboard when the key
    ''' goes down.
    ''' </summary>
    Private Sub grdActual_KeyDown(sender As Object, e As KeyEventArgs) Handles grdActual.KeyDown

        If e.Control And e.KeyCode = Keys.C Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same clipboard rule as grdActual_KeyDown to the editable grid.
    ''' </summary>
    Private Sub grdModify_KeyDown(sender As Object, e As KeyEventArgs) Handles grdModify.KeyDown

        If e.Control And e.KeyCode = Keys.C Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        End If

    End Sub

    Private Sub panelBottom_Paint(sender As Object, e As PaintEventArgs) Handles pnlBottom.Paint

    End Sub
End Class
