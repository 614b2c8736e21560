Option Compare Text

Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.IO
Imports lanbeTra
Imports System.Runtime.InteropServices

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Drawing.Drawing2D
Imports DevExpress.Docs


Partial Module modGen
    Public cIni As lanbeTra.clsINI
    Public blnFromJuly As Boolean
    Public VillNameWithCode As String
    Public VillNameT As String
    Public VillNameE As String
    Public DistrictE As String
    Public dbVersion As String
    Public TalukE As String
    Private Sub InitSett()
        Dim dRow As System.Data.DataRow = Nothing

        dRow = cDB.GetRowValueAt("Select * from Tbl_Vill Where VillCode = '" & Replace(VillCode & "", "'", "''") & "' and VillNo = " & Val(VillNo), CN)

        If dRow IsNot Nothing Then
            VillCode = cGen.TrimQ(dRow("VillCode"), False, True)
            VillNameT = cGen.TrimQ(dRow("Village"), False, False)
            VillNameWithCode = VillNameT & IIf(Val(VillNo) = 0, "", "-" & Val(VillNo))
            VillNameE = cGen.TrimQ(dRow("VillageE"), True, False)
            Taluk = cGen.TrimQ(dRow("Taluk"), False, False)
            TalukE = cGen.TrimQ(dRow("TalukE"), False, False)
            District = cGen.TrimQ(dRow("District"), False, False)
            DistrictE = cGen.TrimQ(dRow("DistrictE"), False, False)
            dbVersion = cGen.TrimQ(dRow("PrefCode"), False, False)
            blnOnlineRecs = Val(cGen.TrimQ(dRow("OnlineRec"), False, True)) > 0
        End If
        dRow = Nothing

        blnFromJuly = CBool(cDB.GetValueAt(CN, "Select * from Tbl_Pref Where PIdx = 1", "From_July"))

    End Sub
    Public Sub RunPref_File(Optional ByVal sFile As String = "", Optional ByVal bMsg As Boolean = False)
        Dim sMsg As String = "Preference File you selected is Invalid !"
        Dim sAppName As String = ""
        Dim sCmd As String = ""
        Dim sTempFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Format(Now, "ddMMyy-HHmmss") & ".pref"
        Dim nLines As Integer = 0

        Dim cFileOP As New clsFileOP
        If sFile.Trim = "" Then
            sFile = cGen.AppPath & "Pref\CalroNia.pref"
        End If
        If Not cFileOP.FileIsExists(sFile) Then
            If bMsg Then MsgBox("Preference File Not Found !", MsgBoxStyle.Exclamation, cGen.AppName)
            Exit Sub
        End If
        Dim cLic As New clsLic
        If Not cLic.Encrypt_Decrypt_File(sFile, sTempFile, False) Then
            MsgBox(sMsg, MsgBoxStyle.Critical, cGen.AppName)
            If File.Exists(sTempFile) Then File.Delete(sTempFile)
            Exit Sub
        End If
        Try
            sAppName = cIni.IniRead(sTempFile, "Pref", "AppName", "")
            If sAppName.Trim.ToString.ToLower <> cGen.AppName.ToString.Trim.ToLower Then
                If bMsg Then MsgBox(sMsg, MsgBoxStyle.Critical, cGen.AppName)
            Else
                nLines = CInt(cIni.IniRead(sTempFile, "Pref", "Lines", CStr(1)))
                For i As Integer = 1 To nLines
                    sCmd = cIni.IniRead(sTempFile, "Pref", "Line" & i, "")
                    If Left(Trim(sCmd), 1) = "'" Then
                        'Skipping comment commands 
                        Continue For
                    ElseIf Trim(sCmd) <> "" Then
                        cDB.UpdateDB(sCmd, CN, True)
                    End If
                Next
                If bMsg Then MsgBox("Preference File Updated Successfully !", MsgBoxStyle.Information, cGen.AppName)
            End If
        Finally
            If File.Exists(sTempFile) Then File.Delete(sTempFile)
        End Try


    End Sub


End Module
