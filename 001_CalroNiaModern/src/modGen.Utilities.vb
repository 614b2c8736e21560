Option Compare Text

Imports System.Security.Cryptography
Imports Telerik.WinControls.UI
Imports DevExpress.Spreadsheet

''' <summary>
''' The part of modGen that the other parts call and no part declares: the values set at the start
''' (My/ApplicationEvents.vb) and after a login or a licence check, and the shared routines of the
''' forms.
''' </summary>
Partial Module modGen

    ''' <summary>The program's Config.ini: AppPath &amp; "Config.ini".</summary>
    Public sINI As String
    ''' <summary>Back colour of the forms' title and button panels.</summary>
    Public softBackColor As Color
    Public blnIsApp64Bit As Boolean
    ''' <summary>Root folder of the village databases, with its trailing separator (INI [DB] Path).</summary>
    Public dbPath As String
    ''' <summary>Extension of the village database files and of the blank DB in Data.dat.</summary>
    Public sDBExt As String
    ''' <summary>Debug mode: no licence server writes, and every village counts as licensed.</summary>
    Public blnDebug As Boolean

    ''' <summary>UserID of the logged-in user; empty until the login succeeds.</summary>
    Public sUserIDX As String = ""
    ''' <summary>Website and update addresses from the server's DownloadServer node (frmWorking).</summary>
    Public sServerLink As String = ""
    Public sUpdateLink As String = ""
    ''' <summary>Activation code of this machine and village (frmConfig.CheckLicense).</summary>
    Public sMac_ID As String = ""
    Public blnUserBlocked As Boolean
    Public blnLicensed As Boolean
    ''' <summary>Comma list of the CropIds ticked in FrmSelCrops.</summary>
    Public sCropCodes As String = ""

    ' Results of the edit and delete dialogs, for the screen that opened them.
    Public blnAdangalSaved As Boolean
    Public blnAdangalDeleted As Boolean
    Public blnChittaSaved As Boolean
    Public blnChittaDeleted As Boolean
    Public blnARegDeleted As Boolean
    Public blnBMemoDeleted As Boolean

    Public cF As New lanbeTra.clsFileOP

    ''' <summary>
    ''' Ends the program at once, also from a constructor before the message loop has started.
    ''' </summary>
    Public Sub AppClose()
        If CN IsNot Nothing AndAlso CN.State <> ConnectionState.Closed Then CN.Close()
        End
    End Sub

    ''' <summary>
    ''' A link from the appSettings of the program's .config; sDefault when it holds none.
    ''' </summary>
    Public Function ReadSetting(ByVal sKey As String, ByVal sDefault As String) As String
        Dim sValue As String = System.Configuration.ConfigurationManager.AppSettings(sKey)
        Return If(String.IsNullOrEmpty(sValue), sDefault, sValue)
    End Function

    ''' <summary>
    ''' Gives a form the width of the space it opens in: the main window's MDI area for an MDI child,
    ''' the screen's working area otherwise, and puts it at the area's left. blnFill also gives it the
    ''' area's height and top (the welcome screen), blnCenter centres it vertically, blnFitHeight gives
    ''' it the area's height. A form taller than the area is cut to it.
    ''' </summary>
    Public Sub SetWidth(ByVal frm As Form, ByVal blnFill As Boolean, Optional ByVal blnCenter As Boolean = False, Optional ByVal blnFitHeight As Boolean = False)
        Dim rArea As Rectangle = Screen.FromControl(frm).WorkingArea
        If frm.MdiParent IsNot Nothing Then
            For Each cTrl As Control In frm.MdiParent.Controls
                If TypeOf cTrl Is MdiClient Then
                    rArea = New Rectangle(Point.Empty, cTrl.ClientSize)
                    Exit For
                End If
            Next
        End If
        frm.Width = rArea.Width
        If blnFill Or blnFitHeight Or frm.Height > rArea.Height Then frm.Height = rArea.Height
        If blnCenter Then
            frm.Location = New Point(rArea.Left, rArea.Top + (rArea.Height - frm.Height) \ 2)
        Else
            frm.Location = rArea.Location
        End If
    End Sub

    ''' <summary>
    ''' Fixes a grid's layout: no new or deleted rows, no moved rows or columns, no grouping. Cells
    ''' stay editable where the grid allows it.
    ''' </summary>
    Public Sub LockGrid(ByVal grd As RadGridView)
        With grd.MasterTemplate
            .AllowAddNewRow = False
            .AllowDeleteRow = False
            .AllowRowReorder = False
            .AllowColumnReorder = False
            .AllowDragToGroup = False
        End With
    End Sub

    ''' <summary>
    ''' Borders (thin, black) on the block fromCol:fromRow to toCol:toRow of a sheet, with the
    ''' block's vertical centring, bold, italic, wrap and font size (when above 0).
    ''' </summary>
    Public Sub SetBorder(ByVal xSh As Worksheet, ByVal sFromCol As String, ByVal sToCol As String,
                         ByVal iFromRow As Integer, ByVal iToRow As Integer,
                         ByVal blnVCenter As Boolean, ByVal blnBold As Boolean,
                         Optional ByVal blnItalic As Boolean = False, Optional ByVal blnWrap As Boolean = False,
                         Optional ByVal iFontSize As Integer = 0)
        If iToRow < iFromRow Then Exit Sub
        With xSh.Range(sFromCol & iFromRow & ":" & sToCol & iToRow)
            .Borders.SetAllBorders(Color.Black, BorderLineStyle.Thin)
            If blnVCenter Then .Alignment.Vertical = SpreadsheetVerticalAlignment.Center
            If blnBold Then .Font.Bold = True
            If blnItalic Then .Font.Italic = True
            If blnWrap Then .Alignment.WrapText = True
            If iFontSize > 0 Then .Font.Size = iFontSize
        End With
    End Sub

    ''' <summary>Borders on one row of an account sheet, columns B to O.</summary>
    Public Sub SetBorder(ByVal xSh As Worksheet, ByVal lRow As Integer)
        SetBorder(xSh, "B", "O", lRow, lRow, False, False)
    End Sub

    ''' <summary>The rows whose check box (the grid's first check-box column) is ticked.</summary>
    Public Function GetCheckedRows(ByVal grd As RadGridView) As List(Of GridViewRowInfo)
        Return RowsChecked(grd, True)
    End Function

    ''' <summary>The rows whose check box is not ticked.</summary>
    Public Function GetUnCheckedRows(ByVal grd As RadGridView) As List(Of GridViewRowInfo)
        Return RowsChecked(grd, False)
    End Function

    Private Function RowsChecked(ByVal grd As RadGridView, ByVal blnTicked As Boolean) As List(Of GridViewRowInfo)
        Dim lRows As New List(Of GridViewRowInfo)
        Dim iCol As Integer = -1
        For c As Integer = 0 To grd.Columns.Count - 1
            If TypeOf grd.Columns(c) Is GridViewCheckBoxColumn Then
                iCol = c
                Exit For
            End If
        Next
        If iCol < 0 Then Return lRows
        For r As Integer = 0 To grd.Rows.Count - 1
            Dim oVal As Object = grd.Rows(r).Cells(iCol).Value
            If (oVal IsNot Nothing AndAlso Not IsDBNull(oVal) AndAlso CBool(oVal)) = blnTicked Then lRows.Add(grd.Rows(r))
        Next
        Return lRows
    End Function

    ''' <summary>
    ''' True when a row of the Adangal list in front (or of the default one) is ticked for export.
    ''' </summary>
    Public Function Selected() As Boolean
        Dim frmView As frmAdangalView = TryCast(FrmMain.ActiveMdiChild, frmAdangalView)
        If frmView Is Nothing Then frmView = frmAdangalView
        Return GetCheckedRows(frmView.grdAdangal).Count > 0
    End Function

    ''' <summary>Ends the running spreadsheet program, so that its workbooks can be written.</summary>
    Public Sub CloseExcelRunning()
        cGen.KillProc("EXCEL")
    End Sub

    ''' <summary>Drops a finished object and lets the collector free it.</summary>
    Public Sub releaseObject(ByVal obj As Object)
        obj = Nothing
        GC.Collect()
    End Sub

    Public Function IsInternetOn() As Boolean
        Return cGen.IsOnlineNow()
    End Function

    ''' <summary>A grid value as trimmed text; Nothing and DBNull give "".</summary>
    Public Function TrimS(ByVal oVal As Object) As String
        Return cGen.TrimQ(oVal, False, False)
    End Function

    ''' <summary>Waits (100 ms when given 0 or less), then lets the window repaint.</summary>
    Public Sub SleepNow(ByVal lMilliSecs As Long)
        System.Threading.Thread.Sleep(IIf(lMilliSecs <= 0, 100, lMilliSecs))
        DoEvents()
    End Sub

    ''' <summary>
    ''' The second licence check: the key must be this machine's activation code (sMac_ID)
    ''' encrypted with the SHA-256 of the licence secret and a zero IV, the key frmConfig.GenNewLic
    ''' describes. Compared exactly.
    ''' </summary>
    Public Function IsValidLicense_New(ByVal sLicKey As String) As Boolean
        If Trim(sMac_ID) = "" Or Trim(sLicKey) = "" Then Return False
        Dim hashValue As Byte() = SHA256.Create().ComputeHash(System.Text.Encoding.ASCII.GetBytes("YOUR_LICENSE_SECRET"))
        Return String.Equals(Trim(sLicKey), EncryptString(sMac_ID, hashValue, New Byte(15) {}), StringComparison.Ordinal)
    End Function

    ''' <summary>AES (CBC, PKCS7) of the UTF-8 text with the given key and IV, as base 64.</summary>
    Public Function EncryptString(ByVal sText As String, ByVal bKey As Byte(), ByVal bIV As Byte()) As String
        Using oAes As Aes = Aes.Create()
            Using oEnc As ICryptoTransform = oAes.CreateEncryptor(bKey, bIV)
                Dim bText As Byte() = System.Text.Encoding.UTF8.GetBytes(sText)
                Return Convert.ToBase64String(oEnc.TransformFinalBlock(bText, 0, bText.Length))
            End Using
        End Using
    End Function

    ''' <summary>The schema steps for a database that has no table of the current Fasli yet.</summary>
    Public Sub RunPref_NewFasli()
        RunPref_1430()
    End Sub

    ''' <summary>
    ''' Table upkeep after the schema steps and after an import: Patta_No from PattaNo, and the
    ''' structure details rebuilt once from the WaterRes texts (marked by Tbl_Struct_Rest3).
    ''' </summary>
    Public Sub Update_Tables()
        Update_Patta()
        If Not cDB.TableExists(CN, "Tbl_Struct_Rest3") Then StructRestore()
    End Sub

    ''' <summary>
    ''' The last step of Create_Queries: marks single and multiple pattas, which needs QryPattaMulti.
    ''' </summary>
    Public Sub Update_Final()
        MultiPatta()
    End Sub

End Module

''' <summary>The DownloadServer node of the licence server: update file and website addresses.</summary>
Public Class ServerInfo
    Public filePath As String
    Public serverPath As String
End Class
