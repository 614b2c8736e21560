' Backs the settings form's controls. Two grids work as a pair: grdMonth holds each month's crop
' codes as comma text, and grdDet shows those codes as ticks. iMonthRow records which month grdDet
' holds, so its ticks are written back before another month's ticks are loaded. Other handlers
' update the login in the user database, delete chosen data on a background worker, reset each
' stored text's Unicode flag, run the preference routines and close helper programs.
Option Compare Text

Imports Telerik.WinControls.UI

Partial Public Class frmSettings
    Inherits Telerik.WinControls.UI.RadForm

    ' The grdMonth row whose crops grdDet shows; -1 until SetSelection first fills grdDet.
    Private iMonthRow As Integer = -1

    Private Function IsUserProfile_Available() As Boolean
        Return New lanbeTra.clsFileOP().FileIsExists(cGen.AppPath & "Data\admin.mdb")
    End Function

    ''' <summary>
    ''' Ticks the crops of grdDet that the current month lists in its hidden comma list (Tbl_Mon.Crops).
    ''' </summary>
    Private Sub SetSelection()
        If grdMonth.CurrentRow Is Nothing Then Exit Sub
        ' An empty list splits to one empty string, so no code matches. For example, "P1,P3"
        ' becomes {"P1","P3"}, and only the rows coded P1 and P3 are ticked.
        Dim sCrops() As String = Split(cGen.TrimQ(grdMonth.CurrentRow.Cells("colValue").Value, False, False), ",")
        For Each r As GridViewRowInfo In grdDet.Rows
            r.Cells("colSel").Value = sCrops.Contains(cGen.TrimQ(r.Cells("colCode").Value, False, False))
        Next
        ' This is set only after the ticks are written, so handlers that save back through
        ' iMonthRow never point at a month grdDet does not show.
        iMonthRow = grdMonth.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Stores the crops ticked in grdDet as the comma list of month row iRow.
    ''' </summary>
    Private Sub UpdateCrops(ByVal iRow As Integer)
        ' This also covers -1, before SetSelection has first run.
        If iRow < 0 OrElse iRow >= grdMonth.RowCount Then Exit Sub
        Dim sCodes As New List(Of String)
        For Each r As GridViewRowInfo In grdDet.Rows
            ' A cell that was never ticked can be Nothing or DBNull, and both count as unticked.
            If CBool(IIf(IsDBNull(r.Cells("colSel").Value) OrElse r.Cells("colSel").Value Is Nothing, False, r.Cells("colSel").Value)) Then
                sCodes.Add(cGen.TrimQ(r.Cells("colCode").Value, False, False))
            End If
        Next
        ' For example, ticks on P1 and P3 store "P1,P3". With no ticks, an empty string is stored.
        grdMonth.Rows(iRow).Cells(1).Value = String.Join(",", sCodes)
    End Sub

    ''' <summary>
    ''' True when a month's crop list no longer fits Tbl_Mon.Crops (60 characters).
    ''' </summary>
    Private Function SelectedExceeds(ByVal blnMsg As Boolean) As Boolean
        ' The month now shown is saved first, so its latest ticks are measured.
        UpdateCrops(iMonthRow)
        For i As Integer = 0 To grdMonth.RowCount - 1
            If Len(cGen.TrimQ(grdMonth.Rows(i).Cells(1).Value, False, False)) > 60 Then
                If blnMsg Then Msg("Too many crops selected for " & cGen.TrimQ(grdMonth.Rows(i).Cells(0).Value) & " !" & vbNewLine & "Please select fewer crops", False, "", True)
                ' The first month over 60 characters becomes the current row.
                grdMonth.CurrentRow = grdMonth.Rows(i)
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub grdMonth_SelectionChanged(sender As Object, e As EventArgs) Handles grdMonth.SelectionChanged, grdMonth.CellDoubleClick
        ' Selecting the same row again would save grdDet and then reload it unchanged, so it is
        ' skipped.
        If grdMonth.CurrentRow Is Nothing OrElse grdMonth.CurrentRow.Index = iMonthRow Then Exit Sub
        ' The order matters. The old month must be saved before SetSelection overwrites grdDet's
        ' ticks.
        UpdateCrops(iMonthRow)
        SetSelection()
    End Sub

    ''' <summary>
    ''' This saves ticks made without changing months, for example just before the form's save.
    ''' </summary>
    Private Sub grdDet_LostFocus(sender As Object, e As EventArgs) Handles grdDet.LostFocus
        UpdateCrops(iMonthRow)
    End Sub

    Private Sub chkShowPass_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkShowPass.ToggleStateChanged
        ' NullChar turns masking off and shows the typed text.
        Dim cMask As Char = IIf(chkShowPass.Checked, ControlChars.NullChar, "*"c)
        txtPassword.PasswordChar = cMask
        txtConfirmPassword.PasswordChar = cMask
    End Sub

    Private Sub btnPass_Click(sender As Object, e As EventArgs) Handles btnPass.Click
        If txtUserID.Text.Trim() = "" Or txtPassword.Text.Trim() = "" Then
            MsgErr("User ID and Password cannot be blank !", "") : Exit Sub
        End If
        ' Under Option Compare Text this comparison ignores case.
        If txtPassword.Text <> txtConfirmPassword.Text Then
            MsgErr("Passwords do not match !", "") : txtConfirmPassword.Focus() : Exit Sub
        End If
        If Not IsUserProfile_Available() Then MsgErr("User Profile Data Missing !!!", "") : Exit Sub

        ' As LoadUser does: switch to the user database, then back to the village database.
        Call DefUserConnectionString()
        ' Only the row with ID 1 is changed, and the trimmed values are stored.
        Dim blnDone As Boolean = RunParamSQL("Update Tbl_User Set UserID = ?, UserName = ?, UserPass = ? Where ID = 1",
                                             txtUserID.Text.Trim(), txtUserName.Text.Trim(), txtPassword.Text.Trim())
        ' This switches back whether or not the update succeeded.
        Call DefConnectionString()
        If blnDone Then Msg("User Credentials Updated !", True, "", True)
    End Sub

    Private Sub chkPor_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkPor.ToggleStateChanged, chkPatta.ToggleStateChanged, chkPorSt.ToggleStateChanged, chkPorMem.ToggleStateChanged
        ' Only these four ticks enable the button. The other four ticks sent to BG1 do not.
        btnReset.Enabled = chkPor.Checked Or chkPatta.Checked Or chkPorSt.Checked Or chkPorMem.Checked
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If MsgBox("Are you sure to delete the selected details ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, cGen.AppName) <> MsgBoxResult.Yes Then Exit Sub
        ' The button stays disabled until BG1_RunWorkerCompleted, so a second run cannot start
        ' while the worker is busy.
        btnReset.Enabled = False
        MousePointer(1)
        ' The ticks are read here, on the form's thread, and handed to the worker.
        BG1.RunWorkerAsync(New Boolean() {chkPatta.Checked, chkPor.Checked, chkPorSt.Checked, chkPorMem.Checked,
                                          chkThandal.Checked, chkRain.Checked, chkStanding.Checked, chkReg.Checked})
    End Sub

    Private Sub BG1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BG1.DoWork
        ' The indexes follow the array built in btnReset_Click: 0 Patta, 1 Por, 2 PorSt, 3 PorMem,
        ' 4 Thandal, 5 Rain, 6 Standing, 7 Reg.
        Dim bTick() As Boolean = e.Argument
        ' Standing crops are kept unless they are to be deleted too.
        Dim sStd As String = IIf(bTick(6), "", " and CropIdx NOT IN (Select CropId from Tbl_Crop Where Std_Crops = True)")
        ' Patta lands are every LType except 3, and index 1 covers LType 3.
        If bTick(0) Then cDB.ExecuteQuery("Delete from Tbl_Adangal_CropNew Where SF_No IN (Select SF_No from Tbl_Adangal Where LType <> 3)" & sStd, CN)
        If bTick(1) Then cDB.ExecuteQuery("Delete from Tbl_Adangal_CropNew Where SF_No IN (Select SF_No from Tbl_Adangal Where LType = 3)" & sStd, CN)
        If bTick(2) Then cDB.ExecuteQuery("Delete from Tbl_Struct_Det Where SF_N IN (Select SF_No from Tbl_Adangal Where LType = 3)", CN)
        If bTick(3) Then cDB.ExecuteQuery("Delete from Tbl_Enc_Det Where SF_N IN (Select SF_No from Tbl_Adangal Where LType = 3)", CN)
        If bTick(4) Then cDB.ExecuteQuery("Delete from Tbl_Thandal_Det", CN)
        If bTick(5) Then cDB.ExecuteQuery("Delete from Tbl_Rain", CN)
        ' The registry section is removed only when its LandType value is present.
        If bTick(7) AndAlso GetSetting(cGen.AppName, "Adangal_" & VillCode, "LandType", "") <> "" Then DeleteSetting(cGen.AppName, "Adangal_" & VillCode)
    End Sub

    Private Sub BG1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BG1.RunWorkerCompleted
        MousePointer(0)
        btnReset.Enabled = True
        ' An exception thrown inside BG1_DoWork arrives here as e.Error.
        If e.Error IsNot Nothing Then MsgErr(e.Error.Message, "") Else Msg("Details Reset Successfully !", True, "", True)
    End Sub

    ''' <summary>
    ''' Sets each row's Unicode flag from its text, for the texts the program keeps in either font.
    ''' </summary>
    Private Sub btnUnicode_Click(sender As Object, e As EventArgs) Handles btnUnicode.Click
        MousePointer(1)
        ' Each triple names a table, its text column and that column's Unicode flag column.
        For Each sSet As String() In {New String() {"Tbl_Adangal", "Remarks", "RemUni"}, New String() {"Tbl_Patta", "OwnerName", "PattaUni"},
                                       New String() {"Tbl_PattaNames", "OwnerName", "Patta_Uni"}, New String() {"Tbl_Enc_Det", "EncName", "EncName_Uni"}}
            ' Joining with '' turns Null into empty text, so both Null and empty values are left
            ' out.
            Dim dt As DataTable = cDB.FillData("Select Distinct " & sSet(1) & " from " & sSet(0) & " Where " & sSet(1) & " & '' <> '' ", CN, True)
            For Each r As DataRow In dt.Rows
                ' Every row sharing the text gets the same flag, 1 or 0.
                RunParamSQL("Update " & sSet(0) & " Set " & sSet(2) & " = " & IIf(cGen.IsUnicode(CStr(r(0))), 1, 0) & " Where " & sSet(1) & " = ?", CStr(r(0)))
            Next
        Next
        MousePointer(0)
        Msg("Unicode Fonts Updated !", True, "", True)
    End Sub

    Private Sub cmdPref_Click(sender As Object, e As EventArgs) Handles cmdPref.Click
        RunPref_1430()
        RunPref_Def()
        ' The old preferences run only when ticked, after the other two routines.
        If chkOldPref.Checked Then RunPref_OLD()
        Msg("Preference Updated Successfully !", True, "", True)
    End Sub

    Private Sub btnCloseExcel_Click(sender As Object, e As EventArgs) Handles btnCloseExcel.Click
        CloseExcelRunning()
    End Sub

    Private Sub btnClosePDF_Click(sender As Object, e As EventArgs) Handles btnClosePDF.Click
        cGen.KillProc("MoonPDF")
    End Sub

    ''' <summary>
    ''' Both buttons run the same save.
    ''' </summary>
    Private Sub btnAddIn_Click(sender As Object, e As EventArgs) Handles btnAddIn.Click, btnLoadAddIn.Click
        SaveReg()
    End Sub

End Class
