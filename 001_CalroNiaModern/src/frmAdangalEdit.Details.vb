' Loads one land record into the edit form and checks its entries before saving. GetDet finds the
' record either by the stored key in txtSFNo.Tag or by the typed SFNo and SubDiv. It fills the
' controls, lists the record's group in grdOrder through LoadOrderDet, and then fills the crop,
' structure or member grids according to the land type. CalcTotal and CalcSTotal add sum footers
' to grdCrops and grdStruct. They also clear the saved flag, so GetDet sets the flag back to True
' only after calling them. SaveValidate runs field and area checks in a fixed order and stops at
' the first failure.
Option Compare Text
Imports Telerik.WinControls.UI

Partial Public Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Reads the record and its detail rows into the form. When blnFromOrderDet is True, grdOrder
    ''' is left as it is and LoadOrderDet is not called.
    ''' </summary>
    Private Sub GetDet(Optional blnFromOrderDet As Boolean = False)
        Dim oRow As DataRow = Nothing
        Dim iGrpp As Integer = 0
        Dim strQry As String = ""
        ' A non-empty Tag holds the SF_No key from an earlier load, and it takes priority over the
        ' typed SFNo and SubDiv.
        If cGen.TrimQ(txtSFNo.Tag, False, True) <> "" Then
            strQry = "Select * from  QryAdangal Where SF_No = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
        Else
            ' Either SFNo or SubDiv being non-empty is enough to search. When both are blank, the
            ' form is cleared and nothing else in this method runs.
            If Trim(txtSFNo.Text) & Trim(txtSubDiv.Text) <> "" Then
                strQry = "Select * from  QryAdangal Where SFNo = '" & cGen.TrimQ(txtSFNo.Text, False, True) & "' and SubDiv = '" & cGen.TrimQ(txtSubDiv.Text, False, True) & "' "
            Else
                ClearValues()
                Exit Sub
            End If

        End If

        ' When no row comes back, the controls keep their current values, but the grids below are
        ' still cleared and reloaded using whatever Tag holds.
        oRow = cDB.GetRowValueAt(strQry, CN)
        If oRow IsNot Nothing Then
            txtSFNo.Tag = cGen.TrimQ(oRow.Item("SF_No"), False, True)
            txtSFNo.Text = cGen.TrimQ(oRow.Item("SFNo"), False, True)
            txtSubDiv.Text = cGen.TrimQ(oRow.Item("SubDiv"), False, True)
            chkDontDel.Checked = oRow.Item("Manual_Entry")
            cboLType.SelectedValue = Val(cGen.TrimQ(oRow.Item("LType"), False, True))
            cboClass.SelectedValue = Val(cGen.TrimQ(oRow.Item("LClass"), False, True))
            cboUOM.SelectedValue = Val(cGen.TrimQ(oRow.Item("UOM"), False, True))
            txtExt.Value = Val(cGen.TrimQ(oRow.Item("Ext"), False, True))
            txtValue.Value = Val(cGen.TrimQ(oRow.Item("Theervai"), False, True))
            txtBogam.Value = Val(cGen.TrimQ(oRow.Item("Bogam"), False, True))
            cboSource.SelectedValue = Val(cGen.TrimQ(oRow.Item("SrcID"), False, True))
            ' For land type 3 txtNos shows EncNos, and for every other type it shows LinesAfter.
            If Val(cGen.TrimQ(oRow.Item("LType"), False, True)) = 3 Then txtNos.Value = Val(cGen.TrimQ(oRow.Item("EncNos"), False, True)) Else txtNos.Value = Val(cGen.TrimQ(oRow.Item("LinesAfter"), False, True))
            txtWaterRes.Text = cGen.TrimQ(oRow.Item("WaterRes"), False, True)
            txtWaterAres.Value = Val(cGen.TrimQ(oRow.Item("WaterResAres"), False, True))
            txtPatta.Text = cGen.TrimQ(oRow.Item("PattaNo"), False, True)
            txtName.Text = cGen.TrimQ(oRow.Item("OwnerName"), False, True)
            txtRem.Text = cGen.TrimQ(oRow.Item("Remarks"), False, True)
            ' The group number stays 0 when no row is found. LoadOrderDet replaces 0 with -2
            ' before it queries.
            iGrpp = Val(cGen.TrimQ(oRow.Item("G_No"), False, True))
            ' The AgriCensus flag maps to combo index 1 when true and 0 when false.
            cboAgri.SelectedIndex = IIf(oRow.Item("AgriCensus"), 1, 0)
            ' VillNo is used directly as the combo index, so it must lie within the village list's
            ' range.
            cboVillName.SelectedIndex = Val(cGen.TrimQ(oRow.Item("VillNo"), False, True))

            chkNameUni.Checked = IIf(oRow.Item("Name_Uni"), 1, 0)
            chkRemUni.Checked = IIf(oRow.Item("RemUni"), 1, 0)
            SetFontText()
        End If
        oRow = Nothing
        ' The chitta button is enabled only when a record key is held in Tag.
        btnChitta.Enabled = Trim(txtSFNo.Tag) <> ""
        If blnFromOrderDet = False Then LoadOrderDet(iGrpp)

        Dim iRowCount As Integer
        Dim dtCrops As DataTable = Nothing
        Dim dtStruct As DataTable = Nothing
        Dim iOrdNo As Integer = 2
        With grdMem
            .Rows.Clear()
        End With
        With grdCrops
            .Rows.Clear()
        End With
        With grdStruct
            .Rows.Clear()
        End With
        ' grdStruct always starts with four blank rows, and the loaded structure rows are written
        ' into them by position.
        For iLoop As Integer = 1 To 4
            grdStruct.Rows.AddNew()
        Next

        grdStruct.Rows.Item(0).IsCurrent = True
        ' Land types below 3 fill grdCrops and grdStruct, type 3 fills grdMem, and types 4 and 5
        ' load no detail rows.
        If Val(cboLType.SelectedValue.ToString) < 3 Then
            '--> Load Crops for Non-encumbrance 
            strQry = "Select * from Tbl_Adangal_CropNew Where SF_No = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' and RowNo = 1 Order By Bogam, OrdNo ASC"
            dtCrops = cDB.FillData(strQry, CN, True)
            With grdCrops
                For iRowCount = 0 To dtCrops.Rows.Count - 1
                    iOrdNo = 0
                    .Rows.AddNew()
                    .Rows.Item(iRowCount).Cells(iOrdNo).Value = Val(dtCrops.Rows(iRowCount).Item("Bogam"))
                    .Rows.Item(iRowCount).Cells(iOrdNo + 1).Value = Val(dtCrops.Rows(iRowCount).Item("CropMonth"))
                    .Rows.Item(iRowCount).Cells(iOrdNo + 2).Value = Val(dtCrops.Rows(iRowCount).Item("SrcIdx"))
                    .Rows.Item(iRowCount).Cells(iOrdNo + 3).Value = Val(dtCrops.Rows(iRowCount).Item("CropIdx"))
                    .Rows.Item(iRowCount).Cells(iOrdNo + 4).Value = Val(dtCrops.Rows(iRowCount).Item("CropExt"))
                    .Rows.Item(iRowCount).Cells(iOrdNo + 5).Value = Val(dtCrops.Rows(iRowCount).Item("CultMon"))
                Next
            End With
            dtCrops = Nothing
            With grdStruct
                strQry = "Select * from qryStruct Where SF_N = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' and SlNo = 1 Order By OrdNo ASC"
                dtStruct = cDB.FillData(strQry, CN, True)
                For iRowCount = 0 To dtStruct.Rows.Count - 1
                    .Rows.Item(iRowCount).Cells(0).Value = Val(dtStruct.Rows(iRowCount).Item("St_Id"))
                    .Rows.Item(iRowCount).Cells(1).Value = Val(dtStruct.Rows(iRowCount).Item("St_Ext"))
                    .Rows.Item(iRowCount).Cells(2).Value = cGen.TrimQ(dtStruct.Rows(iRowCount).Item("StName"), False, True)
                Next
                ' This replaces the WaterRes text that was read from the record earlier in the
                ' method.
                txtWaterRes.Text = GetWaterRes()
            End With
        ElseIf Val(cboLType.SelectedValue.ToString) = 3 Then
            'Load Members list first
            'then load their own crops
            'First Generate Query string
            strQry = "Select * from Tbl_Enc_Det Where SF_N = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' Order by SlNo ASC"
            dtCrops = cDB.FillData(strQry, CN, True)

            If dtCrops IsNot Nothing Then
                For X As Integer = 0 To dtCrops.Rows.Count - 1
                    ' A member's crops run across the row starting at cell 3, with six cells per
                    ' crop. The first crop fills cells 3 to 8, the second fills 9 to 14, and so
                    ' on.
                    iOrdNo = 3
                    With grdMem
                        .Rows.AddNew()
                        .Rows(X).Cells(0).Value = cGen.TrimQ(dtCrops.Rows(X).Item("EncName"), False, True)
                        strQry = "Select * from Tbl_Adangal_CropNew Where SF_No = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' and RowNo = " & "" & Val(dtCrops.Rows(X).Item("SlNo")) & " Order By Bogam, OrdNo ASC"
                        dtStruct = cDB.FillData(strQry, CN, True)
                        For iRowCount = 0 To dtStruct.Rows.Count - 1
                            .Rows(X).Cells(iOrdNo).Value = Val(dtStruct.Rows(iRowCount).Item("Bogam"))
                            .Rows(X).Cells(iOrdNo + 1).Value = Val(dtStruct.Rows(iRowCount).Item("CropMonth"))
                            .Rows(X).Cells(iOrdNo + 2).Value = Val(dtStruct.Rows(iRowCount).Item("SrcIdx"))
                            .Rows(X).Cells(iOrdNo + 3).Value = Val(dtStruct.Rows(iRowCount).Item("CropIdx"))
                            .Rows(X).Cells(iOrdNo + 4).Value = Val(dtStruct.Rows(iRowCount).Item("CropExt"))
                            .Rows(X).Cells(iOrdNo + 5).Value = Val(dtStruct.Rows(iRowCount).Item("CultMon"))
                            iOrdNo = iOrdNo + 6
                        Next
                        dtStruct = Nothing
                        ' Structures start at cell 72 and take two cells each, so the first uses
                        ' cells 72 and 73 and the second uses 74 and 75.
                        iOrdNo = 72
                        strQry = "Select * from Tbl_Struct_Det Where SF_N = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' and SlNo = " & "" & Val(dtCrops.Rows(X).Item("SlNo")) & " Order By OrdNo ASC"
                        dtStruct = cDB.FillData(strQry, CN, True)
                        For iRowCount = 0 To dtStruct.Rows.Count - 1
                            .Rows(X).Cells(iOrdNo).Value = Val(dtStruct.Rows(iRowCount).Item("St_Id"))
                            .Rows(X).Cells(iOrdNo + 1).Value = Val(dtStruct.Rows(iRowCount).Item("St_Ext"))
                            iOrdNo = iOrdNo + 2
                        Next
                    End With
                Next
            End If
        ElseIf Val(cboLType.SelectedValue.ToString) = 4 Then

        ElseIf Val(cboLType.SelectedValue.ToString) = 5 Then

        End If
        ' Both total routines set blnAdangalSaved to False, so the True assignment after them has
        ' to stay last or a fresh load would look unsaved.
        CalcTotal()
        CalcSTotal()
        blnAdangalSaved = True
    End Sub

    ''' <summary>
    ''' Rebuilds the bottom summary row of grdCrops as the sum of colAres with three decimals. For
    ''' example, areas of 1.25 and 0.5 display as "  1.750". Calling it also marks the record as
    ''' unsaved.
    ''' </summary>
    Private Sub CalcTotal()
        With grdCrops
            Dim vComp As GridViewSummaryRowItem
            For X As Integer = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(X)
            Next
            For X As Integer = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(X)
            Next
            vComp = New GridViewSummaryRowItem
            vComp.Add(New GridViewSummaryItem("colAres", "  {0:N3}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(vComp)
        End With
        blnAdangalSaved = False
    End Sub
    ''' <summary>
    ''' Does the same for grdStruct: it sums colAres into a new bottom summary row and marks the
    ''' record as unsaved.
    ''' </summary>
    Private Sub CalcSTotal()
        With grdStruct
            Dim vComp As GridViewSummaryRowItem
            For X As Integer = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(X)
            Next
            For X As Integer = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(X)
            Next
            vComp = New GridViewSummaryRowItem
            vComp.Add(New GridViewSummaryItem("colAres", "  {0:N3}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(vComp)
        End With
        blnAdangalSaved = False
    End Sub


    ''' <summary>
    ''' Fills grdOrder with every record that shares group number iGrpp, ordered by OrdNo. The
    ''' column headers come from strColName split at commas, taken in column order, so the string
    ''' needs at least as many parts as grdOrder has columns.
    ''' </summary>
    Private Sub LoadOrderDet(iGrpp As Integer, Optional strColName As String = "t.vz;, ru;Bt vz;, tifghL, jd;ik")
        Dim vTemp() As String = strColName.Split(",")
        ' A group number of 0 is replaced with -2 before the query runs.
        If iGrpp = 0 Then iGrpp = -2
        Dim dt As DataTable = cDB.FillData("Select OrdNo, SF_No, LTName, ClassName from QryAdangal Where G_No = " & iGrpp & " Order by OrdNo ASC", CN, True)
        With grdOrder
            .Rows.Clear()
            'SF_No,LTName,ClassName
            For iRow As Integer = 0 To dt.Rows.Count - 1
                ' The four values are added in the order OrdNo, SF_No, LTName, ClassName, which
                ' matches the grid's column order.
                .Rows.Add(cGen.TrimQ(dt.Rows(iRow).Item("OrdNo"), False, True), cGen.TrimQ(dt.Rows(iRow).Item("SF_No"), False, True), cGen.TrimQ(dt.Rows(iRow).Item("LTName"), False, True), cGen.TrimQ(dt.Rows(iRow).Item("ClassName"), False, True))
            Next
            For X As Integer = 0 To .Columns.Count - 1
                .Columns(X).HeaderText = vTemp(X)
                .Columns(X).BestFit()
            Next
            .BestFitColumns()
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' Clears the form and fraPanel, then returns focus to the SF number box.
    ''' </summary>
    Private Sub ClearPage()
        'Clear out all controls

        ClearControls(Me)
        ClearControls(fraPanel)
        txtSFNo.Focus()

    End Sub

    ''' <summary>
    ''' Every character typed into the subdivision box is converted to upper case.
    ''' </summary>
    Private Sub txtSubDiv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSubDiv.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Resets blnExit. Every failed check in SaveValidate calls this.
    ''' </summary>
    Private Sub ExitFalse()
        blnExit = False
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failure shows a message, moves focus to the
    ''' field at fault, calls ExitFalse and leaves the function, which then returns the default
    ''' False.
    ''' </summary>
    Private Function SaveValidate() As Boolean
        If cGen.TrimQ(txtSFNo.Text, False, True) = "" Then
            TamilMsg("rh;Bt vz; cs;sPL bra;at[k; ...", MessageBoxButtons.OK, "")
            txtSFNo.Focus()
            ExitFalse()
            Exit Function
        End If
        ' Combo index 0 counts as no land type chosen.
        If cboLType.SelectedIndex = 0 Then
            TamilMsg("epyj;jpd; tifghl;oid Bju;e;bjLf;ft[k; ", MessageBoxButtons.OK, "")
            cboLType.Focus()
            ExitFalse()
            Exit Function
        End If
        ' Type 3 requires a class and an extent. All other types require an extent, a value, a
        ' patta number and an owner name.
        If cboLType.SelectedValue = 3 Then
            If Val(cboClass.SelectedValue) = 0 Then
                TamilMsg("epyj;jpd; jd;ikia Bjh;e;bjLf;ft[k; ...", MessageBoxButtons.OK, "")
                cboClass.Focus()
                ExitFalse()
                Exit Function
            End If
            If Val(txtExt.Value) = 0 Then
                TamilMsg("gug;g[ cs;sPL bra;at[k; ...", MessageBoxButtons.OK, "")
                txtExt.Focus()
                ExitFalse()
                Exit Function
            End If
        Else
            If Val(txtExt.Value) = 0 Then
                TamilMsg("gug;g[ cs;sPL bra;at[k; ...", MessageBoxButtons.OK, "")
                txtExt.Focus()
                ExitFalse()
                Exit Function
            End If

            If Val(txtValue.Value) = 0 Then
                TamilMsg("jPu;it cs;sPL bra;at[k; ...", MessageBoxButtons.OK, "")
                txtValue.Focus()
                ExitFalse()
                Exit Function
            End If
            If Trim(txtPatta.Text) = "" Then
                TamilMsg("gl;lh vz;iz gjpt[ bra;at[k; ...", MessageBoxButtons.OK, "")
                txtPatta.Focus()
                ExitFalse()
                Exit Function
            End If
            If Trim(txtName.Text) = "" Then
                TamilMsg("gl;lhjhuh; bgaiu gjpt[ bra;at[k; ...", MessageBoxButtons.OK, "")
                txtName.Focus()
                ExitFalse()
                Exit Function
            End If
        End If
        Dim dWater As Double = 0, dMano As Double = 0, dAness As Double = 0
        ' Any crop row with a non-zero crop must also have a non-zero area. Rows whose cell 0 is 1
        ' add to dMano, and rows whose cell 0 is 2 add to dAness.
        For X As Integer = 0 To grdCrops.RowCount - 1
            If Val(grdCrops.Rows(X).Cells("colCrops").Value) = 0 Then
            Else
                If Val(grdCrops.Rows(X).Cells("colAres").Value) = 0 Then
                    TamilMsg("gapu; gug;g[ cs;sPL bra;at[k;", MessageBoxButtons.OK, "")
                    grdCrops.Rows(X).Cells("colAres").IsSelected = True
                    ExitFalse()
                    Exit Function
                End If
            End If
            If Val(grdCrops.Rows(X).Cells(0).Value) = 1 Then
                dMano += Val(grdCrops.Rows(X).Cells("colAres").Value)
            ElseIf Val(grdCrops.Rows(X).Cells(0).Value) = 2 Then
                dAness += Val(grdCrops.Rows(X).Cells("colAres").Value)
            End If
        Next

        ' dWater is the total structure area across all grdStruct rows.
        For X As Integer = 0 To grdStruct.RowCount - 1
            dWater += Val(grdStruct.Rows(X).Cells("colAres").Value)
        Next
        Dim bMano As Boolean = False
        Dim bAness As Boolean = False
        Dim strMano As String = " "
        Dim strAness As String = " "
        Dim dTemp As Double = 0
        ' The sums are rounded to three decimals before they are compared with the extent. For
        ' example, water 0.200 plus dMano 1.500 gives 1.700, which exceeds an extent of 1.650 and
        ' so sets bMano.
        dWater = CDbl(Format(dWater, "0.000"))
        dMano = CDbl(Format(dMano, "0.000"))
        dAness = CDbl(Format(dAness, "0.000"))
        dTemp = CDbl(Format(dWater + dMano, "0.000"))
        bMano = dTemp > Val(txtExt.Value)
        dTemp = CDbl(Format(dWater + dAness, "0.000"))
        bAness = dTemp > Val(txtExt.Value)
        If bMano = True Then strMano = "Kjy; Bghf gapu;fs; gug;g[" & vbCrLf
        If bAness = True Then strAness = "nuz;lhk; Bghf gapu;fs; gug;g[ " & vbCrLf

        ' The dMano overflow is reported before the dAness overflow, so only the first one that
        ' fails is shown.
        If bMano Then
            TamilMsg("fpzh;gk;g[brl; gug;g[ + " & vbCrLf & strMano _
           & vbCrLf & vbCrLf & "bkhj;j gug;ig tpl mjpfkhf cs;sJ", MessageBoxButtons.OK, "")

            If grdCrops.RowCount > 0 Then grdCrops.Rows(0).IsCurrent = True
            ExitFalse()
            Exit Function
        End If
        If bAness Then
            TamilMsg("fpzh;gk;g[brl; gug;g[ + " & vbCrLf & strAness _
           & vbCrLf & vbCrLf & "bkhj;j gug;ig tpl mjpfkhf cs;sJ", MessageBoxButtons.OK, "")

            If grdCrops.RowCount > 0 Then grdCrops.Rows(0).IsCurrent = True
            ExitFalse()
            Exit Function
        End If

        ' Reached only when every earlier check has passed.
        SaveValidate = True

    End Function

End Class
