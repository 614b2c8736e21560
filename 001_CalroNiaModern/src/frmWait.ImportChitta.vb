Option Compare Text

Imports System.Configuration
Imports System.Data.Common
Imports System.IO
Imports lanbeTra

Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

#Region "Online Data Import - Rural Chitta, 10 Part 2 and the import helpers"

    ''' <summary>
    ''' Rows written by the last CopyToAccess; Adjust2Avoid_Duplicates reads it to tell the rows of
    ''' this import from those of the earlier one.
    ''' </summary>
    Private intRowsCopied As Integer = 0

    ''' <summary>
    ''' The rural counterpart of ImportChitta_Natham: the sheet Chitta_New replaces the rows of
    ''' OnlineChitta, and Tbl_Vill.Chitta_Updated_On takes the file's date as ImportAReg stamps
    ''' AReg_Updated_On. The dispatcher passes Not chkExp.Checked, as it does to ImportAReg; the
    ''' Chitta has no Adangal part, so the flag only names the job in its messages.
    ''' </summary>
    Private Sub ImportChitta(ByVal Optional blnOnlyChitta As Boolean = False)
        cmdStart.Enabled = False
        cmdExit.Enabled = False

        Dim strFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Format(Now, "ddMMyy-HHmmss") & ".xlsx"
        Dim sJob As String = IIf(blnOnlyChitta, "Chitta", "Chitta Details")

        Try
            lblStatus.Text = "Analyzing " & sJob & " ... Please wait ..."

            If IsValidFileforImport(strFile, False, False) = False Then
                Exit Sub
            End If

            lblStatus.Text = "Importing " & sJob & " ... Please wait ..."

            Dim dt As DataTable = ReadExcelSheet(strFile, "Chitta_New")

            cDB.UpdateDB("Delete from OnlineChitta", CN, True)
            CopyToAccess(dt, "OnlineChitta")

            ' As in the Natham Chitta, a generation code of 0 is stored as 2; the rows are numbered
            ' as the connect-time upgrade numbers them.
            cDB.UpdateDB("Update OnlineChitta Set C_GenCode = 2 Where C_GenCode = 0", CN, True)
            cDB.UpdateDB("Update OnlineChitta Set C_SeqNo = IDX Where C_SeqNo = 0 or C_SeqNo IS NULL", CN, True)

            Dim strQry As String = String.Format("Update Tbl_Vill Set Chitta_Updated_On = {0} Where VillCode = '{1}' and VillNo = {2}", cGen.TrimD(sFileCreatedOn, False, False), VillCode, VillNo)
            cDB.UpdateDB(strQry, CN, True)

            Msg(sJob & " Imported Successfully !", False, "", True)

        Catch ex As Exception
            MsgErr(ex.Message, "")
        Finally
            If cF.FileIsExists(strFile) Then cF.FileDelete(strFile)
        End Try

    End Sub

    ''' <summary>
    ''' The A-Reg button of the 10 Part 2 and Bills screens takes the rural A-Register file
    ''' (*&lt;Village&gt;-ARegR*.*vao), the same file as Import > A-Register > Land. Its import loads
    ''' OnlineData and rebuilds Tbl_10Part2 from it (Update_10Part2_Live), leaving the Adangal as
    ''' it is; the caller refreshes its grid afterwards.
    ''' </summary>
    Private Sub ImportAReg_10Part2()
        ImportAReg(True)
    End Sub

    ''' <summary>
    ''' Checks the file chosen for an import, whose path the caller puts in Tag. The A-Register and
    ''' Chitta files (.vao) are secured: they are decrypted into the temporary workbook sTempXlsx
    ''' the way RunPref_File decrypts a .pref file. The workbook must hold the sheet that the task
    ''' reads (Chitta_New for the Chitta tasks, else AReg_New) with its key column; otherwise the
    ''' file is refused with a message, unless blnNoMsg. sFileCreatedOn takes the file's date.
    ''' </summary>
    Private Function IsValidFileforImport(ByVal sTempXlsx As String, ByVal blnNoMsg As Boolean, ByVal blnNatham As Boolean) As Boolean
        Dim sFile As String = Trim(CStr(Me.Tag & ""))
        Dim blnChitta As Boolean = sTask.ToLower.Contains("chitta")
        Dim sWhat As String = IIf(blnNatham, "Natham ", "") & IIf(blnChitta, "Chitta", "A-Register")
        Dim sSheet As String = IIf(blnChitta, "Chitta_New", "AReg_New")
        Dim sKeyCol As String = IIf(blnChitta, "C_PattaNo", "E_SF_No")
        Dim sMsg As String = ""

        sFileCreatedOn = ""
        If sFile = "" OrElse Not cF.FileIsExists(sFile) Then
            sMsg = sWhat & " File Not Found !"
        ElseIf Not New clsLic().Encrypt_Decrypt_File(sFile, sTempXlsx, False) Then
            sMsg = "Selected File is not a Secured " & sWhat & " File !"
        Else
            Try
                If Not ReadExcelSheet(sTempXlsx, sSheet).Columns.Contains(sKeyCol) Then sMsg = "Column " & sKeyCol & " not found in the sheet " & sSheet & " !"
            Catch ex As Exception
                sMsg = "Sheet " & sSheet & " not found !"
            End Try
            If sMsg <> "" Then sMsg = "Selected File is not a valid " & sWhat & " File !" & vbCrLf & sMsg
        End If

        If sMsg <> "" Then
            If cF.FileIsExists(sTempXlsx) Then cF.FileDelete(sTempXlsx)
            Msg(sMsg, False, "", Not blnNoMsg)
            Return False
        End If

        sFileCreatedOn = File.GetLastWriteTime(sFile).ToShortDateString
        Return True
    End Function

    ''' <summary>
    ''' Reads one sheet of a workbook through the MyExcell connection, created like CN from its
    ''' provider name.
    ''' </summary>
    Private Function ReadExcelSheet(ByVal sXlsx As String, ByVal sSheet As String) As DataTable
        Dim oConn As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("MyExcell")
        Dim dt As New DataTable

        Using cnExcel As DbConnection = DbProviderFactories.GetFactory(oConn.ProviderName).CreateConnection()
            cnExcel.ConnectionString = String.Format(oConn.ConnectionString, sXlsx)
            cnExcel.Open()
            Using cmdExcel As DbCommand = cnExcel.CreateCommand()
                cmdExcel.CommandText = "Select * FROM [" & sSheet & "$] "
                dt.Load(cmdExcel.ExecuteReader())
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Appends the sheet's rows to the table named: each column of the table whose name is a
    ''' column of the sheet takes its value (IDX is numbered by the table). The rows go in one
    ''' transaction with ? parameters; an error rolls them back and reaches the caller.
    ''' </summary>
    Private Sub CopyToAccess(ByVal dt As DataTable, ByVal sTable As String)
        intRowsCopied = 0
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        Dim dtCols As DataTable = cDB.FillData("Select * from " & sTable & " Where 1 = 0", CN, True)
        Dim lstCols As New List(Of DataColumn)
        For Each oCol As DataColumn In dtCols.Columns
            If oCol.ColumnName.ToUpper <> "IDX" AndAlso dt.Columns.Contains(oCol.ColumnName) Then lstCols.Add(oCol)
        Next
        If lstCols.Count = 0 Then Exit Sub

        Dim sSQL As String = "Insert into " & sTable & " (" & String.Join(", ", lstCols.Select(Function(c) c.ColumnName)) & ") Values (" & String.Join(", ", lstCols.Select(Function(c) "?")) & ")"
        Dim oTrans As DbTransaction = Nothing

        Try
            If CN.State = ConnectionState.Open Then CN.Close()
            CN.ConnectionString = cDB.ConnectionString
            CN.Open()
            oTrans = CN.BeginTransaction()
            Using cmd As DbCommand = CN.CreateCommand()
                cmd.Transaction = oTrans
                cmd.CommandText = sSQL
                For Each oRow As DataRow In dt.Rows
                    cmd.Parameters.Clear()
                    For Each oCol As DataColumn In lstCols
                        Dim p As DbParameter = cmd.CreateParameter()
                        p.Value = SheetValue(oRow(oCol.ColumnName), oCol.DataType)
                        cmd.Parameters.Add(p)
                    Next
                    cmd.ExecuteNonQuery()
                    intRowsCopied += 1
                Next
            End Using
            oTrans.Commit()
        Catch
            If oTrans IsNot Nothing Then oTrans.Rollback()
            intRowsCopied = 0
            Throw
        Finally
            CN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A cell for a text column goes as text (a number cell 12 as "12"); a blank cell as Null.
    ''' </summary>
    Private Function SheetValue(ByVal oValue As Object, ByVal tTarget As Type) As Object
        If oValue Is Nothing OrElse IsDBNull(oValue) Then Return DBNull.Value
        If tTarget Is GetType(String) OrElse TypeOf oValue Is String Then
            Dim sValue As String = Trim(CStr(oValue))
            If sValue = "" AndAlso tTarget IsNot GetType(String) Then Return DBNull.Value
            Return sValue
        End If
        Return oValue
    End Function

    ''' <summary>
    ''' OnlineData keeps the rows of the earlier import until the new ones are in: those are
    ''' removed, so OnlineData_Dup lists only survey numbers repeated in the new file, and the new
    ''' rows are numbered from 1 in E_SeqNo, as the connect-time upgrade numbers them.
    ''' </summary>
    Private Sub Adjust2Avoid_Duplicates()
        Dim intFirst As Integer = Val(cDB.GetValueAt(CN, "Select Max(IDX) As MaxIDX from OnlineData", "MaxIDX") & "") - intRowsCopied + 1
        If intRowsCopied <= 0 OrElse intFirst <= 0 Then Exit Sub

        cDB.ExecuteQuery("Delete from OnlineData Where IDX < " & intFirst, CN)
        cDB.ExecuteQuery("Update OnlineData Set E_SeqNo = IDX - " & (intFirst - 1), CN)
    End Sub

    ''' <summary>
    ''' When the Nanchai sources are kept (not rebuilt by ImportAReg), the Nanchai fields of the
    ''' new file still need theirs: a source code (E_Source) not yet in Tbl_Source is added to it,
    ''' OnlineData.E_Src takes the source IDs, and each Nanchai field of Tbl_Adangal that has no
    ''' source yet takes the one of its survey number.
    ''' </summary>
    Private Sub Update_Nanchai_Source()
        Dim dt As DataTable = cDB.FillData("Select Distinct E_Source from OnlineData Where E_LType = 2 and E_Source & '' <> '' and E_Source NOT IN (Select Src_ID from Tbl_Source Where Src_ID IS NOT NULL)", CN, True)
        If dt Is Nothing Then Exit Sub

        Dim intIDX As Integer = cDB.GenMaxCode(CN, "Select Max(Source_ID) from Tbl_Source", 1, "")
        For i As Integer = 0 To dt.Rows.Count - 1
            RunParamSQL("Insert into Tbl_Source (Source_ID, SourceName, Src_ID, SrcOrd) Values (?, ?, ?, ?)",
                        intIDX, "ghrd tifghL - " & intIDX, cGen.TrimQ(dt.Rows(i)("E_Source"), False, True), intIDX)
            intIDX += 1
        Next

        cDB.ExecuteQuery("Update ONLINEDATA A Inner Join Tbl_Source B On A.E_Source = B.Src_ID SET A.E_Src = B.Source_ID ", CN)
        cDB.ExecuteQuery("Update Tbl_Adangal A Inner Join ONLINEDATA B On A.SF_No = B.E_SF_No SET A.SrcID = B.E_Src Where A.LType = 2 and (A.SrcID = 0 or A.SrcID IS NULL) ", CN)
    End Sub

    ''' <summary>
    ''' Tbl_Class keeps each class name twice: ClassName in the legacy (Diamond) font encoding and
    ''' ClassName_Uni in Unicode; Class_Uni = 1 marks a ClassName that holds Unicode. With
    ''' blnUnicode the names are shown in Unicode; without it a ClassName that is empty or Unicode
    ''' is converted to the legacy encoding. A Unicode name with no ClassName_Uni fills it.
    ''' </summary>
    Private Sub SetClass_UniConvert(ByVal blnUnicode As Boolean)
        Dim dt As DataTable = cDB.FillData("Select Class_ID, ClassName, ClassName_Uni from Tbl_Class Where Class_ID > 0", CN, True)
        If dt Is Nothing Then Exit Sub

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim sName As String = Trim(dt.Rows(i)("ClassName") & "")
            Dim sUni As String = Trim(dt.Rows(i)("ClassName_Uni") & "")
            If sUni = "" AndAlso cGen.IsUnicode(sName) Then sUni = sName
            If sUni = "" Then Continue For

            If blnUnicode Then
                sName = sUni
            ElseIf sName = "" OrElse cGen.IsUnicode(sName) Then
                sName = Convert_Uni2Diamond_Font(sUni)
            End If
            RunParamSQL("Update Tbl_Class Set ClassName = ?, ClassName_Uni = ?, Class_Uni = ? Where Class_ID = ?",
                        sName, sUni, IIf(blnUnicode, 1, 0), dt.Rows(i)("Class_ID"))
        Next
    End Sub

#End Region

End Class
