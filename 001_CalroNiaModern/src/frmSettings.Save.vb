' Saves the settings form and handles its helper controls. Saving starts in cmdOK_Click, which
' validates the form and writes the single preference row (PIDX 1). It then writes per-month crop
' text and the ledger-type order from the two grids, the village's online flag, INI entries and
' the Excel add-in registry value, and refreshes the main menu. Any failed database statement
' stops the save early and leaves the form open. The remaining handlers toggle which numeric
' inputs are editable, browse for a backup folder or preference file, and run a chosen preference
' file.
Option Compare Text

Imports Microsoft.Win32

Partial Public Class frmSettings
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim sSQL As String = ""

        If SaveValidate() = False Then
            Exit Sub
        End If
        ' Both columns are added before the Update/Insert below, because those statements
        ' reference Group_Break and Group_Pages and would fail on a table that lacks them.
        sSQL = "Alter Table Tbl_Pref Add Column Group_Break YesNo"
        cDB.UpdateDB(sSQL, CN, True)

        sSQL = "Alter Table Tbl_Pref Add Column Group_Pages Byte"
        cDB.UpdateDB(sSQL, CN, True)

        ' The preference table is treated as holding one row keyed PIDX = 1, so its presence
        ' decides between updating it and inserting it.
        If cDB.RecFound("Select * from Tbl_Pref Where PIDX = 1", CN) = True Then
            ' Checkboxes are stored as 1/0, but chkAll.Checked is concatenated directly and
            ' becomes the text True or False. From_July comes from the month combo: a selected
            ' value of 7 gives True and 4 gives False. A non-numeric value gives Val 0, so
            ' From_July is False and FromMon is 0.
            sSQL = "Update Tbl_Pref Set Page_Tot = " & IIf(chkTot.Checked = True, 1, 0) & _
                ", Blank_Pages_After = " & txtBlank.Value & _
                ", Adangal_Nos = " & txtNos.Value & _
                ", Group_Break = " & IIf(chkPageBreak.Checked = True, 1, 0) & _
                ", Group_Pages = " & txtPages.Value & _
                ", Porom_Names = " & IIf(chkNames.Checked = True, 1, 0) & _
                ", Porom_Crops = " & IIf(chkCrop.Checked = True, 1, 0) & _
                ", Porom_Struct = " & IIf(chkStruct.Checked = True, 1, 0) & _
                ", Last_SFNo = " & txtLast.Value & _
                ", SingleAdangal = " & chkAll.Checked & _
                ", RI_Rem_Punchai = " & IIf(chkPunchai.Checked = True, 1, 0) & _
                ", RI_Rem_Nanchai = " & IIf(chkNanchai.Checked = True, 1, 0) & _
                ", RI_Rem_Porom = " & IIf(chkPorom.Checked = True, 1, 0) & _
                ", N_Adangal_Nos = " & txtNNos.Value & _
                ", N_Last_SFNo = " & txtNLast.Value & _
                ", BMA_From = " & txtBMA.Value & _
                ", BMP_From = " & txtBMP.Value & _
                ", BMA_Seq = " & IIf(chkExec.Checked = True, 1, 0) & _
                ", Print_Source = " & IIf(chkSource.Checked = True, 1, 0) & _
                ", From_July = " & IIf(Val(cboMonthh.SelectedValue) = 7, "True", "False") & _
                ", Class_Title = " & IIf(chkClassTitle.Checked = True, 1, 0) & _
                ", FineAmt = " & txtFine.Value & _
                ", ResetSrc = " & IIf(chkSrcReset.Checked = True, 1, 0) & _
                ", FromMon = " & Val(cboMonthh.SelectedValue) & _
                " Where PIDX = 1 "
        Else
            ' The Values list must follow the column list one for one. For example, the second
            ' value (txtNos) fills Adangal_Nos and the last (month value) fills FromMon, so adding
            ' a column means adding its value at the same position.
            sSQL = "Insert into Tbl_Pref (PIDX, Adangal_Nos, Last_SFNo, SingleAdangal" & _
                    ", RI_Rem_Punchai, RI_Rem_Nanchai, RI_Rem_Porom, Porom_Names" & _
                    ", Porom_Crops, Porom_Struct, N_Adangal_Nos, N_Last_SFNo" & _
                    ", BMA_From, BMP_From, BMA_Seq, Print_Source, From_July" & _
                    ", Class_Title, Group_Pages, Group_Break, Page_Tot, FineAmt, ResetSrc,Blank_Pages_After, FromMon" & _
                    ") Values (1," & txtNos.Value & "," & txtLast.Value & "," & chkAll.Checked & "," & _
                    IIf(chkPunchai.Checked = True, 1, 0) & "," & _
                    IIf(chkNanchai.Checked = True, 1, 0) & "," & _
                    IIf(chkPorom.Checked = True, 1, 0) & "," & _
                    IIf(chkNames.Checked = True, 1, 0) & "," & _
                    IIf(chkCrop.Checked = True, 1, 0) & "," & _
                    IIf(chkStruct.Checked = True, 1, 0) & "," & _
                    txtNNos.Value & "," & _
                    txtNLast.Value & "," & _
                    txtBMA.Value & "," & _
                    txtBMP.Value & "," & _
                    IIf(chkExec.Checked = True, 1, 0) & "," & _
                    IIf(chkSource.Checked = True, 1, 0) & "," & _
                    IIf(Val(cboMonthh.SelectedValue) = 7, "True", "False") & "," & _
                    IIf(chkClassTitle.Checked = True, 1, 0) & "," & _
                    txtPages.Value & "," & _
                    IIf(chkPageBreak.Checked = True, 1, 0) & "," & _
                    IIf(chkTot.Checked = True, 1, 0) & "," & _
                    txtFine.Value & "," & _
                    IIf(chkSrcReset.Checked = True, 1, 0) & "," & (txtBlank.Value) & "," & Val(cboMonthh.SelectedValue) & ") "
        End If

        ' If the preference row cannot be written, nothing else is saved and the form stays open.
        If cDB.ExecuteQuery(sSQL, CN) = False Then
            Exit Sub
        Else
            SaveCropMonths()
            ' blnFromJuly is re-read from the stored row rather than the combo, so it holds what
            ' the database actually kept.
            blnFromJuly = cDB.GetValueAt(CN, "Select * from Tbl_Pref Where PIdx = 1", "From_July")
            ' UpdateCrops needs a row index, so it runs only when the month grid has a current
            ' row.
            If grdMonth.CurrentRow IsNot Nothing Then
                UpdateCrops(grdMonth.CurrentRow.Index)
            End If
        End If
        With grdMonth
            For i As Integer = 0 To .RowCount - 1
                ' Grid row i maps to MIdx i + 1, so the first row updates MIdx 1. Single quotes
                ' are doubled to keep the crop text a valid SQL literal. A failure stops here:
                ' earlier rows stay updated and the rest of the save is skipped.
                sSQL = "Update Tbl_Mon Set Crops = '" & Replace(Trim(.Rows(i).Cells(1).Value), "'", "''") & "' Where MIdx = " & i + 1
                If cDB.ExecuteQuery(sSQL, CN) = False Then
                    Exit Sub
                End If
            Next
        End With
        With grdRec
            For i As Integer = 0 To .Rows.Count - 1
                ' SeqNo comes from the row's position in grdRec, so the third row gets SeqNo 3. A
                ' non-numeric colID gives LIdx 0 through Val.
                sSQL = "Update Tbl_LType Set SeqNo = " & i + 1 & " Where LIdx = " & Val(.Rows(i).Cells("colID").Value)
                If cDB.ExecuteQuery(sSQL, CN) = False Then
                    Exit Sub
                End If
            Next
        End With
        ' The global flag, the village row and the main form's Imports button are all set from the
        ' same checkbox, so they stay in step.
        blnOnlineRecs = chkOnline.Checked
        sSQL = "Update Tbl_Vill Set OnlineRec = " & IIf(blnOnlineRecs = True, 1, 0) & _
            " Where VillCode = '" & Replace(VillCode, "'", "''") & "' "
        cDB.UpdateDB(sSQL, CN, True)

        FrmMain.btnImports.Enabled = chkOnline.Checked

        ' INI checkbox settings are written as 1/0; the backup folder is trimmed before saving.
        cIni.IniSave(sINI, "DB", "Backup", Trim(txtLoc.Text))
        cIni.IniSave(sINI, "DB", "ShowBackupFolder", IIf(chkShow.Checked = True, 1, 0))
        cIni.IniSave(sINI, "DB", "AutoBackup", IIf(chkAuto.Checked = True, 1, 0))
        cIni.IniSave(sINI, "Adangal", "Refresh", IIf(chkRefresh.Checked = True, 1, 0))
        cIni.IniSave(sINI, "Adangal", "NoOfLines", txtNoofLines.Value)
        cIni.IniSave(sINI, "Adangal", "RowHeight", txtRowHeight.Value)

        cIni.IniSave(sINI, "Adangal", "PagewiseTotal", IIf(chkPagewise.Checked = True, 1, 0))
        cIni.IniSave(sINI, "Pref", "OldPref", IIf(chkOldPref.Checked = True, 1, 0))

        ' SaveReg reports its own failures in a message, so registry problems never stop the form
        ' from closing.
        SaveReg()

        ' The main menu is rebuilt only after every setting has been stored, so it reads the new
        ' values.
        FrmMain.InitMenu()

        Msg("Settings Saved Successfully !", True, "", True)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets LoadBehavior to 3 on the add-in key under both LocalMachine and CurrentUser. A hive
    ''' whose key is absent is skipped.
    ''' </summary>
    Private Sub SaveReg()
        Try
            Dim win64 As Boolean = Environment.Is64BitOperatingSystem
            Dim proc64 As Boolean = Environment.Is64BitProcess
            Dim rKey As String = "SOFTWARE\Microsoft\Office\Excel\AddIns\CalroNia.AddIn"
            Dim rSubKey As String = ""
            ' A 32-bit process on a 64-bit OS is pointed at the WOW6432Node path explicitly, while
            ' the base keys are opened with the default view.
            If win64 And Not proc64 Then
                rKey = "SOFTWARE\WOW6432Node\Microsoft\Office\Excel\AddIns\CalroNia.AddIn"
            End If

            Dim regKey As Microsoft.Win32.RegistryKey
            Dim hklm As RegistryKey
            Dim CUKey As RegistryKey

            hklm = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.[Default])
            regKey = hklm.OpenSubKey(rKey, RegistryKeyPermissionCheck.ReadWriteSubTree)

            If Not (regKey Is Nothing) Then
                regKey.SetValue("LoadBehavior", 3, RegistryValueKind.DWord)
                regKey.Close()
            End If

            CUKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, Microsoft.Win32.RegistryView.[Default])
            regKey = CUKey.OpenSubKey(rKey, RegistryKeyPermissionCheck.ReadWriteSubTree)

            If Not (regKey Is Nothing) Then
                regKey.SetValue("LoadBehavior", 3, RegistryValueKind.DWord)
                regKey.Close()
            End If
        Catch ex As Exception
            ' Any exception, such as lacking write access to LocalMachine, ends here. In that case
            ' the CurrentUser step is not reached if the LocalMachine step threw.
            Msg("AddIn Settings not Configured !", True, "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows each appSettings key and value in a message, then adds a Backup Path entry to the
    ''' executable's config file. After saving, it refreshes the appSettings section so later reads
    ''' see the new entry.
    ''' </summary>
    Private Sub SaveConfig()
        Dim strValue As String = ""

        For Each sKey As String In System.Configuration.ConfigurationManager.AppSettings
            strValue = System.Configuration.ConfigurationManager.AppSettings(sKey)
            Msg(sKey & ", " & strValue, False, "", True)
        Next

        Dim config As System.Configuration.Configuration
        config = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
        config.AppSettings.Settings.Add("Backup Path", txtLoc.Text.Trim())
        config.Save(System.Configuration.ConfigurationSaveMode.Modified)
        System.Configuration.ConfigurationManager.RefreshSection("appSettings")
    End Sub

    Private Sub txtNos_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNos.ValueChanged
        ' Last_SFNo is editable only when the count exceeds 1: a value of 1 disables it and 2
        ' enables it. Setts also sets this control, so whichever handler runs last decides its
        ' state.
        txtLast.Enabled = CBool(Val(txtNos.Value > 1))
    End Sub

    Private Sub txtLoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLoc.KeyDown
        ' F2 in the location box acts as the browse button.
        If e.KeyCode = Keys.F2 Then
            btnLoc.PerformClick()
        End If
    End Sub

    Private Sub txtPref_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPref.KeyDown
        ' F2 in the preference box acts as the browse button.
        If e.KeyCode = Keys.F2 Then
            btnPref.PerformClick()
        End If
    End Sub

    Private Sub btnLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoc.Click
        With fLoc
            .ShowDialog()
            ' Only a non-blank selection replaces the location text, passed through cGen.AddSlash
            ' with a backslash.
            If Trim(.SelectedPath) <> "" Then
                txtLoc.Text = cGen.AddSlash(.SelectedPath, "\")
            End If
        End With
    End Sub

    Private Sub txtLoc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoc.TextChanged
    End Sub

    Private Sub btnPref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPref.Click
        Dim dlg As New OpenFileDialog
        dlg.CheckFileExists = True
        dlg.CheckPathExists = True
        dlg.Filter = "CalroNia Preference File(s)|*.pref"
        dlg.Title = "Select CalroNia Preference File"

        ' The name is cleared so the dialog opens with no file prefilled.
        dlg.FileName = ""
        ' Only OK counts as a choice; Cancel keeps the earlier file.
        If dlg.ShowDialog = DialogResult.OK Then
            If Trim(dlg.FileName) <> "" Then
                txtPref.Text = dlg.FileName
            End If
            txtPref.Focus()
        End If
    End Sub

    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Dim cFile As lanbeTra.clsFileOP

        ' A blank path is rejected first, then a path to a missing file, so RunPref_File is only
        ' reached with an existing file.
        If Trim(txtPref.Text) = "" Then
            Msg("Select Valid Preference File To Proceed !", False, "", True)
            txtPref.Focus()
        Else
            cFile = New lanbeTra.clsFileOP
            If cFile.FileIsExists(txtPref.Text) = True Then
                RunPref_File(txtPref.Text, True)
            Else
                Msg("Preference File Not found !", False, "", True)
                txtPref.Focus()
            End If
        End If
    End Sub

    Private Sub chkAll_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkAll.ToggleStateChanged
        Setts()
    End Sub
    Private Sub Setts()
        ' All four count and last-number inputs are editable only while chkAll is unchecked; an
        ' indeterminate state also disables them.
        txtNos.Enabled = CBool(chkAll.CheckState = CheckState.Unchecked)
        txtLast.Enabled = CBool(chkAll.CheckState = CheckState.Unchecked)
        txtNNos.Enabled = CBool(chkAll.CheckState = CheckState.Unchecked)
        txtNLast.Enabled = CBool(chkAll.CheckState = CheckState.Unchecked)
    End Sub
End Class
