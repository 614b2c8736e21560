Option Compare Text
Option Strict Off
Option Explicit On
Imports Telerik.WinControls.UI
Imports System.Linq
Imports System.Drawing.Text
Imports System.Net.Mail
Imports GemBox.Spreadsheet
Imports System.Data.SqlClient
Partial Public Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    Private mDiamondFont As Font
    Private mUnicodeFont As Font

    Private Function GetDiamondFont() As Font
        If mDiamondFont Is Nothing Then mDiamondFont = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Return mDiamondFont
    End Function

    Private Function GetUnicodeFont() As Font
        If mUnicodeFont Is Nothing Then mUnicodeFont = New Font(New FontFamily("Arial Unicode MS"), 10, FontStyle.Regular)
        Return mUnicodeFont
    End Function


    Private Sub ClearValues()
        ClearControls(fraPanel)
        ClearGrid(grdCrops, 0)
        ClearGrid(grdMem, 0)
        ClearGrid(grdOrder, 0)

        ClearGrid(grdStruct, 4)
        On Error Resume Next
        cboLType.SelectedIndex = GetSetting(cGen.AppName, "Adangal_" & VillCode, "LandType", 0)

        If cboClass.Enabled = True Then
            If cboClass.Items.Count > 0 Then
                cboClass.SelectedIndex = GetSetting(cGen.AppName, "Adangal_" & VillCode, "Class", 0)
            Else
                cboClass.SelectedIndex = GetSetting(cGen.AppName, "Adangal_" & VillCode, "Class", -1)
            End If
        End If

        txtBogam.Value = GetSetting(cGen.AppName, "Adangal_" & VillCode, "Bogam", "1")
        If cboSource.Enabled = True Then
            If cboSource.Items.Count > 0 Then
                cboSource.SelectedIndex = GetSetting(cGen.AppName, "Adangal_" & VillCode, "Source", 0)
            Else
                cboSource.SelectedIndex = GetSetting(cGen.AppName, "Adangal_" & VillCode, "Source", -1)
            End If
        End If

        btnChitta.Enabled = (Trim(txtSFNo.Tag) = "")
        blnAdangalSaved = True

    End Sub



    Private Sub txtPatta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPatta.KeyDown

    End Sub

    Private Sub txtName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.F6 Then btnNameKeys.PerformClick()
    End Sub

    Private Sub txtRem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRem.KeyDown
        If e.KeyCode = Keys.F6 Then btnRemKeys.PerformClick()
    End Sub


    Private Sub cboLType_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboLType.SelectedValueChanged
        Dim blnVal As Boolean
        blnVal = Strings.Left(cGen.TrimQ(cboLType.Text.ToString, False, True), 3) = "g[w"
        cboClass.Enabled = blnVal
        btnLType.Enabled = blnVal
        txtPatta.Enabled = Not blnVal
        txtWaterRes.Enabled = Not blnVal
        txtName.Enabled = Not blnVal

        If Val(cGen.TrimQ(cboLType.SelectedValue.ToString, False, True)) < 3 Then
            lblNos.Text = "fhyp tupirfs;"
            txtNos.MinValue = 1
            txtNos.Value = 0
            pageAdangal.Pages(0).Text = "rhFgo tptuk;"

            grdCrops.Left = 3
            grdCrops.Top = 3
            grdCrops.Visible = True
            grdMem.Visible = False
            grdStruct.Visible = True

            txtBogam.Enabled = True
        Else
            lblNos.Text = "Mf;ukzjhuh;fs;"
            txtNos.MinValue = 0
            txtNos.Value = 0
            pageAdangal.Pages(0).Text = "Mf;ukzjhuh; tptuk;"

            grdMem.Left = 3
            grdMem.Top = 3
            grdMem.Visible = True
            grdCrops.Visible = False
            grdStruct.Visible = False

            txtBogam.Enabled = False
        End If

        cboSource.Enabled = (Val(cGen.TrimQ(cboLType.SelectedValue.ToString, False, True)) = 2)

    End Sub

    Private Sub txtSFNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSFNo.KeyDown
        If e.KeyCode = Keys.F2 Then btnSrch.PerformClick()
    End Sub

    Private Sub txtSFNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSFNo.KeyPress
        e.KeyChar = UCase(Chr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtPatta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPatta.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub


    Private Sub txtPatta_LostFocus(sender As Object, e As EventArgs) Handles txtPatta.LostFocus
        If Trim(txtName.Text) = "" Then
            txtName.Text = cDB.GetValueAt(CN, "Select Top 1 * from Tbl_Patta Where PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "' ", "OwnerName")
        End If
    End Sub
    Private Sub txtSubDiv_LostFocus(sender As Object, e As EventArgs) Handles txtSubDiv.LostFocus
        If Trim(txtSFNo.Tag) = "" Then
            GetDet(False)
        End If
    End Sub

    Private Sub btnLType_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub cboUOM_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboUOM.SelectedValueChanged
        If cboUOM.Items.Count = 0 Then Exit Sub
        Dim ssFStr As String = ""
        Dim sVal As Double = Val(cGen.TrimQ(cboUOM.SelectedValue, False, True))
        If sVal = 0 Then
            ssFStr = "0.000"
        ElseIf sVal = 1 Then
            ssFStr = "0.0000"
        ElseIf sVal = 2 Then
            ssFStr = "0.00"
        End If
        txtExt.DisplayFormat = ssFStr
        txtExt.Refresh()

    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs)
        If MsgBox("Are you sure to Delete ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, cGen.AppName) = MsgBoxResult.No Then Exit Sub
        Dim ssSQL As String = "Delete from Tbl_Adangal Where SFNo = '" & Replace(Trim(txtSFNo.Text), "'", "''") & "' and SubDiv = '" & Replace(Trim(txtSubDiv.Text), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub
        Msg("cA;fs; jfty; ePf;fg;gl;lJ ...", False, "", True)
    End Sub

    Private Sub grdOrder_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdOrder.CellFormatting
        Dim LegacyMOHAN1 As Font = GetDiamondFont()
        If e.ColumnIndex > 1 Then
            e.CellElement.Font = LegacyMOHAN1
        Else
            e.CellElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    Private Sub grdOrder_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdOrder.ViewCellFormatting
        Dim LegacyMOHAN1 As Font = GetDiamondFont()
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = LegacyMOHAN1
        End If
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        MoveRow(True)
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        MoveRow(False)
    End Sub

    Private Sub grdStruct_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles grdStruct.CellValueChanged
        Dim ssSQL As String = ""
        With grdStruct
            If e.ColumnIndex = 0 Then
                .Rows(e.RowIndex).Cells(2).Value = cDB.GetValueAt(CN, "Select * from Tbl_Struct Where SIdx = " & CInt(.Rows(e.RowIndex).Cells(0).Value), "StName")
            End If
        End With
        WaterResTotal()
    End Sub
    Private Sub WaterResTotal()
        Dim dTot, dTemp As Double
        dTot = 0
        dTemp = 0
        With grdStruct
            For i As Integer = 0 To .Rows.Count - 1
                If Val(cGen.TrimQ(.Rows(i).Cells(0).Value, False, True)) = 0 Then Exit For
                dTemp = Val(cGen.TrimQ(.Rows(i).Cells(1).Value, False, True))
                dTot += dTemp
            Next i
        End With
        txtWaterAres.Value = dTot
    End Sub

    Private Sub txtPatta_TextChanged(sender As Object, e As EventArgs) Handles txtPatta.TextChanged
        blnAdangalSaved = False
    End Sub

    Private Sub grdEnc_Click(sender As Object, e As EventArgs) Handles grdStruct.Click

    End Sub

    Private Sub grdCrops_Click(sender As Object, e As EventArgs) Handles grdCrops.Click

    End Sub

    Private Sub grdStruct_UserDeletedRow(sender As Object, e As GridViewRowEventArgs) Handles grdStruct.UserDeletedRow
        WaterResTotal()
    End Sub

    Private Sub btnSrch_Click(sender As Object, e As EventArgs) Handles btnSrch.Click

    End Sub

    Private Sub cboLType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLType.SelectedIndexChanged
        blnAdangalSaved = False
        If cboLType.SelectedIndex >= 4 Then Exit Sub
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        If blnAdangalSaved = False Then
            Dim iCh As Integer = MsgBox("Do you want to Save Changes ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation, cGen.AppName)
            If iCh = vbNo Then
                ClearValues()
            ElseIf iCh = vbYes Then
                cmdSave.PerformClick()
            ElseIf iCh = vbCancel Then
                If fraPanel.Enabled And txtSFNo.Enabled Then
                    txtSFNo.Focus()

                Else
                    If panelRight.Enabled And grdCrops.Enabled Then grdCrops.Focus()

                End If

            End If
        Else
            ClearValues()
        End If

    End Sub

    Private Sub txtSFNo_TextChanged(sender As Object, e As EventArgs) Handles txtSFNo.TextChanged
        blnAdangalSaved = False
    End Sub
    Private Sub txtSubDiv_TextChanged(sender As Object, e As EventArgs) Handles txtSubDiv.TextChanged
        blnAdangalSaved = False
    End Sub
    Private Sub btnChitta_Click(sender As Object, e As EventArgs) Handles btnChitta.Click
        frmChittaa.txtPatta.Text = Trim(txtPatta.Text)
        frmChittaa.GetDet()
        frmChittaa.ShowDialog()
    End Sub
    Private Function DelValidate() As Boolean
        If MsgBox("Are you sure to Delete ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, cGen.AppName) = MsgBoxResult.No Then
            Exit Function
        End If
        DelValidate = True
    End Function
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If DelValidate() = False Then Exit Sub
        Dim ssSQL As String = ""
        ssSQL = "Delete from Tbl_Adangal Where SF_No = '" & Replace(Trim(txtSFNo.Tag), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub
        ssSQL = "Delete from Tbl_AReg Where SF_No = '" & Replace(Trim(txtSFNo.Tag), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub
        ssSQL = "Delete from Tbl_Adangal_Crop Where SF_No = '" & Replace(Trim(txtSFNo.Tag), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub

        ssSQL = "Delete from Tbl_Adangal_CropNew Where SF_No = '" & Replace(Trim(txtSFNo.Tag), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub


        ssSQL = "Delete from Tbl_Struct_Det Where SF_N = '" & Replace(Trim(txtSFNo.Tag), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub

        ssSQL = "Delete from Tbl_AdangalNew Where SF_No = '" & Replace(Trim(txtSFNo.Tag), "'", "''") & "' "
        If cDB.ExecuteQuery(ssSQL, CN) = False Then Exit Sub

        blnAdangalDeleted = True
        blnAdangalSaved = True

        TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, cGen.AppName)
        Me.Close()

    End Sub

    Private Sub btnNameKeys_Click(sender As Object, e As EventArgs) Handles btnNameKeys.Click
        GetKeyValue(txtName)
    End Sub

    Private Sub btnRemKeys_Click(sender As Object, e As EventArgs) Handles btnRemKeys.Click
        GetKeyValue(txtRem)
    End Sub

    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        blnAdangalSaved = False
    End Sub

    Private Sub cboUOM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUOM.SelectedIndexChanged
        blnAdangalSaved = False
    End Sub

    Private Sub txtExt_ValueChanged(sender As Object, e As EventArgs) Handles txtExt.ValueChanged
        blnAdangalSaved = False
    End Sub

    Private Sub txtValue_ValueChanged(sender As Object, e As EventArgs) Handles txtValue.ValueChanged
        blnAdangalSaved = False
    End Sub

    Private Sub txtBogam_ValueChanged(sender As Object, e As EventArgs) Handles txtBogam.ValueChanged
        blnAdangalSaved = False
    End Sub

    Private Sub cboSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSource.SelectedIndexChanged
        blnAdangalSaved = False
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        blnAdangalSaved = False
        chkNameUni.Checked = cGen.IsUnicode(txtName.Text)
    End Sub

    Private Sub txtNos_ValueChanged(sender As Object, e As EventArgs) Handles txtNos.ValueChanged
        blnAdangalSaved = False
    End Sub

    Private Sub txtRem_TextChanged(sender As Object, e As EventArgs) Handles txtRem.TextChanged
        blnAdangalSaved = False

        chkRemUni.Checked = cGen.IsUnicode(txtRem.Text)
    End Sub

    Private Sub pnlBottom_Paint(sender As Object, e As PaintEventArgs) Handles pnlBottom.Paint

    End Sub

    Private Sub fraPanel_Paint(sender As Object, e As PaintEventArgs) Handles fraPanel.Paint

    End Sub

    Private Sub chkNameUni_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNameUni.CheckStateChanged
        SetFontText()
    End Sub
    Private Sub SetFontText()
        Dim TamilFont1 As Font = GetDiamondFont()
        Dim TamilFont As Font = GetUnicodeFont()
        txtName.Font = IIf(chkNameUni.Checked, TamilFont, TamilFont1)
        txtRem.Font = IIf(chkRemUni.Checked, TamilFont, TamilFont1)
    End Sub

    Private Sub chkRemUni_CheckStateChanged(sender As Object, e As EventArgs) Handles chkRemUni.CheckStateChanged
        SetFontText()
    End Sub

    Private Sub grdOrder_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdOrder.CellDoubleClick
        If Me.grdOrder.CurrentRow.Index < 0 Then Exit Sub
        Dim ss As String = cGen.TrimQ(Me.grdOrder.CurrentRow.Cells("colSFNo").Value, False, True)
        If ss = "" Then Exit Sub
        txtSFNo.Tag = ss
        GetDet(True)
    End Sub

End Class
