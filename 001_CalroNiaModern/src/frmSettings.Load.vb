' Fills the settings form from the INI file and from the Tbl_Pref row with PIDx 1, then fills the
' month, crop and land grids and the user fields, and on save validates the inputs and renumbers
' Tbl_Mon. The Load handler falls back to fixed defaults when the preference row is missing, then
' calls Setts, LoadMonths, LoadLands and LoadUser in that order. LoadUser calls
' DefUserConnectionString before reading Tbl_User through CN and calls DefConnectionString
' afterwards. Both grid-formatting handlers share one lazily built Diamond font.
Option Compare Text

Imports Telerik.WinControls.UI

Partial Public Class frmSettings
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String = "", dr As DataRow = Nothing, lMdx As Integer = 0

        Call cDB.SetComboList(CN, Me.cboMonthh, "Select * from Tbl_Mon Where MIdx > 0 Order by MIdx ASC", "TamMon", "Monthh", False)

        ' The upper bound for txtLast is half the largest G_No, by integer division: a maximum of
        ' 601 gives 300. A maximum of 2 or less, including no rows, gives a bound of 300 and
        ' leaves lblLast unchanged.
        lMdx = Val(cDB.GetValueAt(CN, "Select Max(G_No) from Tbl_Adangal Where G_No > 0", ""))
        If lMdx > 2 Then
            Me.txtLast.MaxValue = lMdx \ 2
            Me.lblLast.Text = " (Max Value ) " & lMdx \ 2
        Else
            Me.txtLast.MaxValue = 300
        End If

        ' A flag counts as on only when its INI value is above zero. A missing ShowBackupFolder
        ' reads as an empty string, Val gives 0, and the box stays unchecked.
        Me.txtLoc.Text = Trim(cIni.IniRead(sINI, "DB", "Backup", cGen.AppPath & "Backup\"))
        Me.chkAuto.Checked = Val(cIni.IniRead(sINI, "DB", "AutoBackup", 0)) > 0
        Me.chkShow.Checked = Val(cIni.IniRead(sINI, "DB", "ShowBackupFolder", "")) > 0

        Me.chkRefresh.Checked = Val(cIni.IniRead(sINI, "Adangal", "Refresh", 0)) > 0
        Me.chkPagewise.Checked = Val(cIni.IniRead(sINI, "Adangal", "PagewiseTotal", 0)) > 0
        Me.chkOldPref.Checked = Val(cIni.IniRead(sINI, "Pref", "OldPref", "0")) > 0
        ' NoOfLines and RowHeight default to 24 when the INI has no entry.
        Me.txtNoofLines.Text = cIni.IniRead(sINI, "Adangal", "NoOfLines", 24)
        Me.txtRowHeight.Text = cIni.IniRead(sINI, "Adangal", "RowHeight", 24)
        ' The else branch below overrides this with True when no preference row exists.
        Me.chkOnline.Checked = blnOnlineRecs

        sSQL = "Select * from Tbl_Pref Where PIDx  = 1"
        dr = cDB.GetRowValueAt(sSQL, CN)
        If Not dr Is Nothing Then
            ' The Boolean columns are assigned straight to Checked, so each must hold a value that
            ' converts to Boolean.
            Me.txtNos.Text = cGen.TrimQ(dr("Adangal_Nos"), False, True)
            Me.txtLast.Text = cGen.TrimQ(dr("Last_SFNo"), False, True)
            Me.chkAll.Checked = dr("SingleAdangal")
            Me.chkPunchai.Checked = dr("RI_Rem_Punchai")
            Me.chkNanchai.Checked = dr("RI_Rem_Nanchai")
            Me.chkPorom.Checked = dr("RI_Rem_Porom")
            Me.chkCrop.Checked = dr("Porom_Crops")
            Me.chkStruct.Checked = dr("Porom_Struct")
            Me.chkNames.Checked = dr("Porom_Names")
            Me.chkSrcReset.Checked = dr("ResetSrc")

            Me.txtNNos.Text = cGen.TrimQ(dr("N_Adangal_Nos"), False, True)
            Me.txtNLast.Text = cGen.TrimQ(dr("N_Last_SFNo"), False, True)
            ' Val keeps only the leading number before CInt, so text such as "12abc" gives 12.
            Me.txtBMA.Value = CInt(Val(dr("BMA_From")))
            Me.txtBMP.Value = CInt(Val(dr("BMP_From")))
            Me.chkExec.Checked = dr("BMA_Seq")
            Me.chkSource.Checked = dr("Print_Source")
            ' This selects the month combo item whose Monthh value matches FromMon.
            Me.cboMonthh.SelectedValue = Val(dr("FromMon"))

            Me.chkClassTitle.Checked = dr("Class_Title")
            Me.chkPageBreak.Checked = dr("Group_Break")
            Me.txtPages.Value = CInt(Val(dr("Group_Pages")))
            Me.txtBlank.Value = CInt(Val(dr("Blank_Pages_After")))
            Me.chkTot.Checked = dr("Page_Tot")
            Me.txtFine.Value = CInt(Val(dr("FineAmt")))
        Else
            ' Without a preference row, the form starts at month 7, a fine of 10 and 5 blank
            ' pages. chkNames, chkSource, chkTot and txtPages are not set here and keep their
            ' designer values.
            Me.txtNos.Value = 1
            Me.txtLast.Value = 300

            Me.txtNNos.Value = 1
            Me.txtNLast.Value = 300

            Me.chkAll.Checked = False
            Me.chkPunchai.Checked = True
            Me.chkNanchai.Checked = True
            Me.chkPorom.Checked = True
            Me.chkCrop.Checked = True
            Me.chkStruct.Checked = True

            Me.txtBMA.Value = 1
            Me.txtBMP.Value = 1
            Me.chkOnline.Checked = True
            Me.chkExec.Checked = False
            Me.cboMonthh.SelectedValue = 7
            Me.chkClassTitle.Checked = False
            Me.chkPageBreak.Checked = False
            Me.chkSrcReset.Checked = False
            Me.txtFine.Value = 10
            Me.txtBlank.Value = 5

        End If
        dr = Nothing

        Call Setts()
        Call LoadMonths()
        Call LoadLands()
        Call LoadUser()
    End Sub

    Private Sub LoadUser()
        Dim sDBPath As String = cGen.AppPath & "Data\" & "admin.mdb"
        Dim oFOp As New lanbeTra.clsFileOP

        ' With no user profile, the method returns before the connection string is changed.
        If Not IsUserProfile_Available() Then Exit Sub

        Call DefUserConnectionString()

        ' The tag holds the ID of the Tbl_User row read below.
        Me.txtUserID.Tag = "1"
        Dim dr As DataRow = Nothing

        dr = cDB.GetRowValueAt("Select * from Tbl_User where ID = 1", CN)
        If Not dr Is Nothing Then
            With Me
                .txtUserID.Text = cGen.TrimQ(dr("UserID"), False, True)
                .txtUserName.Text = cGen.TrimQ(dr("UserName"), False, True)
                .txtPassword.Text = cGen.TrimQ(dr("UserPass"), False, True)
                ' The confirm box gets the stored password, so an unchanged password still
                ' matches.
                .txtConfirmPassword.Text = .txtPassword.Text
            End With
        End If

        dr = Nothing

        Call DefConnectionString()

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        MoveRow(True)
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        MoveRow(False)
    End Sub

    Private Sub MoveRow(ByVal moveUp As Boolean)
        With Me.grdRec
            Dim row As GridViewRowInfo = .CurrentRow
            If row Is Nothing Then
                Return
            End If

            ' At the first row moving up, newIndex is -1, and at the last row moving down,
            ' newIndex is RowCount, so both are ignored. Otherwise the adjacent row and the
            ' current row swap, and the selection follows to newIndex.
            Dim newIndex As Integer = If(moveUp, row.Index - 1, row.Index + 1)
            If newIndex >= 0 AndAlso newIndex < .RowCount Then
                .Rows.Move(newIndex, row.Index)
                .CurrentRow = .Rows(newIndex)
            End If
        End With
    End Sub

    Private Sub LoadLands()
        Dim sSQL As String = "Select LTName, LIdx from Tbl_LType Where LIdx between 1 and 3 Order by SeqNo ", dt As DataTable = Nothing

        dt = cDB.FillData(sSQL, CN, True)

        With Me.grdRec
            ' Each AddNew appends a row, and Rows(r) assumes the grid was empty before this loop.
            For r As Integer = 0 To dt.Rows.Count - 1
                .Rows.AddNew()

                .Rows(r).Cells(0).Value = cGen.TrimQ(dt.Rows(r)("LTName"), False, True)
                .Rows(r).Cells(1).Value = cGen.TrimQ(dt.Rows(r)("LIdx"), False, True)
            Next
        End With
    End Sub

    Private oDiamondFont As Font = Nothing

    Private Function DiamondFont() As Font
        ' The font is created on the first call and reused for every later cell on this form.
        If oDiamondFont Is Nothing Then oDiamondFont = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Return oDiamondFont
    End Function

    Private Sub grdRec_CellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdRec.CellFormatting
        e.CellElement.Font = DiamondFont()
    End Sub

    Private Sub grdRec_ViewCellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdRec.ViewCellFormatting

        ' CellFormatting reaches only data cells, so header, group, browse and filter elements get
        ' the same font here.
        If TypeOf e.CellElement Is GridHeaderCellElement Or TypeOf e.CellElement Is GridGroupContentCellElement Or TypeOf e.CellElement Is GridGroupExpanderCellElement Or TypeOf e.CellElement Is GridBrowseCellElement Or TypeOf e.CellElement Is GridColumnGroupCellElement Or TypeOf e.CellElement Is GridFilterComboBoxCellElement Then
            e.CellElement.Font = DiamondFont()
        End If
    End Sub

    Private Sub LoadMonths()
        Dim sSQL As String = "Select TamMon, Crops from Tbl_Mon Where MIdx > 0 Order by MIdx ASC", dt As DataTable = Nothing

        dt = cDB.FillData(sSQL, CN, True)

        ' The month grid is sized to the query result. Setting Rows(0) as current below requires
        ' at least one month row.
        Me.grdMonth.RowCount = dt.Rows.Count

        With Me.grdMonth
            Dim r As Integer
            For r = 0 To dt.Rows.Count - 1
                .Rows(r).Cells(0).Value = cGen.TrimQ(dt.Rows(r)("TamMon"), False, True)
                .Rows(r).Cells(1).Value = cGen.TrimQ(dt.Rows(r)("Crops"), False, True)
            Next
            .CurrentRow = .Rows(0)
        End With

        dt.Clear()
        ' This query returns crops with Class_ID 2 that are not standard crops. Column 0 of grdDet
        ' is not filled by this loop.
        sSQL = "Select CropName, CropId from Tbl_Crop Where Class_ID = 2 and Std_Crops = False Order by CropOrd ASC "

        dt = cDB.FillData(sSQL, CN, True)

        For i As Integer = 0 To dt.Rows.Count - 1
            With Me.grdDet
                .Rows.AddNew()
                .Rows(i).Cells(1).Value = cGen.TrimQ(dt.Rows(i)("CropName"), False, True)
                .Rows(i).Cells(2).Value = cGen.TrimQ(dt.Rows(i)("CropId"), False, True)
            End With
        Next
        Call SetSelection()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Function SaveValidate() As Boolean
        Dim oFOp As New lanbeTra.clsFileOP

        ' When SelectedExceeds(True) is true, the accounts page is brought forward instead of
        ' saving.
        If SelectedExceeds(True) Then
            Me.pgAccts1.Select()
            Me.pgAccts1.Focus()
            SaveValidate = False
            Exit Function
        End If

        ' The backup folder must be non-empty and must exist. Both failure paths exit with the
        ' default False.
        If Trim(Me.txtLoc.Text) <> "" Then
            If oFOp.FolderIsExists(Me.txtLoc.Text) = False Then
                Msg("Backup Location not Found !" & vbNewLine & "Please try selecting another location", False, "", True)
                Me.pgBackup.Select()
                Me.pgBackup.Focus()
                Me.txtLoc.Focus()
                Exit Function
            End If
        Else
            MsgBox("Select Location for Backup !", vbExclamation, cGen.AppName)
            Me.pgBackup.Select()
            Me.pgBackup.Focus()
            Me.txtLoc.Focus()
            Exit Function
        End If

        SaveValidate = True
    End Function

    Private Sub SaveCropMonths()
        Dim sSQL As String = "", fMnt As Integer = 0, eMnt As Integer, Yr As Integer, mIdx As Integer

        fMnt = CInt(Val(Me.cboMonthh.SelectedValue))
        ' With fMnt 7, months 7 to 12 get MIdx 1 to 6 in year Yr, and months 1 to 6 get MIdx 7 to
        ' 12 in year Yr + 1. With fMnt 1, eMnt is 0, so the second loop is skipped and all twelve
        ' months share Yr.
        eMnt = fMnt - 1
        mIdx = 1

        Yr = Fasli + 590

        For i As Integer = fMnt To 12
            sSQL = "Update Tbl_Mon Set MIdx = " & mIdx & ", Yr = " & Yr & " Where Monthh = " & i
            ' The first failed update stops the renumbering, and the months already updated keep
            ' their new values.
            If cDB.ExecuteQuery(sSQL, CN) = False Then Exit Sub
            mIdx = mIdx + 1
        Next

        Yr = Yr + 1
        ' This loop numbers the months that wrap past 12, continuing mIdx from where the first
        ' loop stopped.
        For i As Integer = 1 To eMnt
            sSQL = "Update Tbl_Mon Set MIdx = " & mIdx & ", Yr = " & Yr & " Where Monthh = " & i
            If cDB.ExecuteQuery(sSQL, CN) = False Then Exit Sub
            mIdx = mIdx + 1

        Next
    End Sub

End Class
