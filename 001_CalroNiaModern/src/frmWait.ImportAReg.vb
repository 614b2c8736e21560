Option Compare Text

Imports System.Configuration
Imports System.Data.OleDb
Imports lanbeTra

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub ImportAReg(ByVal Optional blnOnlyAReg As Boolean = False)
        cmdStart.Enabled = False
        cmdExit.Enabled = False

        Try
            lblStatus.Text = "Analyzing File ... Please wait ..."
            Dim dt As New DataTable

            Dim cnExl As String = ConfigurationManager.ConnectionStrings("MyExcell").ToString()
            Dim sFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Format(Now, "ddMMyy-HHmmss") & ".xlsx"

            If Not IsValidFileforImport(sFile, False, False) Then Exit Sub

            lblStatus.Text = "Importing A-Reg ... Please wait ..."

            cnExl = String.Format(cnExl, sFile)
            Dim strQry As String = ""

            Dim intIDX As Integer = cDB.GenMaxCode(CN, "Select Max(Class_ID) from Tbl_Class", 1, "")
            Dim sClass As String = ""

            Dim oleCon As System.Data.Common.DbConnection = System.Data.Common.DbProviderFactories.GetFactory(ConfigurationManager.ConnectionStrings("MyExcell").ProviderName).CreateConnection()
            oleCon.ConnectionString = cnExl
            oleCon.Open()
            Dim oleAdp As System.Data.Common.DbCommand = oleCon.CreateCommand() : oleAdp.CommandText = "Select * FROM [AReg_New$] "

            Try
                dt.Load(oleAdp.ExecuteReader())
            Finally
                oleCon.Close()
            End Try
            CopyToAccess(dt, "OnlineData")

            If cDB.RecordCount("Select * from ONLINEDATA", CN) > 0 Then
                Adjust2Avoid_Duplicates()
                UpdateDialog("Checking for Duplicates ...", PG.Maximum, 100)
                If cDB.RecFound("Select * from OnlineData_Dup", CN) Then
                    UpdateDialog("Duplicates Found ...", PG.Maximum, 100)
                    FrmDup.ShowDialog()
                End If

                If Not blnOnlyAReg Then
                    UpdateDialog("Duplexing Data ...", 1, 100)
                    cDB.UpdateDB("Drop Table Tbl_AdangalNew", CN, True)
                    cDB.ExecuteQuery("Select * Into Tbl_AdangalNew from Tbl_Adangal ", CN)

                    cDB.UpdateDB("Drop Table Tbl_PattaStatus", CN, True)
                    strQry = "SELECT Tbl_Patta.PattaNo, Tbl_PattaNames.Patta_No, Tbl_Patta.OwnerName, Tbl_Patta.PattaUni, Tbl_Patta.AgriCode, " _
                           & "Tbl_Patta.PattaType, Tbl_Patta.PM_Scheme, Max(Tbl_PattaNames.SlNo) as Nos Into Tbl_PattaStatus FROM Tbl_Patta INNER JOIN Tbl_PattaNames ON Tbl_Patta.PattaNo = Tbl_PattaNames.PattaNo " _
                           & " GROUP BY Tbl_Patta.PattaNo, Tbl_PattaNames.Patta_No, " _
                           & " Tbl_Patta.OwnerName, Tbl_Patta.PattaUni, Tbl_Patta.AgriCode, Tbl_Patta.PattaType, Tbl_Patta.PM_Scheme "
                    cDB.UpdateDB(strQry, CN, True)

                    cDB.ExecuteQuery("Delete from Tbl_Adangal Where G_No >= 0 ", CN)
                    cDB.ExecuteQuery("Delete from Tbl_Patta ", CN)
                End If
            Else
                Msg("No Details To Import !", False, "", True)
                GoTo SkipImport
            End If

            UpdateDialog("Updating Master Records ...", 1, 100)
            strQry = "Update ONLINEDATA Set E_Class = 0 Where E_Class Is NULL "
            cDB.ExecuteQuery(strQry, CN)
            strQry = "Update ONLINEDATA A Inner Join Tbl_Class B On A.E_Poromboke = B.ClassName_Uni Set A.E_Class = B.Class_ID "
            cDB.ExecuteQuery(strQry, CN)

            Dim sTmpStr As String = ""
            Dim dt1 As DataTable = Nothing

            strQry = "Select Distinct E_Poromboke from OnlineData Where E_Class = 0 And E_LType = 3 And E_Poromboke & '' <> '' and E_Poromboke NOT IN (Select ClassName_Uni from Tbl_Class Where ClassName_Uni IS NOT NULL) "
            dt1 = cDB.FillData(strQry, CN, True)

            For i As Integer = 0 To dt1.Rows.Count - 1
                sTmpStr = cGen.TrimQ(dt1.Rows(i).Item(0), False, True)
                Select Case sTmpStr
                    Case "அனாதீனம்"
                        sTmpStr = "புன்சை அனாதீனம்"
                        sClass = "g[d;ir mdhjPdk;"
                    Case "தரிசு", "கள்ளாங்குத்து", "பாறை", "கல்லாங்குத்து"
                        sTmpStr = "தீர்வை ஏற்படாத தரிசு"
                        sClass = "jPu;it Vw;glhj jupR"
                    Case "தீர்வை ஏற்பட்ட தரிசு"
                        sTmpStr = "தீர்வை ஏற்பட்ட தரிசு"
                        sClass = "jPu;it Vw;gl;l jupR"
                    Case "கல்லம்"
                        sTmpStr = "களம்"
                        sClass = "fsk;"
                    Case "மேய்கால்", "மேய்க்கால்"
                        sTmpStr = "மேய்க்கால்"
                        sClass = "Bka;f;fhy;"
                    Case "மந்தை வெளி"
                        sTmpStr = "மந்தை வெளி"
                        sClass = "ke;ijbtsp"
                    Case "ந.அனாதீனம்"
                        sTmpStr = "நன்சை அனாதீனம்"
                        sClass = "ed;ir mdhjPdk;"
                    Case "பு.அனாதீனம்"
                        sTmpStr = "புன்சை அனாதீனம்"
                        sClass = "g[d;ir mdhjPdk;"
                    Case "வாரி"
                        sTmpStr = "ஓடை"
                        sClass = "Xil"
                    Case "நீர்பிடி"
                        sTmpStr = "நீர்ப்பிடிப்பு"
                        sClass = "ePh;g;gpog;g["
                    Case "நத்தம்"
                        sTmpStr = "கிராம நத்தம்"
                        sClass = "fpuhk ej;jk;"
                    Case Else
                        sClass = Convert_Uni2Diamond_Font(sTmpStr)
                End Select

                If Not Trim(sTmpStr) = "" Then
                    If Not cDB.RecFound("Select * from Tbl_Class Where ClassName = '" & sClass & "' ", CN) Then
                        strQry = "Insert into Tbl_Class (Class_ID, ClassName, ClassName_Uni) Values (" & intIDX & ",'" & sClass & "','" & sTmpStr & "') "
                        cDB.ExecuteQuery(strQry, CN)
                        intIDX += 1
                    End If
                End If
            Next

            dt1 = Nothing

            Dim blnCreateNewSrc As Boolean = False

            If Not blnOnlyAReg Then
                blnCreateNewSrc = Not cDB.RecFound("Select * from Tbl_AdangalNew Where G_No > 0 and SrcID > 0", CN)

                If Not blnCreateNewSrc Then
                    Dim dRea As DataRow = Nothing
                    dRea = cDB.GetRowValueAt("Select * from Tbl_Pref Where PIDX = 1", CN)
                    If dRea IsNot Nothing Then blnCreateNewSrc = dRea("ResetSrc")
                    dRea = Nothing
                End If

                If blnCreateNewSrc Then
                    UpdateDialog("Creating Nanchai Source ...", PG.Maximum, 100)
                    cDB.ExecuteQuery("Update ONLINEDATA Set E_Src = 0", CN)
                    If Not cDB.ExecuteQuery("Delete from Tbl_Source", CN) Then
                        Exit Sub
                    End If
                    intIDX = 0
                    strQry = "Insert into Tbl_Source (Source_ID, SourceName, Src_ID) Values (0,'','') "
                    If Not cDB.ExecuteQuery(strQry, CN) Then Exit Sub

                    cDB.UpdateDB("Drop Table Tbl_SourceOrder", CN, True)
                    strQry = "Select Distinct E_Source into Tbl_SourceOrder from ONLINEDATA Where E_LType = 2 and E_Source & '' <> ''"
                    If Not cDB.ExecuteQuery(strQry, CN) Then Exit Sub

                    cDB.UpdateDB("Alter Table Tbl_SourceOrder Add Column OrdNo Integer", CN, True)
                    strQry = "Select Distinct E_Source from Tbl_SourceOrder "
                    dt1 = cDB.FillData(strQry, CN, True)

                    Dim intSSidx As Integer = 0
                    For i As Integer = 0 To dt1.Rows.Count - 1
                        sTmpStr = cGen.TrimQ(dt1.Rows(i)("E_Source"), False, True)
                        intSSidx = Val(cDB.GetValueAt(CN, "Select Top 1 * from ONLINEDATA Where E_Source = '" & sTmpStr & "'", "E_SFNo"))
                        strQry = "Update Tbl_SourceOrder Set OrdNo = " & intSSidx & " Where E_Source = '" & sTmpStr & "' "
                        If Not cDB.ExecuteQuery(strQry, CN) Then Exit Sub
                    Next

                    intIDX = 1

                    strQry = "Select E_Source from Tbl_SourceOrder Where E_Source & '' <> '' ORDER BY ORDNo "
                    dt1 = cDB.FillData(strQry, CN, True)

                    For i As Integer = 0 To dt1.Rows.Count - 1
                        sTmpStr = cGen.TrimQ(dt1.Rows(i).Item(0), False, True)
                        strQry = "Insert into Tbl_Source (Source_ID, SourceName, Src_ID, SrcOrd) Values (" & intIDX & ",'ghrd tifghL - " & intIDX & "','" & sTmpStr & "'," & intIDX & ") "
                        If Not cDB.ExecuteQuery(strQry, CN) Then Exit Sub
                        intIDX += 1
                    Next

                    dt1 = Nothing

                    strQry = "Update ONLINEDATA A Inner Join Tbl_Source B On A.E_Source = B.Src_ID SET A.E_Src = B.Source_ID "
                    cDB.ExecuteQuery(strQry, CN)
                End If
            End If

            strQry = "Update ONLINEDATA A Inner Join Tbl_Class B On A.E_Poromboke = B.ClassName_Uni SET A.E_Class = B.Class_ID "
            cDB.ExecuteQuery(strQry, CN)

            UpdateDialog("Updated Master Records ...", PG.Maximum, 100)

            If Not blnOnlyAReg Then
                UpdateDialog("Updating Patta Details ...", PG.Maximum, 100)
                strQry = "Insert Into Tbl_Patta Select Distinct E_PattaNo As PattaNo, E_PattaName As OwnerName, 1 as PattaUni from ONLINEDATA "
                cDB.ExecuteQuery(strQry, CN)

                strQry = "Update Tbl_Patta Set Patta_No = Val(PattaNo) "
                cDB.ExecuteQuery(strQry, CN)

                strQry = "Select Distinct PattaNo from Tbl_Patta Where Patta_No = 0 and PattaNo & '' <> '' "
                dt1 = cDB.FillData(strQry, CN, True)

                If dt1.Rows.Count > 0 Then
                    Dim sPattaNo As String = ""
                    Dim sTmp1 As String = ""
                    Dim intPattaNo As Integer = 0
                    For i As Integer = 0 To dt1.Rows.Count - 1
                        sPattaNo = cGen.TrimQ(dt1.Rows(i)("PattaNo"), False, True)
                        sTmp1 = System.Text.RegularExpressions.Regex.Replace(sPattaNo, "[^a-zA-Z0-9]", " ")
                        intPattaNo = cGen.OnlyInteger(sTmp1)

                        strQry = "Update Tbl_Patta Set Patta_No = " & intPattaNo & " Where PattaNo = '" & sPattaNo & "' "
                        cDB.ExecuteQuery(strQry, CN)
                    Next
                End If

                dt1 = Nothing

                UpdateDialog("Restoring Duplexed Data for Patta ...", 1, 100)
                strQry = "Update Tbl_Patta A " _
                       & "Inner Join Tbl_PattaStatus B on A.PattaNo = B.PattaNo " _
                       & "Set A.PattaUni = B.PattaUni, A.AgriCode = B.AgriCode, A.PattaType = B.PattaType, A.PM_Scheme = B.PM_Scheme "
                cDB.ExecuteQuery(strQry, CN)

                UpdateDialog("Patta Details Updated ...", PG.Maximum, 100)

                UpdateDialog("Importing Adangal ...", 1, 100)
                strQry = "Insert Into Tbl_Adangal Select E_SFNo as SFNo, E_SubDiv as SubDiv, E_SF_No as SF_No, E_PattaNo as PattaNo, " _
                       & "E_LType as LType, E_Ext as Ext, E_Theervai as Theervai, E_OrdNo as OrdNo, E_Class as LClass, 1 as RemUni, E_Src as SrcID from ONLINEDATA "
                cDB.ExecuteQuery(strQry, CN)

                strQry = "Update Tbl_Adangal Set Name_uni = 1, RemUni = 0, G_No = Val(SFNo) Where G_No >=0"
                cDB.ExecuteQuery(strQry, CN)
                strQry = "Update Tbl_AdangalNew Set Name_uni = 1, RemUni = 0 Where G_No >=0"
                cDB.ExecuteQuery(strQry, CN)

                strQry = "Select Distinct SFNo from Tbl_Adangal Where G_No = 0 and SFNo & '' <> '' and SFNo & '' <> '-' "
                dt1 = cDB.FillData(strQry, CN, True)

                If dt1.Rows.Count > 0 Then
                    Dim sGNo As String = ""
                    Dim sTmp1 As String = ""
                    Dim intGNo As Integer = 0
                    For i As Integer = 0 To dt1.Rows.Count - 1
                        sGNo = cGen.TrimQ(dt1.Rows(i)("SFNo"), False, True)
                        sTmp1 = System.Text.RegularExpressions.Regex.Replace(sGNo, "[^a-zA-Z0-9]", " ")
                        intGNo = Val(cGen.OnlyInteger(sTmp1))

                        strQry = "Update Tbl_Adangal Set G_No = " & intGNo & " Where SFNo = '" & sGNo & "' "
                        cDB.ExecuteQuery(strQry, CN)
                    Next
                End If
                dt1 = Nothing

                strQry = "Update Tbl_Adangal A " _
                       & "Inner Join ONLINEDATA B On A.SF_No = B.E_SF_No SET A.Remarks = B.E_Poromboke Where B.E_LType <> 3 "
                cDB.ExecuteQuery(strQry, CN)

                strQry = "Update Tbl_Adangal Set Remarks = '' Where Remarks IS NULL "
                cDB.ExecuteQuery(strQry, CN)

                cDB.ExecuteQuery("Delete from tbl_adangal where sf_no in (select sf_no from tbl_adangalnew where manual_entry = true)", CN)

                UpdateDialog("Restoring Duplexed Data for A-Reg ...", 1, 100)
                'Duplexing While Importing A-Reg;
                cDB.ExecuteQuery("Insert into tbl_adangal select * from tbl_adangalnew where manual_entry = true", CN)
                cDB.ExecuteQuery("Update Tbl_Adangal A Inner Join Tbl_AdangalNew B on A.SF_No = B.SF_No Set A.WaterRes = B.WaterRes, A.WaterResAres = B.WaterResAres, A.Remarks = B.Remarks, A.LClass = B.LClass, A.VillNo = B.VillNo, A.RemUni = B.RemUni, A.Name_Uni = B.Name_Uni, A.EncNos = B.EncNos, A.LinesAfter = B.LinesAfter, A.Bogam = B.Bogam" & IIf(blnCreateNewSrc, "", ", A.SrcID = B.SrcID"), CN)
                Update_Nanchai_Source()
                UpdateDialog("Restored Duplexed Data for A-Reg ...", PG.Maximum, 100)
            End If

            If Not blnOnlyAReg Then
                cDB.ExecuteQuery("Update Tbl_Adangal A Inner Join ONLINEDATA B on A.SF_No = B.E_SF_No Set A.PattaNo = B.E_PattaNo", CN)
            End If

            Update_10Part2_Live()

            cDB.UpdateDB("Create Table Y_Src (YIdx Byte)", CN, True)

            strQry = String.Format("Update Tbl_Vill Set AReg_Updated_On = {0} Where VillCode = '{1}' and VillNo = {2}", cGen.TrimD(sFileCreatedOn, False, False), VillCode, VillNo)
            cDB.UpdateDB(strQry, CN, True)

            If chkExp.Checked Then
                strQry = String.Format("Update Tbl_Vill Set Adangal_Updated_On = {0} Where VillCode = '{1}' and VillNo = {2}", cGen.TrimD(sFileCreatedOn, False, False), VillCode, VillNo)
                cDB.UpdateDB(strQry, CN, True)
            End If

            UpdateDialog("Executing Preferences ...", 1, 100)
            RunPref_Def()
            Update_Tables()
            Update_Unicode()
            SetClass_UniConvert(False)
            UpdateDialog("Executed Preferences ...", PG.Maximum, 100)

            UpdateDialog(IIf(blnOnlyAReg, "A-Reg", "Adangal") & " Imported Successfully ...", PG.Maximum, 100)
            MsgBox(IIf(blnOnlyAReg, "A-Reg", "Adangal") & " Imported Successfully !", MsgBoxStyle.Information, cGen.AppName)


SkipImport:
            If cF.FileIsExists(sFile) Then cF.FileDelete(sFile)
            Me.Close()
        Catch ex As Exception
            Msg(ex.Message, False, "", True)
        End Try
    End Sub

    Private Sub Update_Unicode()
        Dim dt As New DataTable
        Dim strQry As String = ""


        Try
            MousePointer(1)
            dt = cDB.FillData("Select SlNo,Remarks from Tbl_Adangal Where Remarks & '' <> '' ", CN, True)
            For i As Integer = 0 To dt.Rows.Count - 1
                strQry = "Update Tbl_Adangal Set RemUni = " & IIf(cGen.IsUnicode(CStr(dt.Rows(i).Item("Remarks"))), 1, 0) & " Where SlNo = " & dt.Rows(i).Item("SlNo")
                cDB.ExecuteQuery(strQry, CN)
            Next
            dt.Clear()
            dt = Nothing
        Catch ex As Exception
            MsgErr(ex.Message, "")
        End Try
        MousePointer(0)
    End Sub
End Class
