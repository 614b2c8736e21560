' Holds the shared database connection, helper objects and village and year settings that every
' routine here reads, and groups database maintenance with form helpers. SaveCropMonths,
' StructRestore, Create_AdangalQuery and RunPref_OLD send SQL through cDB on CN, so CN, cDB and
' cGen must be set first. Fasli must be set before SaveCropMonths, and VillNo before
' Create_AdangalQuery. The form helpers share DoEvents, Msg and MousePointer, and GenError is the
' common error path behind CheckIfOpen. Option Compare Text makes every string comparison in the
' module case-insensitive, including the blank checks and the form-caption match.
Option Compare Text
Imports System.Data.OleDb
Imports Telerik.WinControls.UI
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports SD = System.Drawing
Imports Telerik.WinControls.UI.Export
Imports DevComponents
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv

Module modGen
    ''' <summary>
    ''' Single connection passed to every query in the module; nothing here opens or closes it.
    ''' </summary>
    Public CN As System.Data.Common.DbConnection
    Public cGen As lanbeTra.clsGen
    Public cDB As lanbeTra.clsDB
    ''' <summary>
    ''' Path that IsDB_Found tests for existence.
    ''' </summary>
    Public dbFile As String
    ''' <summary>
    ''' When above zero, Create_AdangalQuery writes this number as a literal into the filtered saved
    ''' queries, so they must be rebuilt after it changes.
    ''' </summary>
    Public VillNo As Integer
    ''' <summary>
    ''' Kept as a String but used in arithmetic: SaveCropMonths adds 590 to it to get the year
    ''' stored in Tbl_Mon.
    ''' </summary>
    Public Fasli As String
    ''' <summary>
    ''' Renumbers Tbl_Mon so MIdx runs 1 to 12 from the preferred starting month. With FromMon 7,
    ''' months 7 to 12 get MIdx 1 to 6 and year Fasli+590, and months 1 to 6 get MIdx 7 to 12 and
    ''' that year plus one.
    ''' </summary>
    Private Sub SaveCropMonths()
        Dim sQry, sMon As String
        ' Deleting first leaves exactly one row with MIdx 0 and Monthh 0 after the insert below,
        ' however often this runs.
        cDB.UpdateDB("Delete From Tbl_Mon Where Monthh = 0 or MIdx = 0", CN, True)

        sQry = "Insert into Tbl_Mon (MIdx,Monthh,Yr,Crops) Values(0,0," & (Fasli + 590) & ",'20,21,22,23,24,25,26,28')"
        cDB.UpdateDB(sQry, CN, True)

        Dim iFmon As Integer = Val(cDB.GetValueAt(CN, "Select * from tbl_pref where PIDX = 1", "FromMon"))
        ' A missing or non-positive preference falls back to month 7. Values are expected to stay
        ' within 1 to 12.
        If iFmon <= 0 Then iFmon = 7
        Dim iTemp As Integer = iFmon - 1
        Dim iIdx As Integer = 1
        Dim iYr As Integer = Fasli + 590
        For i As Integer = iFmon To 12
            sMon = "Update Tbl_Mon Set MIdx = " & iIdx & ", Yr = " & iYr & " Where Monthh = " & i
            ' A failed update stops the renumbering, so months already handled keep their new
            ' index and the rest keep their old one.
            If Not cDB.ExecuteQuery(sMon, CN) Then Exit Sub
            iIdx = iIdx + 1
        Next
        iYr = iYr + 1

        For i As Integer = 1 To iTemp
            sMon = "Update Tbl_Mon Set MIdx = " & iIdx & ", Yr = " & iYr & " Where Monthh = " & i
            If Not cDB.ExecuteQuery(sMon, CN) Then Exit Sub
            iIdx = iIdx + 1
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds Tbl_Struct_Det from the comma-separated WaterRes text of each Tbl_Adangal row. Each
    ''' entry's name is looked up in Tbl_Struct, and a trailing number becomes its extent.
    ''' </summary>
    Private Sub StructRestore()
        Dim sMemo As String
        ' Concatenating with '' turns Null into an empty string, so rows with a Null WaterRes are
        ' excluded along with blank ones.
        Dim sQry As String = "Select Distinct SF_No, WaterRes from Tbl_Adangal Where WaterRes & '' <> '' "
        Dim sSfN As String = ""
        Dim sWaterRes As String = ""
        Dim arrWW, arrPaths As String()
        Dim sPath As String = ""
        Dim sVal As String = ""
        Dim DTable1 As DataTable = Nothing

        DTable1 = cDB.FillData(sQry, CN, True)
        If DTable1.Rows.Count > 0 Then
            For i As Integer = 0 To DTable1.Rows.Count - 1
                sSfN = cGen.TrimQ(DTable1.Rows(i).Item("SF_No"), False, True)
                sWaterRes = cGen.TrimQ(DTable1.Rows(i).Item("WaterRes"), False, True)

                ' Existing detail rows for this SF_No are removed before reinsertion, so running
                ' this again does not duplicate them. Quotes are doubled to keep the SQL literal
                ' intact.
                sQry = "Delete from Tbl_Struct_Det Where Sf_N = '" & Replace(sSfN, "'", "''") & "'"
                If Not cDB.ExecuteQuery(sQry, CN) Then Exit Sub

                arrWW = Split(sWaterRes, ",")
                For i1 As Integer = 0 To arrWW.Length - 1

                    arrPaths = Split(Trim(arrWW(i1)), " ")
                    If arrPaths.Length > 0 Then
                        sPath = cGen.TrimQ(arrPaths(0), False, True)
                    Else
                        sPath = ""
                        sMemo = 0
                    End If
                    ' When the last space-separated token is numeric, the name is the entry minus
                    ' that token. "Open Well 3" gives "Open Well" with extent 3. With no numeric
                    ' tail only the first token is kept, so "Open Well" gives "Open" with extent
                    ' 0.
                    If arrPaths.Length > 1 Then
                        sVal = cGen.TrimQ(arrPaths(arrPaths.Length - 1), False, True)
                        If IsNumeric(sVal) Then

                            sPath = Trim(Left(Trim(arrWW(i1)), Len(Trim(arrWW(i1))) - Len(arrPaths(arrPaths.Length - 1))))
                            sVal = Val(sVal)
                        Else
                            sVal = 0
                        End If
                    Else
                        sVal = 0
                    End If
                    sMemo = cDB.GetValueAt(CN, "Select * from Tbl_Struct Where StName = '" & Replace(sPath, "'", "''") & "'", "SIdx")
                    ' Entries whose name is blank or has no positive SIdx in Tbl_Struct are
                    ' skipped. OrdNo keeps the entry's position in the list, so gaps can appear.
                    If sPath <> "" And Val(sMemo) > 0 Then
                        sQry = "Insert Into Tbl_Struct_Det (SF_N, SlNo, OrdNo, St_ID, St_Ext) " &
                               "Values ('" & Replace(sSfN, "'", "''") & "',1," & (i1 + 1) & "," & Val(sMemo) & "," & Val(sVal) & ") "
                        If Not cDB.ExecuteQuery(sQry, CN) Then Exit Sub
                    End If
                Next
            Next
            ' Shifting every order by 5 first lets St_ID 1 take order 1, St_ID 3, 4 and 6 take 2,
            ' and St_ID 5 take 3, ahead of all other structures, which keep their list position
            ' plus 5.
            sQry = "Update Tbl_Struct_Det Set OrdNo = OrdNo + 5 where St_ID > 0 "
            cDB.ExecuteQuery(sQry, CN)
            sQry = "Update Tbl_Struct_Det Set OrdNo = 1 Where St_Id = 1 "
            cDB.ExecuteQuery(sQry, CN)
            sQry = "Update Tbl_Struct_Det Set OrdNo = 2 Where St_Id IN (3,4,6) "
            cDB.ExecuteQuery(sQry, CN)
            sQry = "Update Tbl_Struct_Det Set OrdNo = 3 Where St_Id = 5 "
            cDB.ExecuteQuery(sQry, CN)

        End If

        ' Runs whether or not any rows were found. A failed delete or insert above exits before
        ' this point.
        sQry = "Create Table Tbl_Struct_Rest3 (Idx Byte)"
        cDB.UpdateDB(sQry, CN, True)
        Return


    End Sub
    ''' <summary>
    ''' Saves four queries through cDB.CreateProc over Tbl_Adangal and tbl_AdangalNew with their
    ''' patta, class, land type, structure and source lookups, ordered by G_No then SF_No.
    ''' </summary>
    Public Sub Create_AdangalQuery()
        Dim sQry As String = ""
        ' aExt takes the first Len(Ext)+1+UOM characters of Ext. An Ext of '1.2500' with UOM -3
        ' keeps 4 characters, giving '1.25'. A UOM of -1 or more leaves Ext whole. The INNER JOIN
        ' drops rows whose LType has no Tbl_Ltype match, while the other lookups may be Null.
        sQry = "Select Tbl_Adangal.*, Tbl_Patta.Patta_No, Left$(Tbl_Adangal.Ext,Len(Tbl_Adangal.Ext)+1+Tbl_Adangal.UOM) As aExt, Len(Tbl_Adangal.Ext) As LExt, Tbl_Patta.OwnerName, Tbl_Patta.RelationName, Tbl_Class.Class_ID, Tbl_Class.ClassName, Tbl_Source.*, Tbl_Class.Class_Uni, Tbl_LType.*, Tbl_Struct.StName, Tbl_Class.Grp_IDX, Tbl_Patta.PattaUni  " &
            "FROM ((((Tbl_Adangal LEFT JOIN Tbl_Patta On Tbl_Adangal.PattaNo = Tbl_Patta.PattaNo) LEFT JOIN Tbl_Class On Tbl_Adangal.LClass = Tbl_Class.Class_ID) INNER JOIN Tbl_Ltype On Tbl_Adangal.LType = Tbl_Ltype.Lidx) LEFT JOIN Tbl_Struct On Tbl_Adangal.StructID = Tbl_Struct.SIdx) LEFT JOIN Tbl_Source On Tbl_Adangal.SrcID = Tbl_Source.Source_Id "

        ' Rows with VillNo 0 appear in every village's view. VillNo 0 or below leaves the query
        ' unfiltered.
        If VillNo > 0 Then sQry = sQry & " Where Tbl_Adangal.VillNo = 0 OR Tbl_Adangal.VillNo = " & VillNo

        sQry = sQry & " ORDER BY Tbl_Adangal.G_No, Tbl_Adangal.SF_No; "
        cDB.CreateProc("QryAdangal", sQry, CN)

        ' Same shape over the New tables, except that Tbl_Class.Class_ID is not selected.
        sQry = "Select tbl_AdangalNew.*, Tbl_PattaNew.Patta_No, Left$(tbl_AdangalNew.Ext,Len(tbl_AdangalNew.Ext)+1+tbl_AdangalNew.UOM) As aExt, Len(tbl_AdangalNew.Ext) As LExt, Tbl_PattaNew.OwnerName, Tbl_PattaNew.RelationName, Tbl_Class.ClassName, Tbl_Source.*, Tbl_Class.Class_Uni, Tbl_LType.*, Tbl_Struct.StName, Tbl_Class.Grp_IDX, Tbl_PattaNew.PattaUni  " &
            "FROM ((((tbl_AdangalNew LEFT JOIN Tbl_PattaNew On tbl_AdangalNew.PattaNo = Tbl_PattaNew.PattaNo) LEFT JOIN Tbl_Class On tbl_AdangalNew.LClass = Tbl_Class.Class_ID) INNER JOIN Tbl_Ltype On tbl_AdangalNew.LType = Tbl_Ltype.Lidx) LEFT JOIN Tbl_Struct On tbl_AdangalNew.StructID = Tbl_Struct.SIdx) LEFT JOIN Tbl_Source On Tbl_AdangalNew.SrcID = Tbl_Source.Source_Id "

        If VillNo > 0 Then sQry = sQry & " Where Tbl_AdangalNew.VillNo = 0 OR tbl_AdangalNew.VillNo = " & VillNo

        sQry = sQry & " ORDER BY tbl_AdangalNew.G_No, tbl_AdangalNew.SF_No; "
        cDB.CreateProc("QryAdangalNew", sQry, CN)

        ' The Qry_Z variants repeat the two queries above without any village filter.
        sQry = "Select Tbl_Adangal.*, Tbl_Patta.Patta_No, Left$(Tbl_Adangal.Ext,Len(Tbl_Adangal.Ext)+1+Tbl_Adangal.UOM) As aExt, Len(Tbl_Adangal.Ext) As LExt, Tbl_Patta.OwnerName, Tbl_Patta.RelationName, Tbl_Class.Class_ID, Tbl_Class.ClassName, Tbl_Source.*, Tbl_Class.Class_Uni, Tbl_LType.*, Tbl_Struct.StName, Tbl_Class.Grp_IDX, Tbl_Patta.PattaUni  " &
            "FROM ((((Tbl_Adangal LEFT JOIN Tbl_Patta On Tbl_Adangal.PattaNo = Tbl_Patta.PattaNo) LEFT JOIN Tbl_Class On Tbl_Adangal.LClass = Tbl_Class.Class_ID) INNER JOIN Tbl_Ltype On Tbl_Adangal.LType = Tbl_Ltype.Lidx) LEFT JOIN Tbl_Struct On Tbl_Adangal.StructID = Tbl_Struct.SIdx) LEFT JOIN Tbl_Source On Tbl_Adangal.SrcID = Tbl_Source.Source_Id "

        sQry = sQry & " ORDER BY Tbl_Adangal.G_No, Tbl_Adangal.SF_No; "
        cDB.CreateProc("Qry_ZAdangal", sQry, CN)

        sQry = "Select tbl_AdangalNew.*, Tbl_PattaNew.Patta_No, Left$(tbl_AdangalNew.Ext,Len(tbl_AdangalNew.Ext)+1+tbl_AdangalNew.UOM) As aExt, Len(tbl_AdangalNew.Ext) As LExt, Tbl_PattaNew.OwnerName, Tbl_PattaNew.RelationName, Tbl_Class.ClassName, Tbl_Source.*, Tbl_Class.Class_Uni, Tbl_LType.*, Tbl_Struct.StName, Tbl_Class.Grp_IDX, Tbl_PattaNew.PattaUni  " &
            "FROM ((((tbl_AdangalNew LEFT JOIN Tbl_PattaNew On tbl_AdangalNew.PattaNo = Tbl_PattaNew.PattaNo) LEFT JOIN Tbl_Class On tbl_AdangalNew.LClass = Tbl_Class.Class_ID) INNER JOIN Tbl_Ltype On tbl_AdangalNew.LType = Tbl_Ltype.Lidx) LEFT JOIN Tbl_Struct On tbl_AdangalNew.StructID = Tbl_Struct.SIdx) LEFT JOIN Tbl_Source On Tbl_AdangalNew.SrcID = Tbl_Source.Source_Id "

        sQry = sQry & " ORDER BY tbl_AdangalNew.G_No, tbl_AdangalNew.SF_No; "
        cDB.CreateProc("Qry_ZAdangalNew", sQry, CN)

    End Sub
    ''' <summary>
    ''' Brings an older database up to the current layout. No UpdateDB result is checked, so each
    ''' step is attempted in turn. Columns are added before the updates that fill their Nulls with
    ''' defaults.
    ''' </summary>
    Public Sub RunPref_OLD()
        Dim sQry As String = ""

        MousePointer(1)


        ' The RecFound guards make the two placeholder rows with G_No -1, one per LType 1 and 2,
        ' get inserted only once.
        If Not cDB.RecFound("Select * from Tbl_Adangal Where G_No = -1 And LType = 1", CN) Then
            sQry = "Insert into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, PattaNo) Values (-1,'-','-','-/-',1,'0')"
            cDB.UpdateDB(sQry, CN, True)
        End If
        If Not cDB.RecFound("Select * from Tbl_Adangal Where G_No = -1 and LType = 2", CN) Then
            sQry = "Insert into Tbl_Adangal (G_No,SFNo,SubDiv,SF_No,LType,PattaNo) Values (-1,'-','*','-/*',2,'0')"
            cDB.UpdateDB(sQry, CN, True)
        End If

        sQry = "Alter Table Tbl_Pref Add Column Adangal_Nos Byte, Last_SFNo Integer"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Alter Table Tbl_Adangal Alter Column SubDiv Text(10)"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Alter Table Tbl_Enc_Det Add Column A_Tharam Double"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Alter Table Tbl_Enc_Det Add Column A_Theervai Double"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Update Tbl_Pref Set Adangal_Nos = 1 Where Adangal_Nos IS NULL"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Update Tbl_Pref Set Last_SFNo = 300 Where Last_SFNo IS NULL"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Update Tbl_Enc_Det Set A_Tharam = 0 Where A_Tharam IS NULL"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Update Tbl_Enc_Det Set A_Theervai = 0 Where A_Theervai IS NULL"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Alter Table Tbl_Adangal Add Column SrcID Integer"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Create Table Tbl_CropSource (S_Idx Integer, SourceName Text(100), Ord_No Integer)"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Alter Table Tbl_Adangal Drop Column RepGrp"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Update Tbl_Adangal Set SrcID = 0 Where SrcID IS NULL"
        cDB.UpdateDB(sQry, CN, True)

        ' Seeds the S_Idx 20 source row only when absent, after the table creation attempt above.
        If Not cDB.RecFound("Select * from Tbl_CropSource Where S_Idx = 20", CN) Then
            sQry = "Insert into Tbl_CropSource (S_IDX, Ord_No) Values (20,0)"
            cDB.UpdateDB(sQry, CN, True)
        End If

        sQry = "Alter Table Tbl_Adangal Add Column EncNos Integer"
        cDB.UpdateDB(sQry, CN, True)

        sQry = "Update Tbl_Adangal Set EncNos = 0 Where EncNos IS NULL "
        cDB.UpdateDB(sQry, CN, True)

        MousePointer(0)
    End Sub
    Public Function IsDB_Found() As Boolean
        Dim objFile As New lanbeTra.clsFileOP, bExists As Boolean
        bExists = objFile.FileIsExists(dbFile)
        Return bExists
    End Function
    Public Sub DoEvents()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Pumping messages after setting the label lets it repaint during long loops. A blank message
    ''' shows "Ready !".
    ''' </summary>
    Public Sub StatusMsg(ByVal sMsg As String)

        If Trim(sMsg) = "" Then sMsg = "Ready !"
        FrmMain.SBLabel.Text = "Status : " & Trim(sMsg)

        DoEvents()

    End Sub
    Public Function ValidText(ByVal sText As String, ByVal txtBox As TextBoxX, Optional ByVal blnSelectText As Boolean = False) As Boolean
        ' A blank box shows a prompt. Exit Function returns the default False, after focusing
        ' the box when it is enabled.
        If txtBox.Text.Trim = "" Then
            cGen.Msg(IIf(blnSelectText, "Select ", "Enter ") & sText & " to Proceed !", False, False, "")
            If txtBox.Enabled Then txtBox.Focus()
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same check for the Telerik TextBoxItem: returns False after prompting and focusing when the
    ''' box is blank.
    ''' </summary>
    Public Function ValidText(ByVal sText As String, ByVal txtBox As TextBoxItem, Optional ByVal blnSelectText As Boolean = False) As Boolean
        If txtBox.Text.Trim = "" Then
            cGen.Msg(IIf(blnSelectText, "Select ", "Enter ") & sText & " to Proceed !", False, False, "")
            If txtBox.Enabled Then txtBox.Focus()
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Hides frmWorkingOn and processes pending messages before any box is shown. With bMsg False
    ''' only that hiding happens. The title defaults to cGen.AppName.
    ''' </summary>
    Public Sub Msg(ByVal sText As String, Optional ByVal blnInformation As Boolean = False,
                   Optional ByVal sMsgTitle As String = "", Optional bMsg As Boolean = True)
        frmWorkingOn.Hide()
        DoEvents()
        If cGen.TrimQ(sText, False, True) = "" Then sText = ""
        If sMsgTitle = "" Then sMsgTitle = cGen.AppName
        If bMsg Then
            MessageBox.Show(sText, sMsgTitle, MessageBoxButtons.OK,
                            IIf(blnInformation, MsgBoxStyle.Information, MsgBoxStyle.Exclamation))
        End If
    End Sub
    ''' <summary>
    ''' The procedure name goes on a new line after the text. A blank text with a name still shows
    ''' the name, and with both blank nothing is shown.
    ''' </summary>
    Public Sub MsgErr(ByVal sText As String, Optional ByVal sProcOrFuncName As String = "")
        frmWorkingOn.Hide()
        DoEvents()
        If cGen.TrimQ(sText, False, True) = "" Then sText = ""
        If sProcOrFuncName.Trim <> "" Then sText = sText + vbCrLf + sProcOrFuncName
        If sText <> "" Then MessageBox.Show(sText, cGen.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Returns True when any open form's trimmed caption matches frmCap, ignoring case.
    ''' </summary>
    Public Function CheckIfOpen(ByVal frmCap As String) As Boolean
        Dim arrF As Integer = 0, blnFound As Short = 0
L0:     On Error GoTo L1
        While arrF <= My.Application.OpenForms.Count - 1
            On Error GoTo L1
            If LCase(My.Application.OpenForms.Item(arrF).Text.Trim) = LCase(frmCap.Trim) Then blnFound += 1 : Exit While
            arrF += 1
        End While
        Return blnFound > 0

' Error 9 re-enters the scan at the same index. Other errors go to GenError: a False result
' resumes after the failing line, and a True result leaves the function returning False.
L1:     If Err.Number = 9 Then Resume L0
        If GenError() Then

        Else
            Resume Next
        End If
    End Function
    ''' <summary>
    ''' Reports the current Err. A lost server connection ends the application. Deadlocks get a
    ''' retry message and other errors show their description. Returns False for error numbers 5, 9,
    ''' 11, 13 and 94 and True otherwise, also resetting the cursor, then clears Err.
    ''' </summary>
    Function GenError() As Boolean

        Dim ErrMsg As String
        ErrMsg = Err.Description

        If Err.Number = -2147467259 And ((InStr(ErrMsg, "General network error", vbTextCompare) > 0) Or (ErrMsg = "Connection failure")) Then
            Msg("The connection with the server has been lost, " & cGen.AppName & " will close now, please log on to continue.", , , True)
            End
        Else
            If InStr(UCase(ErrMsg), "DEADLOCK", vbTextCompare) > 0 Then
                Msg("The system is processing the information entered by another user and so is currently unable to save the information entered by you.  Please re-enter the information.", , , True)
            Else
                Msg(ErrMsg, , , True)
            End If

            Select Case Err.Number
                Case 5, 9, 11, 13, 94 : GenError = False
                Case Else : MousePointer(0) : GenError = True
            End Select

            Err.Clear()
        End If

    End Function
    ''' <summary>
    ''' 0 restores the default cursor and any other value shows the wait cursor. DoEvents lets the
    ''' change show before long work starts.
    ''' </summary>
    Public Sub MousePointer(Optional ByVal iDx As Byte = 0)
        Select Case iDx
            Case 0 : Cursor.Current = Cursors.Default
            Case Else : Cursor.Current = Cursors.WaitCursor
        End Select
        DoEvents()
    End Sub
    ''' <summary>
    ''' Resets only the direct child controls of frmObj; controls inside nested containers are not
    ''' visited. Select Case True applies the first matching Case. On Error Resume Next skips any
    ''' statement that fails for a control and carries on.
    ''' </summary>
    Public Sub ClearControls(ByVal frmObj As Object)

        On Error Resume Next
        For Each CTL As Control In frmObj.Controls
            ' Every visited control's Tag is cleared except one named lblFormat, matched in any
            ' letter case.
            If UCase(CTL.Name) <> "LBLFORMAT" Then CTL.Tag = ""
            Select Case True
                Case TypeOf CTL Is TextBoxX
                    CTL.Text = ""
                Case TypeOf CTL Is DataGridViewX

                Case TypeOf CTL Is DateTimeInput
                    Dim cnt As DateTimeInput = CTL
                    cnt.Value = ""
                    cnt.Value = Now.Date

                Case TypeOf CTL Is ListBox
                    Dim cnt As ListBox = CTL
                    cnt.Items.Clear()

                Case TypeOf CTL Is ComboBox
                    Dim cnt As ComboBox = CTL
                    If cnt.Items.Count > 0 Then
                        cnt.SelectedIndex = 0
                    End If

                Case TypeOf CTL Is ComboBoxEx
                    Dim cnt As ComboBoxEx = CTL
                    cnt.Items.Clear()
                    If cnt.Items.Count > 0 Then
                        cnt.SelectedIndex = 0
                    End If

                Case TypeOf CTL Is IntegerInput
                    Dim cnt As IntegerInput = CTL
                    cnt.Value = 0

                Case TypeOf CTL Is DoubleInput
                    Dim cnt As DoubleInput = CTL
                    cnt.Value = 0

                Case TypeOf CTL Is RadioButton
                    Dim cnt As RadioButton = CTL
                    cnt.Checked = False

                Case TypeOf CTL Is CheckBox
                    Dim cnt As CheckBox = CTL
                    cnt.Checked = False

                Case TypeOf CTL Is DataGridViewX
                    Dim cnt As DataGridViewX = CTL
                    If Not cnt.DataSource Is Nothing Then
                        cnt.DataSource = Nothing
                    End If
                    cnt.Rows.Clear()
                    cnt.Columns.Clear()

                Case TypeOf CTL Is NumericUpDown
                    Dim cnt As NumericUpDown = CTL
                    cnt.Value = 0

            End Select
            ' Controls are visited in collection order, so the last enabled control with TabIndex
            ' 0 ends with focus.
            If CTL.TabIndex = 0 And CTL.Enabled Then CTL.Focus()
        Next
    End Sub
End Module
