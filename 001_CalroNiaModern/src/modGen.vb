' Shared helpers and startup logic for a village land-record program: loading and clearing grids
' from three grid libraries, an on-screen keyboard round trip for text boxes and grid cells, a
' custom message box, and database connection and upgrade. DBConnect sets the startup order: it
' builds the connection string from the config template, checks for an active village row, and
' registers an ODBC user DSN. It then runs InitPref, a new-Fasli step if that year's table is
' missing, Rel_Sett, InitSett, the preference file step, RunPref_Def and query creation. The
' public fields below are shared state that this module reads and other code sets, and Option
' Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports DevComponents.DotNetBar

Imports lanbeTra

Partial Module modGen


    ''' <summary>
    ''' Both hold instances of the same view form; CloseAllForms closes frmAReg only when frmBMem is
    ''' set, and then clears only frmBMem.
    ''' </summary>
    Public frmBMem As frmAdangalView
    Public frmAReg As frmAdangalView

    ''' <summary>
    ''' Substituted as the second placeholder of the "MyConn" template by DefConnectionString;
    ''' dbUserPWD plays the same part for the admin database.
    ''' </summary>
    Public dbPWD As String

    Public dbUserPWD As String

    ''' <summary>
    ''' DBConnect compares the numeric value of this text with Tbl_Vill.VillCode, while RunPref_Def
    ''' uses the text as given, with apostrophes doubled.
    ''' </summary>
    Public VillCode As String
    Public District As String
    ''' <summary>
    ''' RunPref_Def writes Val of this text into Tbl_Vill.AllRec, so "1" stores 1 and a non-numeric
    ''' value stores 0.
    ''' </summary>
    Public FullVer As String

    Public Taluk As String

    ''' <summary>
    ''' True opens the village form in LoadConfig as an editor; False opens it as a read-only
    ''' picker.
    ''' </summary>
    Public blnConfig As Boolean

    Public PrefCode As String

    ''' <summary>
    ''' Fills a RadGridView from a query. strColNames gives header texts by column position, and
    ''' columns whose names start with "hidden" are hidden. blnFit shares the grid width equally,
    ''' otherwise columns are best-fitted. A named column can then be given a fixed width, and any
    ''' error is shown through Msg.
    ''' </summary>
    Public Sub LoadDet(gRd As Telerik.WinControls.UI.RadGridView,
                        strSQL As String, strColNames As String, strFitColName As String _
                        , iFitColWidth As Single, Optional blnFit As Boolean = False _
                        , Optional blnAutoColFill As Boolean = True)
        ' Headers go to columns by position, so the list should name the leading columns in query
        ' order; the loop walks only as many columns as the list has entries.
        Dim arrCol() As String = strColNames.Split(",")
        Try
            Dim dtRead As DataTable = Nothing

            dtRead = cDB.FillData(strSQL, CN, True)

            ' Dropping the old source and columns first lets the new table generate its own
            ' columns instead of mixing with the previous query's.
            gRd.DataSource = Nothing
            gRd.Columns.Clear()

            gRd.DataSource = dtRead
            gRd.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill

            ' Width is shared over every list entry, hidden ones included: with "No,Name,Area" on
            ' a 300-pixel grid, each fitted column gets 100.
            Dim iLen As Double = gRd.Width / arrCol.Length
            For iCI As Integer = 0 To arrCol.Length - 1
                ' Hidden columns keep their data in the table, but they get no header text and no
                ' width.
                If Left(gRd.Columns(iCI).Name.Trim.ToString.ToLower, 6) = "hidden" Then
                    gRd.Columns(iCI).IsVisible = False
                Else
                    gRd.Columns(iCI).HeaderText = arrCol(iCI)
                    If blnFit Then
                        gRd.Columns(iCI).Width = iLen
                    End If
                End If
            Next

            ' Best fit runs only when equal widths were not requested, so it never undoes the
            ' widths set in the loop above.
            If blnFit = False Then
                gRd.BestFitColumns()
            End If

            ' This runs after BestFitColumns so the named column keeps iFitColWidth instead of
            ' being resized by best fit; the first name match wins.
            If iFitColWidth > 0 Then
                If strFitColName <> "" Then
                    For iCI As Integer = 0 To gRd.Columns.Count - 1
                        If gRd.Columns(iCI).Name.Trim.ToLower.ToString = strFitColName.Trim.ToLower.ToString Then
                            ' The name comparison ignores case and spaces, and the width is set
                            ' on the matched column.
                            gRd.Columns(iCI).Width = iFitColWidth
                            Exit For
                        End If
                    Next
                End If
            End If

            gRd.Refresh()

        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        End Try
    End Sub


    ''' <summary>
    ''' On Error Resume Next lets the remaining Close calls run even if one form fails to close.
    ''' </summary>
    Private Sub CloseAllForms()

        On Error Resume Next

        frmAdangalView.Close()
        frm1A.Close()
        frm10Part2.Close()
        frmThandal.Close()
        frmAdvDBConfig.Close()

        If frmBMem IsNot Nothing Then
            frmBMem.Close()
            If frmAReg IsNot Nothing Then frmAReg.Close()
        End If

        ' frmAReg keeps its reference after being closed; only frmBMem is reset.
        frmBMem = Nothing


    End Sub


    ''' <summary>
    ''' Closes the open screens, then shows frmConfig modally as an editor or a picker according to
    ''' blnConfig, and returns only after the dialog ends.
    ''' </summary>
    Public Sub LoadConfig()

        StatusMsg("Loading Villages ...")

        CloseAllForms()

        ' Lets the closed forms and the status text repaint before the modal dialog takes over the
        ' message loop.
        DoEvents()

        If blnConfig Then
            frmConfig.lblTitle.Text = "Pls type Village ,Taluk, District Spelling as in TamilNilam Web Page"
        End If
        frmConfig.btnSave.Visible = blnConfig
        frmConfig.btnExit.Visible = blnConfig
        frmConfig.grdDet.ReadOnly = Not (blnConfig)

        ' The Fasli box is disabled in both modes.
        frmConfig.txtFasli.Enabled = False
        frmConfig.grdDet.AllowAddNewRow = blnConfig
        frmConfig.grdDet.AllowEditRow = blnConfig

        If Not blnConfig Then
            StatusMsg("Select Village to Proceed !")
            frmConfig.Text = "Select Village to Proceed !"
            ' A picker selects whole village rows, while the editor uses cell selection so single
            ' cells can be typed into.
            frmConfig.grdDet.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Else
            StatusMsg("Configuring Villages ")
            frmConfig.grdDet.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.CellSelect
        End If

        ' In picker mode the dialog has no minimize button and no taskbar entry.
        frmConfig.MinimizeBox = blnConfig
        frmConfig.ShowInTaskbar = blnConfig
        frmConfig.ShowDialog()
        ' Under Mono a modal dialog that ends by hiding itself leaves the main window and its screens disabled.
        FrmMain.Enabled = True
        For Each frm As Form In FrmMain.MdiChildren : frm.Enabled = True : Next
        StatusMsg("")
    End Sub

    ''' <summary>
    ''' Detaches the data source, removes all rows and leaves iRows blank rows, 1 by default; this
    ''' overload has no error trap, so failures reach the caller.
    ''' </summary>
    Sub ClearGrid(grdObj As DevComponents.DotNetBar.Controls.DataGridViewX, Optional iRows As Integer = 1)
        With grdObj
            .DataSource = Nothing
            .Rows.Clear()
            .RowCount = iRows
        End With
    End Sub

    ''' <summary>
    ''' A failing step, such as setting RowCount on a grid that rejects it, is skipped and the next
    ''' one runs.
    ''' </summary>
    Sub ClearGrid(grdObj As DataGridView, Optional iRows As Integer = 1)
        On Error Resume Next
        With grdObj
            .DataSource = Nothing
            .Rows.Clear()
            .RowCount = iRows
        End With
    End Sub

    Sub ClearGrid(grdObj As Telerik.WinControls.UI.RadGridView, Optional iRows As Integer = 1)
        On Error Resume Next
        With grdObj
            .DataSource = Nothing
            .Rows.Clear()
            .RowCount = iRows
            ' Both loops run backwards and stop at index 1, so the first summary row in each area
            ' stays; with 3 top rows, indices 2 and then 1 are removed.
            For iRI As Integer = .SummaryRowsTop.Count - 1 To 1 Step -1
                .SummaryRowsTop.RemoveAt(iRI)
            Next
            For iRI As Integer = .SummaryRowsBottom.Count - 1 To 1 Step -1
                .SummaryRowsBottom.RemoveAt(iRI)
            Next
            ' Row 0 is made current only when a row remains, for example when iRows is 0 there is
            ' none.
            If .Rows.Count > 0 Then
                .Rows(0).IsCurrent = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the index of the first row whose cell in column iColNum is blank, or Val 0 when
    ''' integerCol is set. If no row matches, the loop variable ends one past the last index: rows 0
    ''' and 1 filled and row 2 blank gives 2, while three filled rows gives 3.
    ''' </summary>
    Public Function GetAvailableRow(grdDt As DevComponents.DotNetBar.Controls.DataGridViewX, iColNum As Integer, Optional integerCol As Boolean = False) As Integer
        Dim iRowNum As Integer = 0
        Dim I As Integer = 0

        With grdDt
            For I = 0 To grdDt.Rows.Count - 1

                If integerCol Then
                    If Val(cGen.TrimQ(.Item(iColNum, I).Value, False, True)) = 0 Then Exit For
                Else
                    If cGen.TrimQ(.Item(iColNum, I).Value, False, True) = "" Then Exit For
                End If

            Next
            iRowNum = I
        End With
        Return iRowNum
    End Function

    ''' <summary>
    ''' Opens frmKeyboard modally with the control's text and the caret at its end. Unless the user
    ''' cancels, the edited text is copied back, but only into a box that is not read-only. Focus
    ''' then returns to the box.
    ''' </summary>
    Sub GetKeyValue(ByRef cTrl As DevComponents.DotNetBar.Controls.TextBoxX)
        With frmKeyboard
            .txtTName.Text = cTrl.Text
            .txtTName.SelectionStart = Len(cTrl.Text)
            .ShowDialog()

            If .DialogResult <> DialogResult.Cancel Then
                If Not cTrl.ReadOnly Then
                    cTrl.Text = .txtTName.Text

                End If
            End If

            If cTrl.Enabled Then
                cTrl.Focus()
            End If
            ' Disposing the default instance means the next use of frmKeyboard gets a fresh form
            ' with no leftover text.
            .Dispose()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Item takes the column first, so iCol and iRow are passed in that order; this overload writes
    ''' back even to read-only cells.
    ''' </summary>
    Sub GetKeyValue(ByRef cTrl As DevComponents.DotNetBar.Controls.DataGridViewX, iRow As Integer, iCol As Integer)
        With frmKeyboard
            .txtTName.Text = cGen.TrimQ(cTrl.Item(iCol, iRow).Value, False, True)
            .txtTName.SelectionStart = Len(cGen.TrimQ(cTrl.Item(iCol, iRow).Value, False, True))
            .ShowDialog()

            If .DialogResult <> DialogResult.Cancel Then
                cTrl.Item(iCol, iRow).Value = .txtTName.Text
            End If

            If cTrl.Enabled Then
                cTrl.Focus()
            End If
            .Dispose()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' A negative row index, such as when no row is current, returns before the keyboard opens.
    ''' </summary>
    Sub GetKeyValue(ByRef cTrl As Telerik.WinControls.UI.RadGridView, iRow As Integer, iCol As Integer)
        If iRow < 0 Then
            Exit Sub
        End If
        With frmKeyboard
            .txtTName.Text = cTrl.Rows(iRow).Cells(iCol).Value
            .txtTName.SelectionStart = Len(cGen.TrimQ(cTrl.Rows(iRow).Cells(iCol).Value, False, True))
            .ShowDialog()

            If .DialogResult <> DialogResult.Cancel Then
                cTrl.Rows(iRow).Cells(iCol).Value = .txtTName.Text
            End If

            If cTrl.Enabled Then
                ' Selecting the edited cell before focusing keeps the user's place in the grid.
                cTrl.Rows(iRow).Cells(iCol).IsSelected = True
                cTrl.Focus()
            End If
            .Dispose()
            .Close()
        End With
    End Sub


    ''' <summary>
    ''' Shows FrmMsgbox with the given text and the buttons for mButtons, and returns the
    ''' DialogResult the form set. Values other than the four handled cases keep the form's designed
    ''' layout, and Using disposes the form after it closes.
    ''' </summary>
    Function TamilMsg(strTamilMsg As String, mButtons As MessageBoxButtons, Optional strTitle As String = "") As DialogResult
        Using frmInput As New FrmMsgbox
        With frmInput
            .Msg.Text = strTamilMsg
            Select Case mButtons
                Case MessageBoxButtons.OK
                    ' For OK, cmdYes becomes the only button, takes the caption shown, and moves
                    ' to where Cancel sits.
                    .cmdYes.Text = "rhp"
                    .cmdCancel.Visible = False
                    .cmdNo.Visible = False
                    .cmdYes.Visible = True
                    .cmdYes.Left = .cmdCancel.Left
                Case MessageBoxButtons.OKCancel
                    .cmdYes.Text = "rhp"
                    .cmdCancel.Visible = True
                    .cmdNo.Visible = False
                    .cmdYes.Visible = True
                    ' For OKCancel, cmdYes moves to cmdNo's place, beside the visible Cancel.
                    .cmdYes.Left = .cmdNo.Left
                Case MessageBoxButtons.YesNo
                    .cmdCancel.Visible = False
                    .cmdNo.Visible = True
                    .cmdYes.Visible = True
                Case MessageBoxButtons.YesNoCancel
                    .cmdCancel.Visible = True
                    .cmdNo.Visible = True
                    .cmdYes.Visible = True
            End Select
            .ShowDialog()
            Return .DialogResult
        End With
        End Using

    End Function

    ''' <summary>
    ''' The "MyConn" template must carry {0} for the database file and {1} for the password, because
    ''' String.Format fills them in that order.
    ''' </summary>
    Public Sub DefConnectionString()

        Dim sConn As String = ""

        sConn = System.Configuration.ConfigurationManager.ConnectionStrings("MyConn").ToString
        sConn = String.Format(sConn, dbFile, dbPWD)
        cDB.ConnectionString = sConn
    End Sub

    Public Sub DefUserConnectionString()

        Dim sConn As String = ""
        ' The admin database path is fixed to admin.mdb in the Data folder under the application
        ' path.
        Dim f As String = cGen.AppPath & "Data\admin.mdb"

        sConn = System.Configuration.ConfigurationManager.ConnectionStrings("MyConn_Admin").ToString

        sConn = String.Format(sConn, f, dbUserPWD)
        cDB.ConnectionString = sConn
    End Sub


    ''' <summary>
    ''' Returns True only after every step has finished; a missing database, a village mismatch or
    ''' an exception leaves the default False.
    ''' </summary>
    Public Function DBConnect() As Boolean

        If Not IsDB_Found() Then Exit Function
        DefConnectionString()
        Try
            ' Val strips the code before quoting, so "0045" is compared as '45'.
            If Not cDB.RecFound("Select * from Tbl_Vill Where VillCode = '" _
                                & Val(VillCode) & "' and Active = TRUE ", CN) Then
                MsgErr("Village Mismatch !" & vbCrLf & "Database Configuration Failed !", "")
                Exit Function
            End If

            DoEvents()

            ' The DSN name is the application name with space characters removed.
            Dim DSNName As String = Text.RegularExpressions.Regex.Replace(cGen.AppName, "[ ]", "")
            cDB.RegDSN(lanbeTra.clsDB.DSN_Action.ODBC_USER_DSN, DSNName, dbFile, "", My.Application.Info.Description.Trim, "Microsoft Access Driver (*.mdb)")

            ' InitPref runs on every connect, before the check for the year's table.
            InitPref()

            ' The year table name is "Tbl_" followed by Fasli, so Fasli "1433" checks for
            ' Tbl_1433.
            If Not cDB.TableExists(CN, "Tbl_" & Fasli) Then
                RunPref_NewFasli()
            End If

            Rel_Sett()
            InitSett()

            RunPref_File("", False)

            RunPref_Def()

            Create_Queries()

            Return True
        Catch ex As Exception
            MsgErr("DB_Connect" & vbCrLf & ex.Message, "")
        End Try

    End Function

    ''' <summary>
    ''' Upgrades the schema and fills defaults on every connect. Each ALTER adds a column, and the
    ''' UPDATEs that follow touch only rows where the value is still NULL or 0, so repeated runs
    ''' leave earlier values alone. It also derives two date strings from Fasli for Tbl_Vill.
    ''' </summary>
    Private Sub InitPref()

        Const patchGenDate As String = "24/06/"
        Const patchFromDate As String = "24/06/"

        Dim strSql As String = ""
        Dim sFromDt As String = ""
        Dim sToDate As String = ""

        ' With Fasli 1433, sFromDt is "2023" and sToDate is "24/06/2023", then sFromDt becomes
        ' "24/06/2024"; a non-numeric Fasli gives Val 0 and the year 590.
        sFromDt = CStr(Val(Fasli) + 590)
        sToDate = patchGenDate & sFromDt
        sFromDt = patchFromDate & CStr(CDbl(sFromDt) + 1)

        'Step1: OnlineDatebaseN creation
        If Not cDB.TableExists(CN, "OnlineDataN") Then
            ' SELECT INTO with this filter creates the table with OnlineData's columns, copying
            ' only rows whose E_SFNo is '999X'.
            strSql = "SELECT * into OnlineDataN from OnlineData Where E_SFNo = '999X' "
            cDB.UpdateDB(strSql, CN, True)
        End If

        'Step2: OnlineChittaN
        If Not cDB.TableExists(CN, "OnlineChittaN") Then
            strSql = "SELECT * into OnlineChittaN from OnlineChitta Where C_PattaNo = '999X' "
            cDB.UpdateDB(strSql, CN, True)
        End If


        strSql = "Alter Table Tbl_Adangal_CropNew Alter Column SF_No Text(30)"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_NewCert Add Column L_Type Byte"
        cDB.UpdateDB(strSql, CN, True)

        ' Fills the new column for rows added before it existed.
        cDB.UpdateDB("Update Tbl_NewCert Set L_Type = 0 Where L_Type IS NULL", CN, True)

        'end of step1

        strSql = "Alter Table OnlineData Add Column E_SeqNo Integer"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table OnlineChitta Add Column C_SeqNo Integer"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table OnlineDataN Add Column E_SeqNo Integer"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table OnlineChittaN Add Column C_SeqNo Integer"
        cDB.UpdateDB(strSql, CN, True)

        cDB.UpdateDB("Update OnlineData Set E_SeqNo = 0 Where E_SeqNo IS NULL", CN, True)
        cDB.UpdateDB("Update OnlineChitta Set C_SeqNo = 0 Where C_SeqNo IS NULL", CN, True)

        'end of Step2

        cDB.UpdateDB("Alter Table OnlineChitta Add column IDX AutoIncrement", CN, True)
        'Step3 Latest Sequencing the IDX field pcs 1st numbered as 1
        Dim drV As DataRow = Nothing
        Dim sVal As Integer = 0

        ' The row with the lowest IDX sets the offset for the renumbering below.
        strSql = "Select Top 1 * from OnlineData Order by IDX ASC"  'Find the 1st value
        drV = cDB.GetRowValueAt(strSql, CN)

        If drV IsNot Nothing Then
            ' sVal is one less than the lowest IDX, so renumbering starts at 1. With a first IDX
            ' of 101, sVal is 100 and IDX 105 gets E_SeqNo 5. When the first IDX is 1, sVal is 0
            ' and E_SeqNo takes IDX as it is.
            sVal = Val(drV("IDX")) - 1
            ' A lowest IDX of 0 or less makes sVal negative, and the renumbering is skipped; only
            ' rows whose E_SeqNo is still 0 are renumbered.
            If sVal >= 0 Then
                strSql = "Update OnlineData set E_SeqNo = IDX - " & sVal & " where E_SeqNo = 0"
                cDB.UpdateDB(strSql, CN, True)
            End If
        End If
        drV = Nothing

        'End of Step3

        cDB.UpdateDB("Update OnlineChitta Set C_SeqNo = IDX Where C_SeqNo = 0", CN, True)

        strSql = "Alter Table Tbl_Vill add column AReg_Updated_On DateTime, Chitta_Updated_On DateTime"

        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Vill add column Adangal_Updated_On DateTime"

        cDB.UpdateDB(strSql, CN, True)

        ' All three update dates are filled with the same sToDate, and only where they are still
        ' NULL.
        strSql = "Update Tbl_Vill Set AReg_Updated_On = " & cGen.TrimD(sToDate, False, False) & " Where AReg_Updated_On IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Vill Set Chitta_Updated_On = " & cGen.TrimD(sToDate, False, False) & " Where Chitta_Updated_On IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Vill Set Adangal_Updated_On = " & cGen.TrimD(sToDate, False, False) & " Where Adangal_Updated_On IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Adangal Add Column Manual_Entry BIT NOT NULL 0"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Adangal Add Column Name_Uni BIT NOT NULL 1"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_AdangalNew Add Column Name_Uni BIT NOT NULL 1"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_AdangalNew Add Column Manual_Entry BIT NOT NULL 0"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Patta Add Column Manual_Entry BIT NOT NULL 0"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_PattaNew Add Column Manual_Entry BIT NOT NULL 0"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_PattaNames Add Column Manual_Entry BIT NOT NULL 0"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Patta Add Column AadhaarNo text(12)"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_PattaNew Add Column AadhaarNo text(12)"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_PattaNames Add Column AadhaarNo text(12)"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_PattaNames Add Column Mobiles Text(55) "
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Patta Add Column Mobiles Text(55) "
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_PattaNew Add Column Mobiles Text(55) "
        cDB.UpdateDB(strSql, CN, True)

        ' Copies the old Mobile values into Mobiles and then drops Mobile, so later connects skip
        ' this block.
        If cDB.FieldExists(CN, "Tbl_Patta", "Mobile") Then
            strSql = "Update Tbl_Patta Set Mobiles = Mobile "
            cDB.UpdateDB(strSql, CN, True)

            cDB.UpdateDB("Alter Table Tbl_Patta Drop Column Mobile", CN, True)
        End If

        If cDB.FieldExists(CN, "Tbl_PattaNew", "Mobile") Then
            strSql = "Update Tbl_PattaNew Set Mobiles = Mobile "
            cDB.UpdateDB(strSql, CN, True)

            cDB.UpdateDB("Alter Table Tbl_PattaNew Drop Column Mobile", CN, True)
        End If

        ' This UPDATE has no Where clause, so every Tbl_Vill row gets the application version and
        ' the Fasli dates: LicenseFrom gets sToDate, for example 24/06/2023, and LicenseTo gets
        ' sFromDt, for example 24/06/2024.
        strSql = "Update Tbl_Vill Set PrefCode = '" & cGen.AppVer & "', LicenseFrom = " & cGen.TrimD(sToDate, False, False) _
            & ", LicenseTo = " & cGen.TrimD(sFromDt, False, False)
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Vill Add Column PrefCode Text(15)"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Pref Add Column From_July YesNo"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Pref Add Column Blank_Pages_After Byte"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Pref Add Column Last_BillNo Integer"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Thandal_Det Add Column BookNo Byte"
        cDB.UpdateDB(strSql, CN, True)

        cDB.UpdateDB("Alter Table Tbl_Thandal_Det Add Column Seq_No AutoIncrement", CN, True)
        cDB.UpdateDB("Alter Table Tbl_Thandal_Det Add Column BillCode Text(5)", CN, True)

        strSql = "Alter Table Tbl_Vill Add Column OnlineRec Byte"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Alter Table Tbl_Pref Add Column ResetSrc YesNo"
        cDB.UpdateDB(strSql, CN, True)


        strSql = "Update Tbl_Vill Set OnlineRec = 1 Where OnlineRec IS NULL "

        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Pref Set From_July = TRUE Where From_July IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        ' A missing or zero start month becomes 7, with From_July set with it.
        strSql = "Update Tbl_Pref Set FromMon = 7, From_July = TRUE Where (FromMon IS NULL) OR (FromMon = 0) "
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Pref Set Blank_Pages_After = 0 Where Blank_Pages_After IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        cDB.UpdateDB("Update Tbl_Thandal_Det set BookNo = 1 where BookNo IS NULL", CN, True)

        cDB.UpdateDB("Update Tbl_Pref Set Last_BillNo = 0 Where Last_BillNo IS NULL", CN, True)

        ' When the stored last bill number is 0, it is seeded from the latest receipt, ordered by
        ' book, T_No, date and then receipt number, all descending.
        strSql = "Select Last_BillNo from tbl_pref where PIDX = 1"
        Dim sLastBillNo As String = ""
        Dim iLastBillNo As Integer = CInt(cDB.GetValueAt(CN, strSql, ""))
        If iLastBillNo = 0 Then
            strSql = "Select Distinct * from (Select Top 1 Recp_No from tbl_thandal_det order by BookNo DESC, T_No DESC" _
                   & ", Recp_Date DESC, Recp_No DESC)"
            If cDB.RecFound(strSql, CN) Then
                ' The receipt number is text; the digits kept by cGen.OnlyInteger are turned into
                ' a number with Val.
                sLastBillNo = cGen.TrimQ(cDB.GetValueAt(CN, strSql, ""), False, True)
                iLastBillNo = Val(cGen.OnlyInteger(sLastBillNo))
                If iLastBillNo > 0 Then
                    ' The Where Last_BillNo = 0 clause means a number already stored is never
                    ' overwritten.
                    cDB.UpdateDB("Update Tbl_Pref Set Last_BillNo = " & iLastBillNo & " Where Last_BillNo = 0", CN, True)
                End If
            End If
        End If

        strSql = "Update Tbl_Pref Set ResetSrc = 0 Where ResetSrc IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Adangal SET Name_Uni = 1 where Name_Uni IS NULL"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_AdangalNew SET Name_Uni = 1 where Name_Uni IS NULL"
        cDB.UpdateDB(strSql, CN, True)


        cDB.UpdateDB("Alter Table Tbl_Vill Add Column AllRec Byte", CN, True)
        cDB.UpdateDB("Update Tbl_Vill Set AllRec = 0 Where AllRec IS NULL", CN, True)

        ' In Access, Null & '' gives '', so this catches both empty and NULL SrcOrd and sets it to
        ' the row's Source_Id.
        cDB.UpdateDB("Update Tbl_Source set SrcOrd = Source_Id Where SrcOrd & '' = '' OR SrcOrd IS NULL", CN, True)

        ' Runs after all schema and default steps above.
        SaveCropMonths()

    End Sub

    ''' <summary>
    ''' Normalises data on every connect. It stores the version flag, fills numeric patta numbers,
    ''' sets UOM for four-decimal extents, and clears patta and source fields for one land type.
    ''' </summary>
    Public Sub RunPref_Def()

        Dim strSql As String = ""
        ' Apostrophes in VillCode are doubled for SQL, and VillNo is matched by its numeric value.
        strSql = "Update Tbl_Vill Set AllRec = " & Val(FullVer) & " Where VillCode = '" & Replace(VillCode, "'", "''") & "' and VillNo = " & Val(VillNo)
        cDB.UpdateDB(strSql, CN, True)

        ' Access Val reads the leading digits, so a PattaNo of "12A" gives 12; only rows still at
        ' 0 change.
        strSql = "Update Tbl_PattaStatus Set Patta_No = Val(PattaNo) Where Patta_No = 0"
        cDB.ExecuteQuery(strSql, CN)

        strSql = "Update Tbl_PattaNames Set Patta_No = Val(PattaNo) Where Patta_No = 0"
        cDB.ExecuteQuery(strSql, CN)

        ' Rows still at 0 after the Val step take the numeric patta number from the matching
        ' Tbl_Patta row.
        strSql = "Update Tbl_Patta A Inner Join Tbl_PattaStatus B on A.PattaNo = B.PattaNo Set B.Patta_No = A.Patta_No Where B.Patta_No = 0 "
        cDB.ExecuteQuery(strSql, CN)

        strSql = "Update Tbl_Patta A Inner Join Tbl_PattaNames B on A.PattaNo = B.PattaNo Set B.Patta_No = A.Patta_No Where B.Patta_No = 0 "
        cDB.ExecuteQuery(strSql, CN)

        ' Ext is formatted to four decimals and its last digit tested: 1.2345 ends in 5 and gets
        ' UOM 1, while 1.2340 ends in 0 and is left as it is.
        strSql = "Update tbl_Adangal set UOM = 1 where Right(format(Ext,'0.0000'),1) > 0 "
        cDB.ExecuteQuery(strSql, CN)
        strSql = "Update tbl_AdangalNew set UOM = 1 where Right(format(Ext,'0.0000'),1) > 0 "
        cDB.ExecuteQuery(strSql, CN)

        ' Rows with G_No above 0 and LType 3 lose their patta number, source and Bogam.
        strSql = "Update tbl_Adangal set PattaNo = '', SrcID = 0, Bogam = 0 where G_No > 0 and LType = 3"
        cDB.ExecuteQuery(strSql, CN)
        strSql = "Update tbl_AdangalNew set PattaNo = '', SrcID = 0, Bogam = 0 where G_No > 0 and LType = 3"
        cDB.ExecuteQuery(strSql, CN)

    End Sub

    ''' <summary>
    ''' Seeds Tbl_Rel once, with the table Tbl_RS acting as the done marker, so later connects skip
    ''' the whole block.
    ''' </summary>
    Private Sub Rel_Sett()
        If Not cDB.TableExists(CN, "Tbl_RS") Then

            ' Deleting WIdx 18 before the insert keeps a rerun from adding it twice.
            cDB.UpdateDB("Delete From Tbl_Rel Where WIdx = 18", CN, True)

            cDB.UpdateDB("Insert into Tbl_Rel (WIdx, WName, Chitta, RelUni) Values(18, 'jha;', True, 'தாய்')", CN, True)

            cDB.UpdateDB("Update Tbl_Rel Set Chitta = True, RelUni = 'மனைவி' Where WIdx = 2", CN, True)
            cDB.UpdateDB("Update Tbl_Rel Set Chitta = True, RelUni = 'கணவர்' Where WIdx = 3", CN, True)
            cDB.UpdateDB("Update Tbl_Rel Set Chitta = True, RelUni = 'மகன்' Where WIdx = 4", CN, True)
            cDB.UpdateDB("Update Tbl_Rel Set Chitta = True, RelUni = 'மகள்' Where WIdx = 5", CN, True)

            cDB.UpdateDB("Update Tbl_Rel Set Chitta = True, RelUni = 'தந்தை' Where WIdx = 16", CN, True)
            cDB.UpdateDB("Update Tbl_Rel Set Chitta = True, RelUni = 'காப்பாளர்' Where WIdx = 17", CN, True)

            ' Created last, so the marker exists only after the inserts and updates above have
            ' been run.
            cDB.UpdateDB("Create Table Tbl_RS (RIdx Byte)", CN, True)
        End If
    End Sub

End Module
