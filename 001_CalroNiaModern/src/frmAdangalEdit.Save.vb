' Saves one survey-number entry from the edit form to the database, comparing strings
' case-insensitively because of Option Compare Text (so "e" passes the "E" tag test at the end). A
' single click handler builds a key from the survey number and subdivision. When the main panel is
' enabled it upserts the Tbl_Adangal and Tbl_Patta rows. It then deletes the entry's crop,
' encumbrance and structure rows under the old key held in txtSFNo.Tag and inserts them again from
' the grids under the new key. Finally it renumbers order, recomputes derived code and
' cultivation-month columns across whole tables, and resets the form. Each statement's failure
' stops the sequence without undoing earlier statements in this method.
Option Compare Text

Imports CalroNia.Modern.modGen
Imports Telerik.WinControls.UI
Imports System.Data.OleDb
Imports lanbeTra.clsDB
Imports lanbeTra.clsGeneral
Imports System.Text.RegularExpressions
Imports Telerik.WinControls.Enumerations

Partial Public Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs the whole save as one ordered chain of SQL statements built by string concatenation, so
    ''' nothing later runs once any ExecuteQuery returns False.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strSQL As String = ""
        Dim strSFCode As String = ""
        Dim intGNo As Integer = 0

        ' Validation happens first so that no table is touched for rejected input.
        If SaveValidate() = False Then Exit Sub

        ' Key format is the survey number alone, or "number/subdivision" when a subdivision is
        ' given, for example "45" plus "2A" gives "45/2A".
        strSFCode = modGen.cGen.TrimQ(txtSFNo.Text, False, True) & IIf(modGen.cGen.TrimQ(txtSubDiv.Text, False, True) = "", "", "/" & modGen.cGen.TrimQ(txtSubDiv.Text, False, True))
        ' Tag holds the key the entry was loaded under and is used in every WHERE below; for a new
        ' entry it is empty, so the newly built key takes its place.
        If modGen.cGen.TrimQ(txtSFNo.Tag, False, True) = "" Then
            txtSFNo.Tag = strSFCode
        End If
        txtWaterRes.Text = GetWaterRes()

        Dim SfNo As String = modGen.cGen.TrimQ(txtSFNo.Text, False, True)
        ' Punctuation is turned into spaces before the integer is pulled out, so "45/2A" becomes
        ' "45 2A" for OnlyInteger.
        Dim RepSfNo As String = Regex.Replace(SfNo, "[^a-zA-Z0-9]", " ")
        Dim RepPattaNo As String = Regex.Replace(Trim(txtPatta.Text), "[^a-zA-Z0-9]", " ")

        Dim intPattaNo As Integer = 0

        ' The patta integer stays 0 when the patta text is blank, since OnlyInteger is only called
        ' for non-blank text.
        intGNo = modGen.cGen.OnlyInteger(RepSfNo)
        If Trim(RepPattaNo) <> "" Then
            intPattaNo = modGen.cGen.OnlyInteger(RepPattaNo)
        End If

        ' The Tbl_Adangal and Tbl_Patta writes happen only while the panel is enabled; the
        ' child-table rebuild further down runs either way.
        If fraPanel.Enabled = True Then
            ' Save to Adangal
            strSQL = "Select * from Tbl_Adangal Where SF_No = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
            ' Lookup uses the old key from Tag, so an edit that changes the number or subdivision
            ' updates that row and rewrites its SF_No to the new key. EncNos gets txtNos only for
            ' land type 3 and LinesAfter only for types below 3, and AgriCensus receives the text
            ' of a Boolean (True or False).
            If modGen.cDB.RecFound(strSQL, CN) = True Then
                ' Update Record
                strSQL = "Update Tbl_Adangal Set G_No = " & intGNo & ", " &
                    "SFNo = '" & modGen.cGen.TrimQ(txtSFNo.Text, False, True) & "', " &
                    "SubDiv = '" & modGen.cGen.TrimQ(txtSubDiv.Text, False, True) & "', " &
                    "SF_No = '" & strSFCode & "', " &
                    "LType = " & Val(cboLType.SelectedValue) & ", " &
                    "Ext = " & Val(txtExt.Value) & ", " &
                    "Theervai = " & Val(txtValue.Value) & ", " &
                    "LClass = " & IIf(cboClass.Enabled = True, Val(cboClass.SelectedValue), 0) & ", " &
                    "EncNos = " & IIf(Val(cboLType.SelectedValue.ToString) = 3, txtNos.Value, 0) & ", " &
                    "LinesAfter = " & IIf(Val(cboLType.SelectedValue.ToString) < 3, txtNos.Value, 0) & ", " &
                       " PattaNo = '" & modGen.cGen.TrimQ(txtPatta.Text, False, True) & "', " &
                    "WaterRes = '" & modGen.cGen.TrimQ(txtWaterRes.Text, False, True) & "', " &
                    "WaterResAres = " & Val(txtWaterAres.Value) & ", " &
                    "Remarks = '" & modGen.cGen.TrimQ(txtRem.Text, False, True) & "', " &
                    "UOM = " & Val(modGen.cGen.TrimQ(cboUOM.SelectedValue, False, True)) & ", " &
                    "Bogam = " & IIf(txtBogam.Enabled = True, txtBogam.Value, 0) & ", " &
                    "SrcID = " & IIf(cboSource.Enabled = True, Val(cboSource.SelectedValue), 0) & ", " &
                    "RemUni = " & IIf(chkRemUni.Checked = True, 1, 0) & ", " &
                    "VillNo = " & IIf(cboVillName.Visible = True, cboVillName.SelectedIndex, 0) & ", " &
                    "AgriCensus = " & (cboAgri.SelectedIndex > 0) & ", " &
                    "Manual_Entry = " & IIf(chkDontDel.Checked = True, "TRUE", "FALSE") & ", " &
                    "Name_Uni = " & IIf(chkNameUni.Checked = True, 1, 0) & " Where SF_No = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' "

            Else
                ' Insert New Record
                Dim intOrdNo As Integer
                intOrdNo = 0
                ' The order number comes from the existing OrdNo values of rows sharing the bare
                ' survey number, not the full key with subdivision.
                intOrdNo = modGen.cDB.GenMaxCode(CN, "Select Max(OrdNo) from Tbl_Adangal Where SFNo = '" & modGen.cGen.TrimQ(txtSFNo.Text, False, True) & "' ", 1, "")
                ' Unlike the update branch, an insert always writes Manual_Entry as TRUE
                ' regardless of chkDontDel.
                strSQL = "Insert into Tbl_Adangal " &
                        "(G_No,SFNo,SubDiv,SF_No,LType,Ext,Theervai,UOM,LClass,EncNos,LinesAfter,PattaNo,WaterRes,WaterResAres,Remarks,OrdNo,Bogam,SrcID,RemUni,VillNo,AgriCensus,Manual_Entry,Name_Uni) " &
                        "Values (" & intGNo & ",'"
                strSQL = strSQL &
                    modGen.cGen.TrimQ(txtSFNo.Text, False, True) & "','" &
                    modGen.cGen.TrimQ(txtSubDiv.Text, False, True) & "','" &
                    strSFCode & "'," &
                    Val(cboLType.SelectedValue) & "," &
                    Val(txtExt.Value) & "," &
                    Val(txtValue.Value) & "," &
                    Val(modGen.cGen.TrimQ(cboUOM.SelectedValue, False, True)) & "," &
                    IIf(cboClass.Enabled = True, Val(cboClass.SelectedValue), 0) & "," &
                    IIf(Val(cboLType.SelectedValue.ToString) = 3, txtNos.Value, 0) & "," &
                    IIf(Val(cboLType.SelectedValue.ToString) < 3, txtNos.Value, 0) & ",'" &
                    modGen.cGen.TrimQ(txtPatta.Text, False, True) & "','" & modGen.cGen.TrimQ(txtWaterRes.Text, False, True) & "'," &
                    Val(txtWaterAres.Value) & ",'" & modGen.cGen.TrimQ(txtRem.Text, False, True) & "'," & intOrdNo & "," &
                    IIf(txtBogam.Enabled = True, txtBogam.Value, 0) & "," &
                    IIf(cboSource.Enabled = True, Val(cboSource.SelectedValue), 0) & "," &
                    IIf(chkRemUni.Checked = True, 1, 0) & "," &
                    IIf(cboVillName.Visible = True, cboVillName.SelectedIndex, 0) & "," &
                    (cboAgri.SelectedIndex > 0) & ",TRUE," &
                    IIf(chkNameUni.Checked = True, 1, 0) & ") "
            End If
            If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub


            ' Updating Pattadels
            strSQL = "Delete from Tbl_Chitta " &
                    "Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' "
            ' Chitta rows for the patta are removed on every save, including when the patta text
            ' is blank, in which case the match is against an empty PattaNo.
            If modGen.cDB.ExecuteQuery(strSQL, CN) = False Then Exit Sub

            ' The patta upsert is skipped for a blank patta, leaving Tbl_Patta unchanged.
            If modGen.cGen.TrimQ(txtPatta.Text, False, True) <> "" Then
                If modGen.cDB.RecFound("Select * from Tbl_Patta " &
                                   "Where PattaNo = '" & modGen.cGen.TrimQ(txtPatta.Text, False, True) & "'", CN) = True Then
                    ' PattaUni records whether the owner name contains Unicode text, as decided by
                    ' IsUnicode.
                    strSQL = "Update Tbl_Patta " &
                        "Set OwnerName = '" & modGen.cGen.TrimQ(txtName.Text, False, True) & "', " &
                        "Patta_No = " & intPattaNo & "," &
                        " PattaUni = " & IIf(modGen.cGen.IsUnicode(txtName.Text) = True, 1, 0) & " " &
                        "Where PattaNo = '" & modGen.cGen.TrimQ(txtPatta.Text, False, True) & "'"
                Else
                    strSQL = "Insert into Tbl_Patta (PattaNo,Patta_No,OwnerName,PattaUni,Manual_Entry) " &
                        "Values ('" & modGen.cGen.TrimQ(txtPatta.Text, False, True) & "'," & intPattaNo & ",'" & modGen.cGen.TrimQ(txtName.Text, False, True) & "'," &
                        IIf(modGen.cGen.IsUnicode(txtName.Text) = True, 1, 0) & ",True) "
                End If
                If modGen.cDB.ExecuteQuery(strSQL, CN) = False Then Exit Sub
            End If
        End If

        ' FOR ANY LANDCLASS ENCUMBERANCE ERASE ALL EXISTING RECORDS AND CREATE THEM FRESH

        strSQL = "Delete from Tbl_Enc_Det " &
                "Where SF_N = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
        ' Child rows are deleted by the old key in Tag and reinserted below with strSFCode, which
        ' moves them when the key was renamed.
        If modGen.cDB.ExecuteQuery(strSQL, CN) = False Then Exit Sub

        ' Concatenating SF_No with an empty string turns Null into text, so this delete touches
        ' only rows whose SF_No is non-empty.
        strSQL = "Delete from Tbl_Adangal_CropNew " &
        "where SF_No = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' and SF_No & '' <> ''"
        If modGen.cDB.ExecuteQuery(strSQL, CN) = False Then Exit Sub

        strSQL = "Delete from Tbl_Struct_Det " &
                "where SF_N = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
        If modGen.cDB.ExecuteQuery(strSQL, CN) = False Then Exit Sub

        strSQL = "Delete from Tbl_Adangal_Crop " &
                "Where SF_No = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
        If modGen.cDB.ExecuteQuery(strSQL, CN) = False Then Exit Sub

        'Save SubDet Details

        If Val(cboLType.SelectedValue.ToString) < 3 Then
            ' For land types below 3 the entry has exactly one SubDet row, member 1, carrying the
            ' full extent.
            strSQL = "Delete from Tbl_SubDet " &
                    "Where S_SF_No = '" & modGen.cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
            If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub

            strSQL = "Insert into Tbl_SubDet (S_MemNo, S_PattaNo, S_Patta_No, S_SF_No, S_Ext, S_G_No) " &
                "Values (1,'" & Replace(Trim(txtPatta.Text), "'", "''") & "'," & intPattaNo & ",'" & strSFCode & "'," & txtExt.Value & "," & intGNo & ") "
            If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub


            'SAVE THE CROP DETAILS

            Dim intCropYr As Integer = 0
            ' Grid columns 0 to 5 map in order to Bogam, CropMonth, SrcIdx, CropIdx, CropExt and
            ' CultMon.
            With grdCrops
                For intR As Integer = 0 To .Rows.Count - 1
                    ' A blank or zero first cell marks the end of the entries; Val of blank text
                    ' is 0, so rows after the first empty one are never saved.
                    If Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr).Value, False, True)) = 0 Then
                        Exit For
                    End If
                    strSQL = "Insert into Tbl_Adangal_CropNew " &
                        "(SF_No,Bogam,CropMonth,SrcIdx,CropIdx,CropExt,CultMon,OrdNo,RowNo) " &
                        "Values ('" & strSFCode & "',"
                    strSQL &= Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr).Value, False, True)) & ","
                    strSQL &= Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr + 1).Value, False, True)) & ","
                    strSQL &= Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr + 2).Value, False, True)) & ","
                    strSQL &= Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr + 3).Value, False, True)) & ","
                    strSQL &= Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr + 4).Value, False, True)) & ","
                    strSQL &= Val(modGen.cGen.TrimQ(.Rows(intR).Cells(intCropYr + 5).Value, False, True)) & ","
                    ' OrdNo is the grid position starting at 1 and RowNo is fixed at 1, since
                    ' there is only the single member here.
                    strSQL &= (intR + 1) & ",1)"
                    If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
                Next
            End With


            'SAVE ENCUMBERANCES

            With grdStruct
                ' One encumbrance row with serial 1 is written from the owner name before the
                ' structure rows that refer to that serial.
                strSQL = "Insert into Tbl_Enc_Det (SF_N,SlNo,EncName,EncName_Uni,Grp_No) " &
                    "Values ('" & strSFCode & "',1,'" & modGen.cGen.TrimQ(txtName.Text, False, True) & "'," & IIf(modGen.cGen.IsUnicode(txtName.Text), 1, 0) & ",0) "
                If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub

                For intR As Integer = 0 To .Rows.Count - 1
                    If Val(modGen.cGen.TrimQ(.Rows(intR).Cells(0).Value, False, True)) = 0 Then
                        Exit For
                    End If
                    ' Structure rows take St_ID from column 0 and St_Ext from column 1, all under
                    ' serial 1, with OrdNo counting from 1.
                    strSQL = "Insert into Tbl_Struct_Det (SF_N,SlNo,St_ID,St_Ext,OrdNo) " &
                        "Values ('" & strSFCode & "',1," & Val(modGen.cGen.TrimQ(.Rows(intR).Cells(0).Value, False, True)) & "," &
                        Val(modGen.cGen.TrimQ(.Rows(intR).Cells(1).Value, False, True)) & "," &
                        (intR + 1) & ")"
                    If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
                Next
            End With
        ElseIf Val(cboLType.SelectedValue.ToString) = 3 Then
            'PASS THE EXISTING MEMBER DETAILS STUFF HERE
            With grdMem
                Dim intCrRowIndex As Integer = 0
                Dim intStRowIndex As Integer = 0

                ' Inserts Nos\2 - 1 placeholder rows holding only the key, for example Nos 8 gives
                ' 3 rows; Nos of 3 or less gives none because the loop runs 1 to 0 or lower.
                For intR As Integer = 1 To Val(txtNos.Text) \ 2 - 1
                    strSQL = "Insert into Tbl_Adangal_Crop (SF_No) Values('" & strSFCode & "') "
                    If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
                Next

                For intR As Integer = 0 To .Rows.Count - 1
                    ' Each member row is keyed by its name in column 0; the first blank name ends
                    ' the member list.
                    If modGen.cGen.TrimQ(.Rows(intR).Cells(0).Value, False, True) = "" Then Exit For

                    strSQL = "Insert into Tbl_Enc_Det (SF_N,SlNo,EncName,EncName_Uni,Grp_No) " &
                        "Values ('" & strSFCode & "', " & intR + 1 & ",'" & modGen.cGen.TrimQ(.Rows(intR).Cells(0).Value, False, True) & "'," & IIf(modGen.cGen.IsUnicode(modGen.cGen.TrimQ(.Rows(intR).Cells(0).Value, False, True)), 1, 0) & ",0) "
                    If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
                    ' Crop blocks are six cells wide starting at columns 3, 9, … 63, so at most 11
                    ' crops per member, and a zero first cell ends that member's crops.
                    For intC As Integer = 3 To 65 Step 6
                        If Val(.Rows(intR).Cells(intC).Value) = 0 Then Exit For
                        strSQL = "Insert into Tbl_Adangal_CropNew " &
                            "(SF_No,Bogam,CropMonth,SrcIdx,CropIdx,CropExt,CultMon,OrdNo,RowNo) " &
                            "Values ('" & strSFCode & "',"
                        For intMC As Integer = 0 To 5
                            strSQL &= Val(.Rows(intR).Cells(intC + intMC).Value) & ","
                        Next intMC
                        ' OrdNo comes from a counter that keeps running across all members, while
                        ' RowNo is the member's serial, which ties the crop to the Tbl_Enc_Det row
                        ' written above.
                        strSQL &= intCrRowIndex + 1 & "," & intR + 1 & ") "

                        If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
                        intCrRowIndex += 1
                    Next intC

                    ' Structure pairs start at columns 72, 74, 76, 78 and 80, giving at most five
                    ' (St_ID, St_Ext) pairs per member.
                    For intC As Integer = 72 To 81 Step 2
                        If Val(.Rows(intR).Cells(intC).Value) = 0 Then Exit For
                        strSQL = "Insert into Tbl_Struct_Det (SF_N,SlNo,St_ID,St_Ext,OrdNo) " &
                            "Values ('" & strSFCode & "'," & intR + 1 & ","
                        For intMC As Integer = 0 To 1
                            strSQL &= Val(.Rows(intR).Cells(intC + intMC).Value) & ","
                        Next intMC
                        ' Like the crop counter, the structure OrdNo runs on across members rather
                        ' than restarting at 1.
                        strSQL &= intStRowIndex + 1 & ") "
                        If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
                        intStRowIndex += 1
                    Next intC
                Next intR
            End With
        ElseIf Val(cboLType.SelectedValue.ToString) = 4 Then

        End If

        ' SAVING THE LANDCLASS VARIABLES
        SaveSetting(modGen.cGen.AppName, "Adangal_" & VillCode, "LandType", cboLType.SelectedIndex)
        ' SaveSetting stores these selections in the per-user application settings under a section
        ' named for the village code, so each village keeps its own values.
        SaveSetting(modGen.cGen.AppName, "Adangal_" & VillCode, "Class", cboClass.SelectedIndex)
        SaveSetting(modGen.cGen.AppName, "Adangal_" & VillCode, "Bogam", txtBogam.Value)
        SaveSetting(modGen.cGen.AppName, "Adangal_" & VillCode, "Source", cboSource.SelectedIndex)

        ' Applies the order grid: column 0 is the new OrdNo and column 1 the key of the row to
        ' renumber, stopping at the first zero order.
        With grdOrder
            For intR As Integer = 0 To .RowCount - 1
                If Val(.Rows(intR).Cells(0).Value) = 0 Then Exit For
                strSQL = "Update Tbl_Adangal Set OrdNo = " & Val(.Rows(intR).Cells(0).Value) & " Where SF_No = '" & modGen.cGen.TrimQ(.Rows(intR).Cells(1).Value, False, True) & "' "
                If modGen.cDB.ExecuteQuery(strSQL, modGen.CN) = False Then Exit Sub
            Next
        End With

        ' These code columns are recomputed for every row of each table, not just this entry, for
        ' example SF_N "45/2A" with SlNo 2 gives "45/2A/2".
        strSQL = "Update Tbl_Enc_Det Set SF_Cod = SF_N & '/' & SlNo "
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)

        strSQL = "Update Tbl_Adangal_CropNew Set SF_Code = SF_No & '/' & RowNo "
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)

        strSQL = "Update Tbl_Struct_Det Set SF_Code = SF_N & '/' & SlNo "
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)

        'Update Culitvated Month by adding the Crop Month if Not Crop Month
        strSQL = "Update Tbl_Adangal_CropNew A " &
                   "Inner Join Tbl_Crop B on A.CropIdx = B.CropId " &
                   "Set A.CultMon = A.CropMonth + B.CropMonths " &
                   "Where A.CultMon = 0 And B.CropMonths > 0 "
        ' A missing cultivation month is derived from the crop month plus the crop's duration, for
        ' example crop month 10 with 4 months gives 14.
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)

        ' Pulls such overflow back into the year once, so 14 becomes 2.
        strSQL = "Update Tbl_Adangal_CropNew " &
                   "Set CultMon = CultMon - 12 " &
                   "Where CultMon > 12 "
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)


        'Update Cult Mon 0 where its a standing crop
        strSQL = "Update Tbl_Adangal_CropNew A Inner Join Tbl_Crop B on A.CropIDx = B.CropID " &
                    "SET A.CultMon = 0 Where B.Std_Crops = True and A.CultMon > 0"
        ' Standing crops have their cultivation month cleared even when one was entered or
        ' derived.
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)

        'Update Culitvated Month Invalidate if CultMon < CR Month
        modGen.cDB.UpdateDB("Update Tbl_Adangal_CropNew Set CultMon = 0 WHERE (CultMon < CropMonth) and (CultMon > " & IIf(blnFromJuly = True, "6", "3") & ") ", modGen.CN)
        ' With blnFromJuly the thresholds are 6 and 7, otherwise 3 and 4. With July they clear,
        ' for example, crop month 11 with cult month 8, and crop month 5 with cult month 9, while
        ' a wrapped value such as 2 is kept.
        modGen.cDB.UpdateDB("Update Tbl_Adangal_CropNew Set CultMon = 0  WHERE (CropMonth < " & IIf(blnFromJuly = True, "7", "4") & ") and (CultMon > " & IIf(blnFromJuly = True, "6", "3") & ") ", modGen.CN)

        'Update Village No
        strSQL = "Update Tbl_Adangal A Inner Join Tbl_AdangalNew B on A.SF_No = B.SF_No " &
            "SET B.VillNo = A.VillNo "
        ' Copies VillNo from Tbl_Adangal to every matching SF_No in Tbl_AdangalNew, across all
        ' entries.
        modGen.cDB.UpdateDB(strSQL, modGen.CN, True)

        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")

        ' The form is cleared for the next entry and closes only when opened with tag "E" or "C"
        ' or when blnExit is set.
        ClearValues()
        If Me.Tag = "E" Or Me.Tag = "C" Or blnExit = True Then Me.Close()

    End Sub


End Class
